<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSE06
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btFSE06 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btFSE06
        '
        Me.btFSE06.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btFSE06.CustomStyle = "F"
        Me.btFSE06.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btFSE06.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFSE06.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFSE06.ForeColor = System.Drawing.Color.White
        Me.btFSE06.Location = New System.Drawing.Point(0, 0)
        Me.btFSE06.Name = "btFSE06"
        Me.btFSE06.Size = New System.Drawing.Size(40, 25)
        Me.btFSE06.TabIndex = 0
        Me.btFSE06.Text = "FSEDA"
        Me.ToolTip1.SetToolTip(Me.btFSE06, "Despesas de Almoços")
        '
        'FSE06
        '
        Me.Controls.Add(Me.btFSE06)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btFSE06 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
