<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE10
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
        Me.btFSE10 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE10
        '
        Me.btFSE10.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE10.CustomStyle = "F"
        Me.btFSE10.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE10.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE10.ForeColor = System.Drawing.Color.White
        Me.btFSE10.Location = New System.Drawing.Point(0, 0)
        Me.btFSE10.Name = "btFSE10"
        Me.btFSE10.Size = New System.Drawing.Size(40, 25)
        Me.btFSE10.TabIndex = 0
        Me.btFSE10.Text = "FSE10"
        Me.ToolTip1.SetToolTip(Me.btFSE10, "Transportes")
        '
        'FSE10
        '
        Me.Controls.Add(Me.btFSE10)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btFSE10 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
