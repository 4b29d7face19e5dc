<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDiversos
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
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabConfig = New Gizmox.WebGUI.Forms.TabPage()
        Me.Configuracoes1 = New ProjectosFSE.Web.Configuracoes()
        Me.tabUtilizadores = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabControl2 = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabGU = New Gizmox.WebGUI.Forms.TabPage()
        Me.Utilizadores = New ProjectosFSE.Web.Utilizadores()
        Me.tabAU = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuControloAcessos1 = New ProjectosFSE.Web.MenuControloAcessos()
        Me.TabPage1 = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuConfigExportacoes1 = New ProjectosFSE.Web.MenuConfigExportacoes()
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabConfig.SuspendLayout()
        Me.tabUtilizadores.SuspendLayout()
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.tabGU.SuspendLayout()
        Me.tabAU.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabConfig)
        Me.TabControl1.Controls.Add(Me.tabUtilizadores)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 368)
        Me.TabControl1.TabIndex = 2
        '
        'tabConfig
        '
        Me.tabConfig.Controls.Add(Me.Configuracoes1)
        Me.tabConfig.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabConfig.Location = New System.Drawing.Point(4, 22)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Size = New System.Drawing.Size(992, 338)
        Me.tabConfig.TabIndex = 0
        Me.tabConfig.Text = "Configurações"
        '
        'Configuracoes1
        '
        Me.Configuracoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Configuracoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Configuracoes1.Location = New System.Drawing.Point(0, 0)
        Me.Configuracoes1.Name = "Configuracoes1"
        Me.Configuracoes1.Size = New System.Drawing.Size(992, 342)
        Me.Configuracoes1.TabIndex = 0
        '
        'tabUtilizadores
        '
        Me.tabUtilizadores.Controls.Add(Me.TabControl2)
        Me.tabUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabUtilizadores.Location = New System.Drawing.Point(4, 22)
        Me.tabUtilizadores.Name = "tabUtilizadores"
        Me.tabUtilizadores.Size = New System.Drawing.Size(992, 338)
        Me.tabUtilizadores.TabIndex = 1
        Me.tabUtilizadores.Text = "Utilizadores"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabGU)
        Me.TabControl2.Controls.Add(Me.tabAU)
        Me.TabControl2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(992, 338)
        Me.TabControl2.TabIndex = 1
        '
        'tabGU
        '
        Me.tabGU.Controls.Add(Me.Utilizadores)
        Me.tabGU.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabGU.Location = New System.Drawing.Point(4, 22)
        Me.tabGU.Name = "tabGU"
        Me.tabGU.Size = New System.Drawing.Size(984, 308)
        Me.tabGU.TabIndex = 0
        Me.tabGU.Text = "Gestão de Utilizadores"
        '
        'Utilizadores
        '
        Me.Utilizadores.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Utilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Utilizadores.Location = New System.Drawing.Point(3, 3)
        Me.Utilizadores.Name = "Utilizadores"
        Me.Utilizadores.Size = New System.Drawing.Size(489, 308)
        Me.Utilizadores.TabIndex = 0
        '
        'tabAU
        '
        Me.tabAU.Controls.Add(Me.MenuControloAcessos1)
        Me.tabAU.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAU.Location = New System.Drawing.Point(4, 22)
        Me.tabAU.Name = "tabAU"
        Me.tabAU.Size = New System.Drawing.Size(984, 309)
        Me.tabAU.TabIndex = 1
        Me.tabAU.Text = "Acessos Utilizadores"
        '
        'MenuControloAcessos1
        '
        Me.MenuControloAcessos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuControloAcessos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuControloAcessos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuControloAcessos1.Name = "MenuControloAcessos1"
        Me.MenuControloAcessos1.Size = New System.Drawing.Size(984, 316)
        Me.MenuControloAcessos1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MenuConfigExportacoes1)
        Me.TabPage1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(992, 338)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Configuração de exportações"
        '
        'MenuConfigExportacoes1
        '
        Me.MenuConfigExportacoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuConfigExportacoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuConfigExportacoes1.Location = New System.Drawing.Point(0, 0)
        Me.MenuConfigExportacoes1.Name = "MenuConfigExportacoes1"
        Me.MenuConfigExportacoes1.Size = New System.Drawing.Size(992, 342)
        Me.MenuConfigExportacoes1.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 1
        '
        'MenuDiversos
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Size = New System.Drawing.Size(1000, 391)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabConfig.ResumeLayout(False)
        Me.tabUtilizadores.ResumeLayout(False)
        CType(Me.TabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.tabGU.ResumeLayout(False)
        Me.tabAU.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Utilizadores As Utilizadores
    Friend WithEvents Configuracoes1 As Configuracoes
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabConfig As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabUtilizadores As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabControl2 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabGU As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabAU As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuControloAcessos1 As MenuControloAcessos
    Friend WithEvents TabPage1 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuConfigExportacoes1 As Web.MenuConfigExportacoes

End Class
