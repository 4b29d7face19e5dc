<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE016
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the UserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btFSE16 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE16
        '
        Me.btFSE16.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE16.CustomStyle = "F"
        Me.btFSE16.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE16.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE16.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE16.ForeColor = System.Drawing.Color.White
        Me.btFSE16.Location = New System.Drawing.Point(0, 0)
        Me.btFSE16.Name = "btFSE16"
        Me.btFSE16.Size = New System.Drawing.Size(40, 25)
        Me.btFSE16.TabIndex = 0
        Me.btFSE16.Text = "FSE16"
        Me.ToolTip1.SetToolTip(Me.btFSE16, "Mapa MEFF")
        '
        'FSE016
        '
        Me.Controls.Add(Me.btFSE16)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE16 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
