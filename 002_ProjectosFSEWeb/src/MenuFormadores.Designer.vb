<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.Pesquisa = New Pesquisa()
        Me.ListaFormadores1 = New ListaFormadores()
        Me.BarraImpressoes1 = New BarraImpressoes()
        Me.BarraImpressoes2 = New BarraImpressoes()
        Me.CmdImportar = New Gizmox.WebGUI.Forms.Button()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.ckbRGPD = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Pesquisa
        '
        Me.Pesquisa.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Pesquisa.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Pesquisa.Location = New System.Drawing.Point(0, 0)
        Me.Pesquisa.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.Pesquisa.Name = "Pesquisa"
        Me.Pesquisa.Size = New System.Drawing.Size(1000, 42)
        Me.Pesquisa.TabIndex = 0
        '
        'ListaFormadores1
        '
        Me.ListaFormadores1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ListaFormadores1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListaFormadores1.Location = New System.Drawing.Point(0, 42)
        Me.ListaFormadores1.Name = "ListaFormadores1"
        Me.ListaFormadores1.Size = New System.Drawing.Size(1000, 326)
        Me.ListaFormadores1.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 3
        '
        'BarraImpressoes2
        '
        Me.BarraImpressoes2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes2.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes2.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes2.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes2.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes2.Name = "BarraImpressoes"
        Me.BarraImpressoes2.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes2.TabIndex = 1
        '
        'CmdImportar
        '
        Me.CmdImportar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdImportar.BackColor = System.Drawing.Color.White
        Me.CmdImportar.CustomStyle = "F"
        Me.CmdImportar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdImportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdImportar.Location = New System.Drawing.Point(848, 0)
        Me.CmdImportar.Name = "CmdImportar"
        Me.CmdImportar.Size = New System.Drawing.Size(152, 26)
        Me.CmdImportar.TabIndex = 0
        Me.CmdImportar.Text = "Actualização de dados"
        '
        'btExcel
        '
        Me.btExcel.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExcel.CustomTemplate = "btExcel"
        Me.btExcel.Location = New System.Drawing.Point(823, 3)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(25, 23)
        Me.btExcel.TabIndex = 2
        Me.btExcel.Text = "EX"
        Me.ToolTip1.SetToolTip(Me.btExcel, "Exportar grelha para excel")
        '
        'ToolTip1
        '
        '
        'ckbRGPD
        '
        Me.ckbRGPD.Checked = True
        Me.ckbRGPD.CheckState = Gizmox.WebGUI.Forms.CheckState.Checked
        Me.ckbRGPD.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRGPD.Location = New System.Drawing.Point(364, 4)
        Me.ckbRGPD.Name = "ckbRGPD"
        Me.ckbRGPD.Size = New System.Drawing.Size(387, 35)
        Me.ckbRGPD.TabIndex = 2
        Me.ckbRGPD.Text = "Ocultar dados pessoais (a exibição é sujeita a registo)"
        '
        'MenuFormadores
        '
        Me.Controls.Add(Me.btExcel)
        Me.Controls.Add(Me.ckbRGPD)
        Me.Controls.Add(Me.CmdImportar)
        Me.Controls.Add(Me.ListaFormadores1)
        Me.Controls.Add(Me.BarraImpressoes2)
        Me.Controls.Add(Me.Pesquisa)
        Me.Size = New System.Drawing.Size(1000, 391)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents Pesquisa As Pesquisa
    Friend WithEvents ListaFormadores1 As ListaFormadores
    Friend WithEvents BarraImpressoes2 As BarraImpressoes
    Friend WithEvents CmdImportar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbRGPD As Gizmox.WebGUI.Forms.CheckBox

End Class
