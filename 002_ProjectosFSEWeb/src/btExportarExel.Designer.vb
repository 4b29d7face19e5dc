<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btExportarExel
    Inherits Gizmox.WebGUI.Forms.UserControl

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
        Me.components = New System.ComponentModel.Container()
        Me.btExel = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btExel
        '
        Me.btExel.Anchor = CType(0, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExel.BorderStyle = CType(0, Gizmox.WebGUI.Forms.BorderStyle)
        Me.btExel.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btExel.CustomStyle = "F"
        Me.btExel.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.btExel.FlatStyle = CType(0, Gizmox.WebGUI.Forms.FlatStyle)
        Me.btExel.ForeColor = System.Drawing.Color.White
        Me.btExel.Location = New System.Drawing.Point(0, 0)
        Me.btExel.Name = "btExel"
        Me.btExel.Size = New System.Drawing.Size(40, 25)
        Me.btExel.TabIndex = 0
        Me.btExel.Text = "EX04"
        Me.ToolTip1.SetToolTip(Me.btExel, "Exportar para Excel")
        '
        'btExportarExel
        '
        Me.Controls.Add(Me.btExel)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btExel As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
