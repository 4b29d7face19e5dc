<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_Diferencas
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblValor = New Gizmox.WebGUI.Forms.Label()
        Me.btDoLeStuff = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMEFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'cmbAno
        '
        Me.cmbAno.AllowDrag = False
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.FormattingEnabled = True
        Me.cmbAno.Location = New System.Drawing.Point(51, 13)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(99, 21)
        Me.cmbAno.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Mes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ano"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMes
        '
        Me.cmbMes.AllowDrag = False
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.FormattingEnabled = True
        Me.cmbMes.Location = New System.Drawing.Point(51, 44)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(99, 21)
        Me.cmbMes.TabIndex = 3
        '
        'lblValor
        '
        Me.lblValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblValor.Location = New System.Drawing.Point(163, 10)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(100, 25)
        Me.lblValor.TabIndex = 6
        Me.lblValor.Text = "Valor Total"
        Me.lblValor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btDoLeStuff
        '
        Me.btDoLeStuff.Location = New System.Drawing.Point(211, 75)
        Me.btDoLeStuff.Name = "btDoLeStuff"
        Me.btDoLeStuff.Size = New System.Drawing.Size(107, 21)
        Me.btDoLeStuff.TabIndex = 7
        Me.btDoLeStuff.Text = "Cria Documentos"
        '
        'cmbMEFF
        '
        Me.cmbMEFF.AllowDrag = False
        Me.cmbMEFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFF.FormattingEnabled = True
        Me.cmbMEFF.Location = New System.Drawing.Point(51, 76)
        Me.cmbMEFF.Name = "cmbMEFF"
        Me.cmbMEFF.Size = New System.Drawing.Size(99, 21)
        Me.cmbMEFF.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 21)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Meff"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'J_Diferencas
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbMEFF)
        Me.Controls.Add(Me.btDoLeStuff)
        Me.Controls.Add(Me.lblValor)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAno)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(328, 106)
        Me.Text = "Diferenças entre documentos (valor a imputar)"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblValor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btDoLeStuff As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbMEFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label

End Class
