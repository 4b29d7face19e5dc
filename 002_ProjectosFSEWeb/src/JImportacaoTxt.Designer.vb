<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JImportacaoTxt
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btExemplo = New Gizmox.WebGUI.Forms.Button()
        Me.btGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.txtCaminho = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btExemplo
        '
        Me.btExemplo.BackColor = System.Drawing.Color.White
        Me.btExemplo.CustomStyle = "F"
        Me.btExemplo.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btExemplo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExemplo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btExemplo.Location = New System.Drawing.Point(424, 171)
        Me.btExemplo.Name = "btExemplo"
        Me.btExemplo.Size = New System.Drawing.Size(23, 26)
        Me.btExemplo.TabIndex = 0
        Me.btExemplo.Text = "EX"
        Me.ToolTip1.SetToolTip(Me.btExemplo, "Exemplo")
        '
        'btGuardar
        '
        Me.btGuardar.BackColor = System.Drawing.Color.White
        Me.btGuardar.CustomStyle = "F"
        Me.btGuardar.CustomTemplate = "BtGravar_Style"
        Me.btGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btGuardar.Location = New System.Drawing.Point(447, 171)
        Me.btGuardar.Name = "btGuardar"
        Me.btGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btGuardar.TabIndex = 0
        Me.btGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGuardar, "Guardar")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(454, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Para poder importar, terá que ter um ficheiro txt com seguinte formato:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(256, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(214, 81)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Neste ficheiro (.txt) cada linha deve representar um docente e cada valor (Lista " & _
    "anterior) deve ser separado pelo caracter "";""."
        '
        'txtCaminho
        '
        Me.txtCaminho.AllowDrag = False
        Me.txtCaminho.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCaminho.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtCaminho.Location = New System.Drawing.Point(70, 143)
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.ReadOnly = True
        Me.txtCaminho.Size = New System.Drawing.Size(400, 20)
        Me.txtCaminho.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(16, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 91)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Ficheiro"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(30, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "- Nº Contribuinte"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(30, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "- Vencimento Base"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(30, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "- Taxa SS/CGA"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(30, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "- Sub. Dia (Refeição)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(30, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "- Nº Dias (Refeição)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(30, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "- Horas Semanais"
        '
        'JImportacaoTxt
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.btGuardar)
        Me.Controls.Add(Me.btExemplo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCaminho)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(480, 207)
        Me.Text = "Importação de dados"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCaminho As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents btGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btExemplo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
