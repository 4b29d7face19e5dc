<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE04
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
        Me.btFSE04 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE04
        '
        Me.btFSE04.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE04.CustomStyle = "F"
        Me.btFSE04.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE04.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE04.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE04.ForeColor = System.Drawing.Color.White
        Me.btFSE04.Location = New System.Drawing.Point(0, 0)
        Me.btFSE04.Name = "btFSE04"
        Me.btFSE04.Size = New System.Drawing.Size(40, 25)
        Me.btFSE04.TabIndex = 0
        Me.btFSE04.Text = "FSE04"
        Me.ToolTip1.SetToolTip(Me.btFSE04, "Relacao De Documentos De Despesa")
        '
        'FSE04
        '
        Me.Controls.Add(Me.btFSE04)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE04 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
