<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JInsereHora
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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.BtnOkCmb = New Gizmox.WebGUI.Forms.Button()
        Me.cmbMinutos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbHoras = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmdApagar = New Gizmox.WebGUI.Forms.Button()
        Me.cmdOK = New Gizmox.WebGUI.Forms.Button()
        Me.txtHora = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.Blue
        Label1.Location = New System.Drawing.Point(73, 55)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(9, 23)
        Label1.TabIndex = 5
        Label1.Text = ":"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer)))
        Me.Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Panel1.Controls.Add(Me.BtnOkCmb)
        Me.Panel1.Controls.Add(Label1)
        Me.Panel1.Controls.Add(Me.cmbMinutos)
        Me.Panel1.Controls.Add(Me.cmbHoras)
        Me.Panel1.Controls.Add(Me.cmdApagar)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.txtHora)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(199, 104)
        Me.Panel1.TabIndex = 1
        '
        'BtnOkCmb
        '
        Me.BtnOkCmb.BackColor = System.Drawing.Color.White
        Me.BtnOkCmb.CustomStyle = "F"
        Me.BtnOkCmb.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.BtnOkCmb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOkCmb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.BtnOkCmb.Location = New System.Drawing.Point(143, 57)
        Me.BtnOkCmb.Name = "BtnOkCmb"
        Me.BtnOkCmb.Size = New System.Drawing.Size(30, 22)
        Me.BtnOkCmb.TabIndex = 2
        Me.BtnOkCmb.Text = "OK"
        Me.BtnOkCmb.Visible = False
        '
        'cmbMinutos
        '
        Me.cmbMinutos.BackColor = System.Drawing.Color.White
        Me.cmbMinutos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.cmbMinutos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutos.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMinutos.Location = New System.Drawing.Point(84, 57)
        Me.cmbMinutos.Name = "cmbMinutos"
        Me.cmbMinutos.Size = New System.Drawing.Size(49, 21)
        Me.cmbMinutos.TabIndex = 4
        '
        'cmbHoras
        '
        Me.cmbHoras.BackColor = System.Drawing.Color.White
        Me.cmbHoras.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.cmbHoras.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoras.ForeColor = System.Drawing.Color.DimGray
        Me.cmbHoras.Location = New System.Drawing.Point(20, 57)
        Me.cmbHoras.Name = "cmbHoras"
        Me.cmbHoras.Size = New System.Drawing.Size(49, 21)
        Me.cmbHoras.TabIndex = 3
        '
        'cmdApagar
        '
        Me.cmdApagar.BackColor = System.Drawing.Color.White
        Me.cmdApagar.CustomStyle = "F"
        Me.cmdApagar.CustomTemplate = "BtApagar_Style"
        Me.cmdApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdApagar.Location = New System.Drawing.Point(110, 20)
        Me.cmdApagar.Name = "cmdApagar"
        Me.cmdApagar.Size = New System.Drawing.Size(23, 22)
        Me.cmdApagar.TabIndex = 2
        Me.cmdApagar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmdApagar, "Apagar Hora")
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.CustomStyle = "F"
        Me.cmdOK.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdOK.Location = New System.Drawing.Point(84, 20)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(23, 22)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'txtHora
        '
        Me.txtHora.AllowDrag = False
        Me.txtHora.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtHora.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHora.CustomStyle = "Masked"
        Me.txtHora.ForeColor = System.Drawing.Color.DimGray
        Me.txtHora.Location = New System.Drawing.Point(20, 20)
        Me.txtHora.Mask = "##:##"
        Me.txtHora.Name = "txtHora"
        Me.txtHora.Size = New System.Drawing.Size(47, 20)
        Me.txtHora.TabIndex = 0
        Me.txtHora.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JInsereHora
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.Desktop
        Me.Size = New System.Drawing.Size(199, 104)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtHora As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmdOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmdApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmbMinutos As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbHoras As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents BtnOkCmb As Gizmox.WebGUI.Forms.Button
End Class
