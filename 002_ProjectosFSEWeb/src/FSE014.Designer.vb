<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE014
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
        Me.btFSE14 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE14
        '
        Me.btFSE14.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE14.CustomStyle = "F"
        Me.btFSE14.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE14.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE14.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE14.ForeColor = System.Drawing.Color.White
        Me.btFSE14.Location = New System.Drawing.Point(0, 0)
        Me.btFSE14.Name = "btFSE14"
        Me.btFSE14.Size = New System.Drawing.Size(40, 25)
        Me.btFSE14.TabIndex = 0
        Me.btFSE14.Text = "FSE14"
        Me.ToolTip1.SetToolTip(Me.btFSE14, "Mapa de encargos salariais dos formadores")
        '
        'FSE014
        '
        Me.Controls.Add(Me.btFSE14)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE14 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
