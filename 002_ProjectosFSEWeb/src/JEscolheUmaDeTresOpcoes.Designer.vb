<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEscolheUmaDeTresOpcoes
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblmsg = New Gizmox.WebGUI.Forms.Label()
        Me.lblopcaoum = New Gizmox.WebGUI.Forms.Label()
        Me.lblopcaodois = New Gizmox.WebGUI.Forms.Label()
        Me.lblopcaotres = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'lblmsg
        '
        Me.lblmsg.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblmsg.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblmsg.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.ForeColor = System.Drawing.Color.Gray
        Me.lblmsg.Location = New System.Drawing.Point(12, 14)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(294, 213)
        Me.lblmsg.TabIndex = 4
        Me.lblmsg.Text = "..."
        '
        'lblopcaoum
        '
        Me.lblopcaoum.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblopcaoum.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblopcaoum.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblopcaoum.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblopcaoum.CustomTemplate = "BtSoTexto"
        Me.lblopcaoum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopcaoum.Location = New System.Drawing.Point(12, 238)
        Me.lblopcaoum.Name = "lblopcaoum"
        Me.lblopcaoum.Size = New System.Drawing.Size(294, 23)
        Me.lblopcaoum.TabIndex = 0
        Me.lblopcaoum.Text = "..."
        Me.lblopcaoum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblopcaodois
        '
        Me.lblopcaodois.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblopcaodois.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblopcaodois.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblopcaodois.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblopcaodois.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopcaodois.Location = New System.Drawing.Point(12, 268)
        Me.lblopcaodois.Name = "lblopcaodois"
        Me.lblopcaodois.Size = New System.Drawing.Size(294, 23)
        Me.lblopcaodois.TabIndex = 0
        Me.lblopcaodois.Text = "..."
        Me.lblopcaodois.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblopcaotres
        '
        Me.lblopcaotres.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblopcaotres.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblopcaotres.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblopcaotres.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblopcaotres.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblopcaotres.Location = New System.Drawing.Point(12, 298)
        Me.lblopcaotres.Name = "lblopcaotres"
        Me.lblopcaotres.Size = New System.Drawing.Size(294, 23)
        Me.lblopcaotres.TabIndex = 0
        Me.lblopcaotres.Text = "..."
        Me.lblopcaotres.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JEscolheUmaDeTresOpcoes
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Blue)
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.lblopcaotres)
        Me.Controls.Add(Me.lblopcaodois)
        Me.Controls.Add(Me.lblopcaoum)
        Me.Controls.Add(Me.lblmsg)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(320, 330)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lblmsg As Gizmox.WebGUI.Forms.Label
    Private WithEvents lblopcaoum As Gizmox.WebGUI.Forms.Label
    Private WithEvents lblopcaodois As Gizmox.WebGUI.Forms.Label
    Private WithEvents lblopcaotres As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
