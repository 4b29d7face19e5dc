Imports MilaLia.Core.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JApagarDocFormador
    Inherits FormBase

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
        Me.lblMensagem = New Gizmox.WebGUI.Forms.Label()
        Me.rbtSoSelecionado = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtApagaTodos = New Gizmox.WebGUI.Forms.RadioButton()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'lblMensagem
        '
        Me.lblMensagem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblMensagem.Location = New System.Drawing.Point(19, 12)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(205, 23)
        Me.lblMensagem.TabIndex = 3
        Me.lblMensagem.Text = "Deseja apagar o(s) documento(s)?"
        Me.lblMensagem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtSoSelecionado
        '
        Me.rbtSoSelecionado.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtSoSelecionado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rbtSoSelecionado.Location = New System.Drawing.Point(20, 38)
        Me.rbtSoSelecionado.Name = "rbtSoSelecionado"
        Me.rbtSoSelecionado.Size = New System.Drawing.Size(103, 24)
        Me.rbtSoSelecionado.TabIndex = 4
        Me.rbtSoSelecionado.Text = "Selecionado"
        '
        'rbtApagaTodos
        '
        Me.rbtApagaTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtApagaTodos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rbtApagaTodos.Location = New System.Drawing.Point(120, 38)
        Me.rbtApagaTodos.Name = "rbtApagaTodos"
        Me.rbtApagaTodos.Size = New System.Drawing.Size(104, 24)
        Me.rbtApagaTodos.TabIndex = 5
        Me.rbtApagaTodos.Text = "Apaga todos"
        '
        'JApagarDocFormador
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.rbtApagaTodos)
        Me.Controls.Add(Me.rbtSoSelecionado)
        Me.Controls.Add(Me.lblMensagem)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(236, 75)
        Me.Text = "Apagar documento"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMensagem As Gizmox.WebGUI.Forms.Label
    Friend WithEvents rbtSoSelecionado As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtApagaTodos As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
