<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_InsereAprovado
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNormal = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDesdobrado = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblTP = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTP = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(360, 64)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(138, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Normal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(265, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Desdobrado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNormal
        '
        Me.txtNormal.AllowDrag = False
        Me.txtNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNormal.Location = New System.Drawing.Point(135, 36)
        Me.txtNormal.Name = "txtNormal"
        Me.txtNormal.Size = New System.Drawing.Size(121, 20)
        Me.txtNormal.TabIndex = 5
        '
        'txtDesdobrado
        '
        Me.txtDesdobrado.AllowDrag = False
        Me.txtDesdobrado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDesdobrado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDesdobrado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDesdobrado.Location = New System.Drawing.Point(262, 36)
        Me.txtDesdobrado.Name = "txtDesdobrado"
        Me.txtDesdobrado.Size = New System.Drawing.Size(121, 20)
        Me.txtDesdobrado.TabIndex = 6
        '
        'lblTP
        '
        Me.lblTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTP.Location = New System.Drawing.Point(14, 11)
        Me.lblTP.Name = "lblTP"
        Me.lblTP.Size = New System.Drawing.Size(102, 23)
        Me.lblTP.TabIndex = 4
        Me.lblTP.Text = "TP"
        Me.lblTP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTP
        '
        Me.cmbTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTP.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTP.Location = New System.Drawing.Point(11, 36)
        Me.cmbTP.Name = "cmbTP"
        Me.cmbTP.Size = New System.Drawing.Size(121, 21)
        Me.cmbTP.TabIndex = 7
        '
        'J_InsereAprovado
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.cmbTP)
        Me.Controls.Add(Me.lblTP)
        Me.Controls.Add(Me.txtDesdobrado)
        Me.Controls.Add(Me.txtNormal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(393, 100)
        Me.Text = "Inserir aprovado"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNormal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDesdobrado As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblTP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTP As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
