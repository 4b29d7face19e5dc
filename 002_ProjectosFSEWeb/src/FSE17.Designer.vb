<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE17
    Inherits MilaLia.Core.Web.UserControlBase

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
        Me.btFSE17 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE17
        '
        Me.btFSE17.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE17.CustomStyle = "F"
        Me.btFSE17.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE17.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE17.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE17.ForeColor = System.Drawing.Color.White
        Me.btFSE17.Location = New System.Drawing.Point(0, 0)
        Me.btFSE17.Name = "btFSE17"
        Me.btFSE17.Size = New System.Drawing.Size(40, 25)
        Me.btFSE17.TabIndex = 0
        Me.btFSE17.Text = "FSE09"
        Me.ToolTip1.SetToolTip(Me.btFSE17, "Encargos com alojamento")
        '
        'FSE17
        '
        Me.Controls.Add(Me.btFSE17)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE17 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
