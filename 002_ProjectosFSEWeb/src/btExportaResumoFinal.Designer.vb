<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btExportaResumoFinal
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btExelFormando = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btExelFormando
        '
        Me.btExelFormando.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btExelFormando.CustomStyle = "F"
        Me.btExelFormando.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btExelFormando.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btExelFormando.ForeColor = System.Drawing.Color.White
        Me.btExelFormando.Location = New System.Drawing.Point(0, 0)
        Me.btExelFormando.Name = "btExelFormando"
        Me.btExelFormando.Size = New System.Drawing.Size(40, 25)
        Me.btExelFormando.TabIndex = 0
        Me.btExelFormando.Text = "EX04"
        Me.ToolTip1.SetToolTip(Me.btExelFormando, "Exportar resumo final")
        '
        'btExportaResumoFinal
        '
        Me.Controls.Add(Me.btExelFormando)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btExelFormando As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
