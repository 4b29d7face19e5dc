<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE11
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
        Me.btFSE11 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE11
        '
        Me.btFSE11.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE11.CustomStyle = "F"
        Me.btFSE11.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE11.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE11.ForeColor = System.Drawing.Color.White
        Me.btFSE11.Location = New System.Drawing.Point(0, 0)
        Me.btFSE11.Name = "btFSE11"
        Me.btFSE11.Size = New System.Drawing.Size(40, 25)
        Me.btFSE11.TabIndex = 0
        Me.btFSE11.Text = "FSE11"
        Me.ToolTip1.SetToolTip(Me.btFSE11, "Recibo Vencimento")
        '
        'FSE11
        '
        Me.Controls.Add(Me.btFSE11)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE11 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
