Imports Gizmox.WebGUI.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE02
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
        Me.btFSE02 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE02
        '
        Me.btFSE02.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE02.CustomStyle = "F"
        Me.btFSE02.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE02.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE02.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE02.ForeColor = System.Drawing.Color.White
        Me.btFSE02.Location = New System.Drawing.Point(0, 0)
        Me.btFSE02.Name = "btFSE02"
        Me.btFSE02.Size = New System.Drawing.Size(40, 25)
        Me.btFSE02.TabIndex = 0
        Me.btFSE02.Text = "FSE02"
        Me.ToolTip1.SetToolTip(Me.btFSE02, "Mapa Golbal De MEFF")
        '
        'FSE02
        '
        Me.Controls.Add(Me.btFSE02)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE02 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
