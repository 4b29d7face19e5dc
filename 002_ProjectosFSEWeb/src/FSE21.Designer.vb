<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE21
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
        Me.btFSE18 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE18
        '
        Me.btFSE18.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE18.CustomStyle = "F"
        Me.btFSE18.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE18.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE18.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE18.ForeColor = System.Drawing.Color.White
        Me.btFSE18.Location = New System.Drawing.Point(0, 0)
        Me.btFSE18.Name = "btFSE18"
        Me.btFSE18.Size = New System.Drawing.Size(40, 25)
        Me.btFSE18.TabIndex = 0
        Me.btFSE18.Text = "FSE21"
        Me.ToolTip1.SetToolTip(Me.btFSE18, "Despesas por turma mensal")
        '
        'FSE21
        '
        Me.Controls.Add(Me.btFSE18)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE18 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
