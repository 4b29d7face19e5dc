<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_InserirDocumento
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de contêineres.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é necessário ao Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtDataLancamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataDocumentoPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDescricaoDespesa = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label17 = New Gizmox.WebGUI.Forms.Label()
        Me.Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.rdoNaoFornecedorEstrangeiro = New Gizmox.WebGUI.Forms.RadioButton()
        Me.Label14 = New Gizmox.WebGUI.Forms.Label()
        Me.Label13 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoRDF = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbSubRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoPagamento = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoDespesa = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtValorDocumento = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.rdoSimFornecedorEstrangeiro = New Gizmox.WebGUI.Forms.RadioButton()
        Me.CmdProcuraGestRec = New Gizmox.WebGUI.Forms.Button()
        Me.cmdProcuraRDF = New Gizmox.WebGUI.Forms.Button()
        Me.cmbTipoDocumentoPagamento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTipoDocumentoDespesa = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtPercentagemImputacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txtValorImputado = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIPCFornecedor = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroContaContabGeral = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label12 = New Gizmox.WebGUI.Forms.Label()
        Me.Label36 = New Gizmox.WebGUI.Forms.Label()
        Me.lblMEFF = New Gizmox.WebGUI.Forms.Label()
        Me.btnCursos = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataDocumentoDespesa = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.cmbFornecedor = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtFornecedor = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.btAddForn = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDataLancamento
        '
        Me.txtDataLancamento.AllowDrag = False
        Me.txtDataLancamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataLancamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataLancamento.CustomStyle = "Masked"
        Me.txtDataLancamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataLancamento.Location = New System.Drawing.Point(131, 38)
        Me.txtDataLancamento.Mask = "##-##-####"
        Me.txtDataLancamento.Name = "txtDataLancamento"
        Me.txtDataLancamento.Size = New System.Drawing.Size(75, 20)
        Me.txtDataLancamento.TabIndex = 0
        Me.txtDataLancamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataDocumentoPagamento
        '
        Me.txtDataDocumentoPagamento.AllowDrag = False
        Me.txtDataDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataDocumentoPagamento.CustomStyle = "Masked"
        Me.txtDataDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoPagamento.Location = New System.Drawing.Point(674, 203)
        Me.txtDataDocumentoPagamento.Mask = "##-##-####"
        Me.txtDataDocumentoPagamento.Name = "txtDataDocumentoPagamento"
        Me.txtDataDocumentoPagamento.Size = New System.Drawing.Size(70, 20)
        Me.txtDataDocumentoPagamento.TabIndex = 0
        Me.txtDataDocumentoPagamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDescricaoDespesa
        '
        Me.txtDescricaoDespesa.AllowDrag = False
        Me.txtDescricaoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescricaoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricaoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDescricaoDespesa.Location = New System.Drawing.Point(131, 230)
        Me.txtDescricaoDespesa.Multiline = True
        Me.txtDescricaoDespesa.Name = "txtDescricaoDespesa"
        Me.txtDescricaoDespesa.Size = New System.Drawing.Size(613, 34)
        Me.txtDescricaoDespesa.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label17.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(6, 226)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(119, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Descrição Despesa"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label16.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(-6, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Forn. Estrangeiro"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoNaoFornecedorEstrangeiro
        '
        Me.rdoNaoFornecedorEstrangeiro.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNaoFornecedorEstrangeiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rdoNaoFornecedorEstrangeiro.Location = New System.Drawing.Point(192, 123)
        Me.rdoNaoFornecedorEstrangeiro.Name = "rdoNaoFornecedorEstrangeiro"
        Me.rdoNaoFornecedorEstrangeiro.Size = New System.Drawing.Size(55, 16)
        Me.rdoNaoFornecedorEstrangeiro.TabIndex = 0
        Me.rdoNaoFornecedorEstrangeiro.Text = "Não"
        '
        'Label14
        '
        Me.Label14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label14.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(20, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Fornecedor"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(17, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Sub Rubrica"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data Lançamento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoRDF
        '
        Me.txtNumeroDocumentoRDF.AllowDrag = False
        Me.txtNumeroDocumentoRDF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoRDF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDocumentoRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoRDF.Location = New System.Drawing.Point(131, 11)
        Me.txtNumeroDocumentoRDF.Name = "txtNumeroDocumentoRDF"
        Me.txtNumeroDocumentoRDF.Size = New System.Drawing.Size(47, 20)
        Me.txtNumeroDocumentoRDF.TabIndex = 0
        '
        'cmbSubRubrica
        '
        Me.cmbSubRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSubRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubRubrica.DropDownWidth = 250
        Me.cmbSubRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbSubRubrica.Location = New System.Drawing.Point(131, 65)
        Me.cmbSubRubrica.Name = "cmbSubRubrica"
        Me.cmbSubRubrica.Size = New System.Drawing.Size(209, 21)
        Me.cmbSubRubrica.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(4, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Nº Doc. Pagamento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoPagamento
        '
        Me.txtNumeroDocumentoPagamento.AllowDrag = False
        Me.txtNumeroDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoPagamento.Location = New System.Drawing.Point(131, 203)
        Me.txtNumeroDocumentoPagamento.Name = "txtNumeroDocumentoPagamento"
        Me.txtNumeroDocumentoPagamento.Size = New System.Drawing.Size(102, 20)
        Me.txtNumeroDocumentoPagamento.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(-165, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(290, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nº Doc. Despesa"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(25, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Valor Doc."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoDespesa
        '
        Me.txtNumeroDocumentoDespesa.AllowDrag = False
        Me.txtNumeroDocumentoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoDespesa.Location = New System.Drawing.Point(131, 176)
        Me.txtNumeroDocumentoDespesa.Name = "txtNumeroDocumentoDespesa"
        Me.txtNumeroDocumentoDespesa.Size = New System.Drawing.Size(102, 20)
        Me.txtNumeroDocumentoDespesa.TabIndex = 0
        '
        'txtValorDocumento
        '
        Me.txtValorDocumento.AllowDrag = False
        Me.txtValorDocumento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorDocumento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtValorDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtValorDocumento.Location = New System.Drawing.Point(131, 150)
        Me.txtValorDocumento.Name = "txtValorDocumento"
        Me.txtValorDocumento.Size = New System.Drawing.Size(102, 20)
        Me.txtValorDocumento.TabIndex = 0
        Me.txtValorDocumento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(263, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Tipo Doc. Pagamento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(263, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Tipo Doc. Despesa"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdoSimFornecedorEstrangeiro
        '
        Me.rdoSimFornecedorEstrangeiro.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoSimFornecedorEstrangeiro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rdoSimFornecedorEstrangeiro.Location = New System.Drawing.Point(131, 123)
        Me.rdoSimFornecedorEstrangeiro.Name = "rdoSimFornecedorEstrangeiro"
        Me.rdoSimFornecedorEstrangeiro.Size = New System.Drawing.Size(55, 16)
        Me.rdoSimFornecedorEstrangeiro.TabIndex = 0
        Me.rdoSimFornecedorEstrangeiro.Text = "Sim"
        '
        'CmdProcuraGestRec
        '
        Me.CmdProcuraGestRec.BackColor = System.Drawing.Color.White
        Me.CmdProcuraGestRec.CustomStyle = "F"
        Me.CmdProcuraGestRec.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdProcuraGestRec.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.CmdProcuraGestRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdProcuraGestRec.Location = New System.Drawing.Point(224, 9)
        Me.CmdProcuraGestRec.Name = "CmdProcuraGestRec"
        Me.CmdProcuraGestRec.Size = New System.Drawing.Size(27, 23)
        Me.CmdProcuraGestRec.TabIndex = 0
        Me.CmdProcuraGestRec.Text = "Id"
        Me.CmdProcuraGestRec.Visible = False
        '
        'cmdProcuraRDF
        '
        Me.cmdProcuraRDF.BackColor = System.Drawing.Color.White
        Me.cmdProcuraRDF.CustomStyle = "F"
        Me.cmdProcuraRDF.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdProcuraRDF.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.cmdProcuraRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdProcuraRDF.Location = New System.Drawing.Point(191, 9)
        Me.cmdProcuraRDF.Name = "cmdProcuraRDF"
        Me.cmdProcuraRDF.Size = New System.Drawing.Size(27, 23)
        Me.cmdProcuraRDF.TabIndex = 0
        Me.cmdProcuraRDF.Text = "RDF"
        '
        'cmbTipoDocumentoPagamento
        '
        Me.cmbTipoDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoDocumentoPagamento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumentoPagamento.DropDownWidth = 150
        Me.cmbTipoDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipoDocumentoPagamento.Location = New System.Drawing.Point(409, 203)
        Me.cmbTipoDocumentoPagamento.Name = "cmbTipoDocumentoPagamento"
        Me.cmbTipoDocumentoPagamento.Size = New System.Drawing.Size(70, 21)
        Me.cmbTipoDocumentoPagamento.TabIndex = 0
        '
        'cmbTipoDocumentoDespesa
        '
        Me.cmbTipoDocumentoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoDocumentoDespesa.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumentoDespesa.DropDownWidth = 150
        Me.cmbTipoDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipoDocumentoDespesa.Location = New System.Drawing.Point(409, 176)
        Me.cmbTipoDocumentoDespesa.Name = "cmbTipoDocumentoDespesa"
        Me.cmbTipoDocumentoDespesa.Size = New System.Drawing.Size(70, 21)
        Me.cmbTipoDocumentoDespesa.TabIndex = 0
        '
        'txtPercentagemImputacao
        '
        Me.txtPercentagemImputacao.AllowDrag = False
        Me.txtPercentagemImputacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPercentagemImputacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtPercentagemImputacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtPercentagemImputacao.Location = New System.Drawing.Point(409, 148)
        Me.txtPercentagemImputacao.Name = "txtPercentagemImputacao"
        Me.txtPercentagemImputacao.Size = New System.Drawing.Size(70, 20)
        Me.txtPercentagemImputacao.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(263, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "% Imputação"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(512, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Data Doc. Pagamento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(515, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data Doc. Despesa"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(566, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Valor Imputado"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorImputado
        '
        Me.txtValorImputado.AllowDrag = False
        Me.txtValorImputado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValorImputado.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtValorImputado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtValorImputado.Location = New System.Drawing.Point(674, 150)
        Me.txtValorImputado.Name = "txtValorImputado"
        Me.txtValorImputado.Size = New System.Drawing.Size(70, 20)
        Me.txtValorImputado.TabIndex = 0
        Me.txtValorImputado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtNIPCFornecedor
        '
        Me.txtNIPCFornecedor.AllowDrag = False
        Me.txtNIPCFornecedor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNIPCFornecedor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNIPCFornecedor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNIPCFornecedor.Location = New System.Drawing.Point(537, 93)
        Me.txtNIPCFornecedor.Name = "txtNIPCFornecedor"
        Me.txtNIPCFornecedor.Size = New System.Drawing.Size(207, 20)
        Me.txtNIPCFornecedor.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label15.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(388, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "NIPC Fornecedor"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroContaContabGeral
        '
        Me.txtNumeroContaContabGeral.AllowDrag = False
        Me.txtNumeroContaContabGeral.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroContaContabGeral.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroContaContabGeral.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroContaContabGeral.Location = New System.Drawing.Point(537, 119)
        Me.txtNumeroContaContabGeral.Name = "txtNumeroContaContabGeral"
        Me.txtNumeroContaContabGeral.Size = New System.Drawing.Size(207, 20)
        Me.txtNumeroContaContabGeral.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label12.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(401, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Nº Conta Cont. Geral"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label36.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(9, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(116, 20)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "N.º Doc. RDF"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMEFF
        '
        Me.lblMEFF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMEFF.ForeColor = System.Drawing.Color.DarkGray
        Me.lblMEFF.Location = New System.Drawing.Point(642, 11)
        Me.lblMEFF.Name = "lblMEFF"
        Me.lblMEFF.Size = New System.Drawing.Size(98, 53)
        Me.lblMEFF.TabIndex = 0
        Me.lblMEFF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCursos
        '
        Me.btnCursos.BackColor = System.Drawing.Color.White
        Me.btnCursos.CustomStyle = "F"
        Me.btnCursos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnCursos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCursos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCursos.Location = New System.Drawing.Point(694, 271)
        Me.btnCursos.Name = "btnCursos"
        Me.btnCursos.Size = New System.Drawing.Size(23, 25)
        Me.btnCursos.TabIndex = 0
        Me.btnCursos.Text = "C"
        '
        'txtDataDocumentoDespesa
        '
        Me.txtDataDocumentoDespesa.AllowDrag = False
        Me.txtDataDocumentoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataDocumentoDespesa.CustomStyle = "Masked"
        Me.txtDataDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoDespesa.Location = New System.Drawing.Point(674, 176)
        Me.txtDataDocumentoDespesa.Mask = "##-##-####"
        Me.txtDataDocumentoDespesa.Name = "txtDataDocumentoDespesa"
        Me.txtDataDocumentoDespesa.Size = New System.Drawing.Size(70, 20)
        Me.txtDataDocumentoDespesa.TabIndex = 0
        Me.txtDataDocumentoDespesa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbFornecedor
        '
        Me.cmbFornecedor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbFornecedor.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFornecedor.DropDownWidth = 250
        Me.cmbFornecedor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbFornecedor.Location = New System.Drawing.Point(131, 91)
        Me.cmbFornecedor.Name = "cmbFornecedor"
        Me.cmbFornecedor.Size = New System.Drawing.Size(209, 21)
        Me.cmbFornecedor.TabIndex = 0
        '
        'txtFornecedor
        '
        Me.txtFornecedor.AllowDrag = False
        Me.txtFornecedor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFornecedor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtFornecedor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtFornecedor.Location = New System.Drawing.Point(131, 91)
        Me.txtFornecedor.Name = "txtFornecedor"
        Me.txtFornecedor.Size = New System.Drawing.Size(209, 20)
        Me.txtFornecedor.TabIndex = 0
        Me.txtFornecedor.Visible = False
        '
        'Label18
        '
        Me.Label18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label18.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(451, 272)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(233, 23)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "CURSOS ASSOCIADOS"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel2.Controls.Add(Me.CmdGravar)
        Me.Panel2.Controls.Add(Me.btAddForn)
        Me.Panel2.Controls.Add(Me.btnCursos)
        Me.Panel2.Controls.Add(Me.txtDescricaoDespesa)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtDataDocumentoPagamento)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.txtDataLancamento)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.cmbTipoDocumentoPagamento)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtNumeroDocumentoPagamento)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.rdoNaoFornecedorEstrangeiro)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txtNumeroDocumentoDespesa)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cmbTipoDocumentoDespesa)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtDataDocumentoDespesa)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtValorDocumento)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtNumeroDocumentoRDF)
        Me.Panel2.Controls.Add(Me.txtPercentagemImputacao)
        Me.Panel2.Controls.Add(Me.cmbSubRubrica)
        Me.Panel2.Controls.Add(Me.txtValorImputado)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.cmdProcuraRDF)
        Me.Panel2.Controls.Add(Me.CmdProcuraGestRec)
        Me.Panel2.Controls.Add(Me.rdoSimFornecedorEstrangeiro)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblMEFF)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtNIPCFornecedor)
        Me.Panel2.Controls.Add(Me.txtNumeroContaContabGeral)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.cmbFornecedor)
        Me.Panel2.Controls.Add(Me.txtFornecedor)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(756, 307)
        Me.Panel2.TabIndex = 4
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(721, 271)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'btAddForn
        '
        Me.btAddForn.BackColor = System.Drawing.Color.White
        Me.btAddForn.CustomStyle = "F"
        Me.btAddForn.CustomTemplate = "BtAdicionar_Style"
        Me.btAddForn.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btAddForn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddForn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btAddForn.Location = New System.Drawing.Point(346, 88)
        Me.btAddForn.Name = "btAddForn"
        Me.btAddForn.Size = New System.Drawing.Size(23, 25)
        Me.btAddForn.TabIndex = 0
        Me.btAddForn.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btAddForn, "Adicionar Fornecedor")
        Me.btAddForn.Visible = False
        '
        'J_InserirDocumento
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Panel2)
        Me.CustomTemplate = "PopUpMove"
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(756, 307)
        Me.Text = "Inserir documento"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label36 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbSubRubrica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroDocumentoRDF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoDespesa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorImputado As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPercentagemImputacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorDocumento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoDocumentoPagamento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoDocumentoDespesa As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoPagamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNIPCFornecedor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbFornecedor As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents rdoNaoFornecedorEstrangeiro As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rdoSimFornecedorEstrangeiro As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents Label17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label18 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescricaoDespesa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdProcuraGestRec As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmdProcuraRDF As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNumeroContaContabGeral As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblMEFF As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnCursos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtDataDocumentoPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataDocumentoDespesa As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataLancamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtFornecedor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btAddForn As Gizmox.WebGUI.Forms.Button

End Class
