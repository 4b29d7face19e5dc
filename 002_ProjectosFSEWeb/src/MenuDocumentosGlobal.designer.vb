<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDocumentosGlobal
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl
        Me.tabFormandos = New Gizmox.WebGUI.Forms.TabPage
        Me.tabGerais = New Gizmox.WebGUI.Forms.TabPage
        Me.tabFormadores = New Gizmox.WebGUI.Forms.TabPage
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabFormandos)
        Me.TabControl1.Controls.Add(Me.tabGerais)
        Me.TabControl1.Controls.Add(Me.tabFormadores)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(664, 294)
        Me.TabControl1.TabIndex = 0
        '
        'tabFormandos
        '
        Me.tabFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFormandos.Location = New System.Drawing.Point(4, 22)
        Me.tabFormandos.Name = "tabFormandos"
        Me.tabFormandos.Size = New System.Drawing.Size(656, 264)
        Me.tabFormandos.TabIndex = 0
        Me.tabFormandos.Text = "Documentos de formandos"
        '
        'tabGerais
        '
        Me.tabGerais.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabGerais.Location = New System.Drawing.Point(4, 22)
        Me.tabGerais.Name = "tabGerais"
        Me.tabGerais.Size = New System.Drawing.Size(656, 245)
        Me.tabGerais.TabIndex = 1
        Me.tabGerais.Text = "Documentos gerais"
        '
        'tabFormadores
        '
        Me.tabFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFormadores.Location = New System.Drawing.Point(0, 0)
        Me.tabFormadores.Name = "tabFormadores"
        Me.tabFormadores.Size = New System.Drawing.Size(656, 264)
        Me.tabFormadores.TabIndex = 2
        Me.tabFormadores.Text = "Documentos de formadores"
        '
        'MenuDocumentosGlobal
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Size = New System.Drawing.Size(664, 294)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabFormandos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabGerais As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabFormadores As Gizmox.WebGUI.Forms.TabPage

End Class
