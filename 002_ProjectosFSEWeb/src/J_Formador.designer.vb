Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_Formador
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtMorada = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNomeFormador = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoPostal = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroCAP = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNCAP = New Gizmox.WebGUI.Forms.Label()
        Me.lblNome = New Gizmox.WebGUI.Forms.Label()
        Me.lblEMail = New Gizmox.WebGUI.Forms.Label()
        Me.lblTelefone = New Gizmox.WebGUI.Forms.Label()
        Me.lblCodP = New Gizmox.WebGUI.Forms.Label()
        Me.lblMorada = New Gizmox.WebGUI.Forms.Label()
        Me.lblNIF = New Gizmox.WebGUI.Forms.Label()
        Me.txtNif = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroDocIdentificacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNDocIdent = New Gizmox.WebGUI.Forms.Label()
        Me.lblVinculo = New Gizmox.WebGUI.Forms.Label()
        Me.cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lbltipo = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTipo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblIndependente = New Gizmox.WebGUI.Forms.Label()
        Me.cmbIndependente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.lblValidadeCAP = New Gizmox.WebGUI.Forms.Label()
        Me.cmbPais = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblProcesso = New Gizmox.WebGUI.Forms.Label()
        Me.txtValidadeCAP = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblPais = New Gizmox.WebGUI.Forms.Label()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lblTurma = New Gizmox.WebGUI.Forms.Label()
        Me.ListaTurmas = New Gizmox.WebGUI.Forms.CheckedListBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.pnlDados = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtMorada
        '
        Me.txtMorada.AllowDrag = False
        Me.txtMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtMorada.Location = New System.Drawing.Point(92, 114)
        Me.txtMorada.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtMorada.Name = "txtMorada"
        Me.txtMorada.Size = New System.Drawing.Size(377, 34)
        Me.txtMorada.TabIndex = 0
        '
        'txtNomeFormador
        '
        Me.txtNomeFormador.AllowDrag = False
        Me.txtNomeFormador.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNomeFormador.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtNomeFormador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNomeFormador.Location = New System.Drawing.Point(89, 36)
        Me.txtNomeFormador.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNomeFormador.Name = "txtNomeFormador"
        Me.txtNomeFormador.Size = New System.Drawing.Size(377, 19)
        Me.txtNomeFormador.TabIndex = 0
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.AllowDrag = False
        Me.txtCodigoPostal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoPostal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtCodigoPostal.Location = New System.Drawing.Point(92, 157)
        Me.txtCodigoPostal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.Size = New System.Drawing.Size(239, 19)
        Me.txtCodigoPostal.TabIndex = 0
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(92, 182)
        Me.txtEmail.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(377, 19)
        Me.txtEmail.TabIndex = 0
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtTelefone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTelefone.Location = New System.Drawing.Point(92, 207)
        Me.txtTelefone.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(127, 20)
        Me.txtTelefone.TabIndex = 0
        '
        'txtNumeroCAP
        '
        Me.txtNumeroCAP.AllowDrag = False
        Me.txtNumeroCAP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroCAP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtNumeroCAP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroCAP.Location = New System.Drawing.Point(92, 80)
        Me.txtNumeroCAP.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroCAP.Name = "txtNumeroCAP"
        Me.txtNumeroCAP.Size = New System.Drawing.Size(127, 19)
        Me.txtNumeroCAP.TabIndex = 0
        '
        'lblNCAP
        '
        Me.lblNCAP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblNCAP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNCAP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNCAP.Location = New System.Drawing.Point(9, 77)
        Me.lblNCAP.Name = "lblNCAP"
        Me.lblNCAP.Size = New System.Drawing.Size(69, 20)
        Me.lblNCAP.TabIndex = 0
        Me.lblNCAP.Text = "N.º CAP"
        Me.lblNCAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNome
        '
        Me.lblNome.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNome.Location = New System.Drawing.Point(6, 33)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(69, 20)
        Me.lblNome.TabIndex = 0
        Me.lblNome.Text = "Nome"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEMail
        '
        Me.lblEMail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblEMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblEMail.Location = New System.Drawing.Point(9, 179)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(69, 20)
        Me.lblEMail.TabIndex = 0
        Me.lblEMail.Text = "E-mail"
        Me.lblEMail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTelefone
        '
        Me.lblTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblTelefone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTelefone.Location = New System.Drawing.Point(9, 204)
        Me.lblTelefone.Name = "lblTelefone"
        Me.lblTelefone.Size = New System.Drawing.Size(69, 20)
        Me.lblTelefone.TabIndex = 0
        Me.lblTelefone.Text = "Telefone"
        Me.lblTelefone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCodP
        '
        Me.lblCodP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblCodP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblCodP.Location = New System.Drawing.Point(9, 154)
        Me.lblCodP.Name = "lblCodP"
        Me.lblCodP.Size = New System.Drawing.Size(69, 20)
        Me.lblCodP.TabIndex = 0
        Me.lblCodP.Text = "Cód. Postal"
        Me.lblCodP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMorada
        '
        Me.lblMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblMorada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblMorada.Location = New System.Drawing.Point(9, 111)
        Me.lblMorada.Name = "lblMorada"
        Me.lblMorada.Size = New System.Drawing.Size(69, 20)
        Me.lblMorada.TabIndex = 0
        Me.lblMorada.Text = "Morada"
        Me.lblMorada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNIF
        '
        Me.lblNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblNIF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNIF.Location = New System.Drawing.Point(234, 2)
        Me.lblNIF.Name = "lblNIF"
        Me.lblNIF.Size = New System.Drawing.Size(94, 20)
        Me.lblNIF.TabIndex = 0
        Me.lblNIF.Text = "NIF"
        Me.lblNIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNif
        '
        Me.txtNif.AllowDrag = False
        Me.txtNif.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNif.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtNif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNif.Location = New System.Drawing.Point(342, 5)
        Me.txtNif.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNif.Name = "txtNif"
        Me.txtNif.Size = New System.Drawing.Size(127, 19)
        Me.txtNif.TabIndex = 0
        Me.txtNif.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroDocIdentificacao
        '
        Me.txtNumeroDocIdentificacao.AllowDrag = False
        Me.txtNumeroDocIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocIdentificacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtNumeroDocIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocIdentificacao.Location = New System.Drawing.Point(92, 5)
        Me.txtNumeroDocIdentificacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumeroDocIdentificacao.MaxLength = 9
        Me.txtNumeroDocIdentificacao.Name = "txtNumeroDocIdentificacao"
        Me.txtNumeroDocIdentificacao.Size = New System.Drawing.Size(127, 19)
        Me.txtNumeroDocIdentificacao.TabIndex = 0
        Me.txtNumeroDocIdentificacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblNDocIdent
        '
        Me.lblNDocIdent.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblNDocIdent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNDocIdent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNDocIdent.Location = New System.Drawing.Point(9, 2)
        Me.lblNDocIdent.Name = "lblNDocIdent"
        Me.lblNDocIdent.Size = New System.Drawing.Size(69, 20)
        Me.lblNDocIdent.TabIndex = 0
        Me.lblNDocIdent.Text = "N.º Doc. Id."
        Me.lblNDocIdent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVinculo
        '
        Me.lblVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblVinculo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVinculo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblVinculo.Location = New System.Drawing.Point(9, 52)
        Me.lblVinculo.Name = "lblVinculo"
        Me.lblVinculo.Size = New System.Drawing.Size(69, 20)
        Me.lblVinculo.TabIndex = 0
        Me.lblVinculo.Text = "Vínculo"
        Me.lblVinculo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbVinculo
        '
        Me.cmbVinculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbVinculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbVinculo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbVinculo.Location = New System.Drawing.Point(92, 52)
        Me.cmbVinculo.Name = "cmbVinculo"
        Me.cmbVinculo.Size = New System.Drawing.Size(127, 21)
        Me.cmbVinculo.TabIndex = 0
        '
        'lbltipo
        '
        Me.lbltipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lbltipo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lbltipo.Location = New System.Drawing.Point(9, 27)
        Me.lbltipo.Name = "lbltipo"
        Me.lbltipo.Size = New System.Drawing.Size(69, 20)
        Me.lbltipo.TabIndex = 0
        Me.lbltipo.Text = "Tipo"
        Me.lbltipo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipo
        '
        Me.cmbTipo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipo.Location = New System.Drawing.Point(92, 27)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(127, 21)
        Me.cmbTipo.TabIndex = 0
        '
        'lblIndependente
        '
        Me.lblIndependente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblIndependente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndependente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblIndependente.Location = New System.Drawing.Point(234, 52)
        Me.lblIndependente.Name = "lblIndependente"
        Me.lblIndependente.Size = New System.Drawing.Size(94, 20)
        Me.lblIndependente.TabIndex = 0
        Me.lblIndependente.Text = "Independente"
        Me.lblIndependente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbIndependente
        '
        Me.cmbIndependente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbIndependente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndependente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbIndependente.Location = New System.Drawing.Point(342, 52)
        Me.cmbIndependente.Name = "cmbIndependente"
        Me.cmbIndependente.Size = New System.Drawing.Size(127, 21)
        Me.cmbIndependente.TabIndex = 0
        '
        'lblValidadeCAP
        '
        Me.lblValidadeCAP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblValidadeCAP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidadeCAP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblValidadeCAP.Location = New System.Drawing.Point(234, 77)
        Me.lblValidadeCAP.Name = "lblValidadeCAP"
        Me.lblValidadeCAP.Size = New System.Drawing.Size(94, 20)
        Me.lblValidadeCAP.TabIndex = 0
        Me.lblValidadeCAP.Text = "Validade CAP"
        Me.lblValidadeCAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbPais
        '
        Me.cmbPais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbPais.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbPais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbPais.Location = New System.Drawing.Point(342, 27)
        Me.cmbPais.Name = "cmbPais"
        Me.cmbPais.Size = New System.Drawing.Size(127, 21)
        Me.cmbPais.TabIndex = 0
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtProcesso.Location = New System.Drawing.Point(89, 11)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(127, 19)
        Me.txtProcesso.TabIndex = 0
        '
        'lblProcesso
        '
        Me.lblProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblProcesso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblProcesso.Location = New System.Drawing.Point(9, 9)
        Me.lblProcesso.Name = "lblProcesso"
        Me.lblProcesso.Size = New System.Drawing.Size(66, 20)
        Me.lblProcesso.TabIndex = 0
        Me.lblProcesso.Text = "Processo"
        Me.lblProcesso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValidadeCAP
        '
        Me.txtValidadeCAP.AllowDrag = False
        Me.txtValidadeCAP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValidadeCAP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtValidadeCAP.CustomStyle = "Masked"
        Me.txtValidadeCAP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtValidadeCAP.Location = New System.Drawing.Point(342, 80)
        Me.txtValidadeCAP.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtValidadeCAP.Mask = "####-##-##"
        Me.txtValidadeCAP.Name = "txtValidadeCAP"
        Me.txtValidadeCAP.Size = New System.Drawing.Size(127, 19)
        Me.txtValidadeCAP.TabIndex = 0
        Me.txtValidadeCAP.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblPais
        '
        Me.lblPais.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblPais.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPais.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblPais.Location = New System.Drawing.Point(234, 27)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(94, 20)
        Me.lblPais.TabIndex = 0
        Me.lblPais.Text = "País"
        Me.lblPais.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(443, 437)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'lblTurma
        '
        Me.lblTurma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTurma.Location = New System.Drawing.Point(11, 244)
        Me.lblTurma.Name = "lblTurma"
        Me.lblTurma.Size = New System.Drawing.Size(67, 23)
        Me.lblTurma.TabIndex = 5
        Me.lblTurma.Text = "Turmas"
        Me.lblTurma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTurma.Visible = False
        '
        'ListaTurmas
        '
        Me.ListaTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ListaTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.ListaTurmas.Location = New System.Drawing.Point(89, 244)
        Me.ListaTurmas.Name = "ListaTurmas"
        Me.ListaTurmas.Size = New System.Drawing.Size(380, 84)
        Me.ListaTurmas.TabIndex = 4
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.lblNDocIdent)
        Me.pnlDados.Controls.Add(Me.lblValidadeCAP)
        Me.pnlDados.Controls.Add(Me.txtValidadeCAP)
        Me.pnlDados.Controls.Add(Me.lblNIF)
        Me.pnlDados.Controls.Add(Me.lblTurma)
        Me.pnlDados.Controls.Add(Me.cmbIndependente)
        Me.pnlDados.Controls.Add(Me.txtTelefone)
        Me.pnlDados.Controls.Add(Me.lblPais)
        Me.pnlDados.Controls.Add(Me.cmbPais)
        Me.pnlDados.Controls.Add(Me.lblMorada)
        Me.pnlDados.Controls.Add(Me.lblEMail)
        Me.pnlDados.Controls.Add(Me.lblIndependente)
        Me.pnlDados.Controls.Add(Me.ListaTurmas)
        Me.pnlDados.Controls.Add(Me.txtNumeroDocIdentificacao)
        Me.pnlDados.Controls.Add(Me.lblTelefone)
        Me.pnlDados.Controls.Add(Me.cmbTipo)
        Me.pnlDados.Controls.Add(Me.txtMorada)
        Me.pnlDados.Controls.Add(Me.txtEmail)
        Me.pnlDados.Controls.Add(Me.txtCodigoPostal)
        Me.pnlDados.Controls.Add(Me.lblNCAP)
        Me.pnlDados.Controls.Add(Me.txtNif)
        Me.pnlDados.Controls.Add(Me.txtNumeroCAP)
        Me.pnlDados.Controls.Add(Me.cmbVinculo)
        Me.pnlDados.Controls.Add(Me.lblVinculo)
        Me.pnlDados.Controls.Add(Me.lbltipo)
        Me.pnlDados.Controls.Add(Me.lblCodP)
        Me.pnlDados.Location = New System.Drawing.Point(-3, 102)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(478, 330)
        Me.pnlDados.TabIndex = 6
        '
        'J_Formador
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.pnlDados)
        Me.Controls.Add(Me.lblProcesso)
        Me.Controls.Add(Me.txtProcesso)
        Me.Controls.Add(Me.lblNome)
        Me.Controls.Add(Me.txtNomeFormador)
        Me.Controls.Add(Me.CmdGravar)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(477, 474)
        Me.Text = "Formador"
        Me.pnlDados.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroCAP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNCAP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtMorada As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeFormador As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNome As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblEMail As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTelefone As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblCodP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCodigoPostal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblMorada As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNIF As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNif As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroDocIdentificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNDocIdent As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblVinculo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbVinculo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lbltipo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblIndependente As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbIndependente As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblProcesso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblTurma As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ListaTurmas As Gizmox.WebGUI.Forms.CheckedListBox
    Friend WithEvents txtValidadeCAP As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lblPais As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmbPais As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblValidadeCAP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pnlDados As Gizmox.WebGUI.Forms.Panel

End Class
