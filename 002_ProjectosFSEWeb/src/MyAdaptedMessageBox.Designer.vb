<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyAdaptedMessageBox
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtFechar = New Gizmox.WebGUI.Forms.Button()
        Me.LblMessageText = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendLayout()
        '
        'BtFechar
        '
        Me.BtFechar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.BtFechar.BackColor = System.Drawing.Color.White
        Me.BtFechar.CustomStyle = "F"
        Me.BtFechar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.BtFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtFechar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BtFechar.Location = New System.Drawing.Point(146, 161)
        Me.BtFechar.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 10)
        Me.BtFechar.Name = "BtFechar"
        Me.BtFechar.Size = New System.Drawing.Size(40, 25)
        Me.BtFechar.TabIndex = 0
        Me.BtFechar.Text = "OK"
        '
        'LblMessageText
        '
        Me.LblMessageText.AllowDrag = False
        Me.LblMessageText.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.LblMessageText.Location = New System.Drawing.Point(12, 12)
        Me.LblMessageText.Multiline = True
        Me.LblMessageText.Name = "LblMessageText"
        Me.LblMessageText.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.LblMessageText.Size = New System.Drawing.Size(296, 145)
        Me.LblMessageText.TabIndex = 7
        '
        'MyAdaptedMessageBox
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.LblMessageText)
        Me.Controls.Add(Me.BtFechar)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(320, 205)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtFechar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents LblMessageText As Gizmox.WebGUI.Forms.TextBox
End Class
