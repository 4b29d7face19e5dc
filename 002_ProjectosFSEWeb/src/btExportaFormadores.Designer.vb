<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class btExportaFormadores
    Inherits MilaLia.Core.Web.UserControlBase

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
        Me.components = New System.ComponentModel.Container()
        Me.btExelFormadores = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btExelFormadores
        '
        Me.btExelFormadores.Anchor = CType(0, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btExelFormadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.btExelFormadores.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btExelFormadores.CustomStyle = "F"
        Me.btExelFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btExelFormadores.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btExelFormadores.ForeColor = System.Drawing.Color.White
        Me.btExelFormadores.Location = New System.Drawing.Point(0, 0)
        Me.btExelFormadores.Name = "btExelFormadores"
        Me.btExelFormadores.Size = New System.Drawing.Size(40, 25)
        Me.btExelFormadores.TabIndex = 0
        Me.btExelFormadores.Text = "EX01"
        Me.ToolTip1.SetToolTip(Me.btExelFormadores, "Exportar para Excel Formadores")
        '
        'btExportaFormadores
        '
        Me.Controls.Add(Me.btExelFormadores)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btExelFormadores As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
