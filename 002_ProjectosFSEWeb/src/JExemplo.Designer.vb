<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JExemplo
    Inherits Global.MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrag = False
        Me.TextBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(356, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "123456789;1800,41;12,5;6,75;23;22"
        Me.TextBox1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JExemplo
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(380, 44)
        Me.Text = "Exemplo de uma linha do documento"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
