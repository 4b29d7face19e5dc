<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btExportaFormandos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btExelFormandos = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btExelFormandos
        '
        Me.btExelFormandos.Anchor = CType(0, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExelFormandos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.btExelFormandos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btExelFormandos.CustomStyle = "F"
        Me.btExelFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btExelFormandos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btExelFormandos.ForeColor = System.Drawing.Color.White
        Me.btExelFormandos.Location = New System.Drawing.Point(0, 0)
        Me.btExelFormandos.Name = "btExelFormandos"
        Me.btExelFormandos.Size = New System.Drawing.Size(40, 25)
        Me.btExelFormandos.TabIndex = 0
        Me.btExelFormandos.Text = "EX03"
        Me.ToolTip1.SetToolTip(Me.btExelFormandos, "Exportar para Excel Formandos")
        '
        'btExportaFormandos
        '
        Me.Controls.Add(Me.btExelFormandos)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btExelFormandos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
