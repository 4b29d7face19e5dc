<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuFormandos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pesquisa = New ProjectosFSE.Web.Pesquisa()
        Me.ListaFormandos1 = New ProjectosFSE.Web.ListaFormandos()
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes()
        Me.ckbRGPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Pesquisa
        '
        Me.Pesquisa.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.Pesquisa.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Pesquisa.Location = New System.Drawing.Point(0, 0)
        Me.Pesquisa.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.Pesquisa.Name = "Pesquisa"
        Me.Pesquisa.Size = New System.Drawing.Size(1000, 50)
        Me.Pesquisa.TabIndex = 0
        '
        'ListaFormandos1
        '
        Me.ListaFormandos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.ListaFormandos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListaFormandos1.Location = New System.Drawing.Point(0, 50)
        Me.ListaFormandos1.Name = "ListaFormandos1"
        Me.ListaFormandos1.Size = New System.Drawing.Size(1000, 318)
        Me.ListaFormandos1.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 1
        '
        'ckbRGPD
        '
        Me.ckbRGPD.Checked = True
        Me.ckbRGPD.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.ckbRGPD.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRGPD.Location = New System.Drawing.Point(364, 4)
        Me.ckbRGPD.Name = "ckbRGPD"
        Me.ckbRGPD.Size = New System.Drawing.Size(385, 46)
        Me.ckbRGPD.TabIndex = 2
        Me.ckbRGPD.Text = "Ocultar dados pessoais (a exibição é sujeita a registo)"
        '
        'MenuFormandos
        '
        Me.Controls.Add(Me.ckbRGPD)
        Me.Controls.Add(Me.ListaFormandos1)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Controls.Add(Me.Pesquisa)
        Me.Size = New System.Drawing.Size(1000, 391)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Pesquisa As Pesquisa
    Friend WithEvents ListaFormandos1 As ListaFormandos
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents ckbRGPD As Gizmox.WebGUI.Forms.CheckBox
End Class
