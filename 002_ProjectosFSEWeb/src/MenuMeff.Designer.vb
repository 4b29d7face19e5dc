<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuMeff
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
        Me.ListaMontantesMeff = New ProjectosFSE.Web.ListaMontantesMeff()
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes()
        Me.SuspendLayout()
        '
        'ListaMontantesMeff
        '
        Me.ListaMontantesMeff.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ListaMontantesMeff.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ListaMontantesMeff.Location = New System.Drawing.Point(0, 0)
        Me.ListaMontantesMeff.Name = "ListaMontantesMeff"
        Me.ListaMontantesMeff.Size = New System.Drawing.Size(1000, 368)
        Me.ListaMontantesMeff.TabIndex = 1
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 2
        '
        'MenuMeff
        '
        Me.Controls.Add(Me.ListaMontantesMeff)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Size = New System.Drawing.Size(1000, 391)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaMontantesMeff As ListaMontantesMeff
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
End Class
