<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JNewEscolheCentroDeCustos
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbCC = New Gizmox.WebGUI.Forms.ComboBox()
        Me.mskData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.cmbMEFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btCC = New Gizmox.WebGUI.Forms.Button()
        Me.grpBoxCC = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbFolio = New Gizmox.WebGUI.Forms.ComboBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpBoxCC.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(261, 218)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'cmbCC
        '
        Me.cmbCC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbCC.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCC.ForeColor = System.Drawing.Color.DarkGray
        Me.cmbCC.Location = New System.Drawing.Point(13, 17)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(250, 21)
        Me.cmbCC.TabIndex = 4
        '
        'mskData
        '
        Me.mskData.AllowDrag = False
        Me.mskData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.mskData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.mskData.CustomStyle = "Masked"
        Me.mskData.ForeColor = System.Drawing.Color.DarkGray
        Me.mskData.Location = New System.Drawing.Point(52, 12)
        Me.mskData.Mask = "##-##-####"
        Me.mskData.Name = "mskData"
        Me.mskData.Size = New System.Drawing.Size(126, 20)
        Me.mskData.TabIndex = 5
        Me.mskData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbMEFF
        '
        Me.cmbMEFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMEFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFF.ForeColor = System.Drawing.Color.DarkGray
        Me.cmbMEFF.Location = New System.Drawing.Point(52, 220)
        Me.cmbMEFF.Name = "cmbMEFF"
        Me.cmbMEFF.Size = New System.Drawing.Size(182, 21)
        Me.cmbMEFF.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(5, 218)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "MEFF"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbCC)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(9, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(275, 48)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Centro de custos"
        '
        'btCC
        '
        Me.btCC.Location = New System.Drawing.Point(16, 25)
        Me.btCC.Name = "btCC"
        Me.btCC.Size = New System.Drawing.Size(250, 23)
        Me.btCC.TabIndex = 5
        Me.btCC.Text = "Centro de custos POC"
        '
        'grpBoxCC
        '
        Me.grpBoxCC.Controls.Add(Me.btCC)
        Me.grpBoxCC.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpBoxCC.ForeColor = System.Drawing.Color.Red
        Me.grpBoxCC.Location = New System.Drawing.Point(6, 144)
        Me.grpBoxCC.Name = "grpBoxCC"
        Me.grpBoxCC.Size = New System.Drawing.Size(278, 64)
        Me.grpBoxCC.TabIndex = 7
        Me.grpBoxCC.TabStop = False
        Me.grpBoxCC.Text = "Centro de custos POC (obrigatório)"
        '
        'cmbFolio
        '
        Me.cmbFolio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFolio.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFolio.DropDownWidth = 500
        Me.cmbFolio.ForeColor = System.Drawing.Color.DarkGray
        Me.cmbFolio.Location = New System.Drawing.Point(13, 17)
        Me.cmbFolio.Name = "cmbFolio"
        Me.cmbFolio.Size = New System.Drawing.Size(250, 21)
        Me.cmbFolio.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbFolio)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Location = New System.Drawing.Point(9, 43)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(275, 48)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fólio"
        '
        'JNewEscolheCentroDeCustos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpBoxCC)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbMEFF)
        Me.Controls.Add(Me.mskData)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(294, 262)
        Me.Text = "Data de registo, centro de custos e MEE"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpBoxCC.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbCC As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents mskData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbMEFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btCC As Gizmox.WebGUI.Forms.Button
    Friend WithEvents grpBoxCC As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents cmbFolio As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
End Class
