<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE03b
    Inherits Gizmox.WebGUI.Forms.UserControl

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
        Me.btFSE03b = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE03b
        '
        Me.btFSE03b.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE03b.CustomStyle = "F"
        Me.btFSE03b.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE03b.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE03b.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE03b.ForeColor = System.Drawing.Color.White
        Me.btFSE03b.Location = New System.Drawing.Point(0, 0)
        Me.btFSE03b.Name = "btFSE03b"
        Me.btFSE03b.Size = New System.Drawing.Size(40, 25)
        Me.btFSE03b.TabIndex = 0
        Me.btFSE03b.Text = "FSE03"
        Me.ToolTip1.SetToolTip(Me.btFSE03b, "Mapa De Execucao Financeira")
        '
        'FSE03b
        '
        Me.Controls.Add(Me.btFSE03b)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE03b As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
