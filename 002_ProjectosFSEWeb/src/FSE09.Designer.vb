<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE09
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
        Me.btFSE09 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE09
        '
        Me.btFSE09.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE09.CustomStyle = "F"
        Me.btFSE09.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE09.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE09.ForeColor = System.Drawing.Color.White
        Me.btFSE09.Location = New System.Drawing.Point(0, 0)
        Me.btFSE09.Name = "btFSE09"
        Me.btFSE09.Size = New System.Drawing.Size(40, 25)
        Me.btFSE09.TabIndex = 0
        Me.btFSE09.Text = "FSE09"
        Me.ToolTip1.SetToolTip(Me.btFSE09, "Bolsa Para Material De Estudo")
        '
        'FSE09
        '
        Me.Controls.Add(Me.btFSE09)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE09 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
