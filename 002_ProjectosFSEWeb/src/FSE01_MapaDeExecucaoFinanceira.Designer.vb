Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE01
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides Dispose to clean up the component list.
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
        Me.btFSE01 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE01
        '
        Me.btFSE01.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE01.CustomStyle = "F"
        Me.btFSE01.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE01.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE01.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE01.ForeColor = System.Drawing.Color.White
        Me.btFSE01.Location = New System.Drawing.Point(0, 0)
        Me.btFSE01.Name = "btFSE01"
        Me.btFSE01.Size = New System.Drawing.Size(40, 25)
        Me.btFSE01.TabIndex = 0
        Me.btFSE01.Text = "FSE01"
        Me.ToolTip1.SetToolTip(Me.btFSE01, "Mapa De Execucao Financeira")
        '
        'FSE01
        '
        Me.Controls.Add(Me.btFSE01)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE01 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
