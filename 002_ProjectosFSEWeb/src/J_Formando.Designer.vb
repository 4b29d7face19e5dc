<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_Formando
    Inherits Milalia.Core.Web.FormBase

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
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNomeFormando = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbEscalaoRendimento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSexo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNumeroDocIdentificacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoDocIdentificacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtDataNascimento = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbSituacaoFormando = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSituacaoEmprego = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbHabilitacoes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtCodigoPostal = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMorada = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbNacionalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label54 = New Gizmox.WebGUI.Forms.Label()
        Me.Label47 = New Gizmox.WebGUI.Forms.Label()
        Me.Label48 = New Gizmox.WebGUI.Forms.Label()
        Me.Label37 = New Gizmox.WebGUI.Forms.Label()
        Me.Label49 = New Gizmox.WebGUI.Forms.Label()
        Me.Label50 = New Gizmox.WebGUI.Forms.Label()
        Me.Label39 = New Gizmox.WebGUI.Forms.Label()
        Me.Label53 = New Gizmox.WebGUI.Forms.Label()
        Me.Label52 = New Gizmox.WebGUI.Forms.Label()
        Me.Label40 = New Gizmox.WebGUI.Forms.Label()
        Me.Label44 = New Gizmox.WebGUI.Forms.Label()
        Me.Label43 = New Gizmox.WebGUI.Forms.Label()
        Me.Label41 = New Gizmox.WebGUI.Forms.Label()
        Me.Label42 = New Gizmox.WebGUI.Forms.Label()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroAccao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroCurso = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkAbrangidoASE = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Label51 = New Gizmox.WebGUI.Forms.Label()
        Me.Label45 = New Gizmox.WebGUI.Forms.Label()
        Me.Label46 = New Gizmox.WebGUI.Forms.Label()
        Me.ckbFinanciado = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbContribuicaoSegSocial = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btnPesquisa = New Gizmox.WebGUI.Forms.Button()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.dtpMatricula = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.pnlDados = New Gizmox.WebGUI.Forms.Panel()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtSwiftBic = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNAgregado = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.mskDataSituacao = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtIBAN = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNib = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNiss = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.txtObs = New Gizmox.WebGUI.Forms.TextBox()
        Me.pnlDados.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTelefone.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtTelefone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTelefone.Location = New System.Drawing.Point(373, 178)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(159, 19)
        Me.txtTelefone.TabIndex = 0
        '
        'txtNomeFormando
        '
        Me.txtNomeFormando.AllowDrag = False
        Me.txtNomeFormando.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNomeFormando.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNomeFormando.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtNomeFormando, 5)
        Me.txtNomeFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNomeFormando.Location = New System.Drawing.Point(188, 28)
        Me.txtNomeFormando.Name = "txtNomeFormando"
        Me.txtNomeFormando.Size = New System.Drawing.Size(532, 19)
        Me.txtNomeFormando.TabIndex = 0
        '
        'cmbEscalaoRendimento
        '
        Me.cmbEscalaoRendimento.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbEscalaoRendimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbEscalaoRendimento.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbEscalaoRendimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbEscalaoRendimento.Location = New System.Drawing.Point(555, 75)
        Me.cmbEscalaoRendimento.Name = "cmbEscalaoRendimento"
        Me.cmbEscalaoRendimento.Size = New System.Drawing.Size(168, 25)
        Me.cmbEscalaoRendimento.TabIndex = 0
        '
        'cmbSexo
        '
        Me.cmbSexo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSexo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSexo.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbSexo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbSexo.Location = New System.Drawing.Point(555, 25)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.Size = New System.Drawing.Size(168, 25)
        Me.cmbSexo.TabIndex = 0
        '
        'txtNumeroDocIdentificacao
        '
        Me.txtNumeroDocIdentificacao.AllowDrag = False
        Me.txtNumeroDocIdentificacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroDocIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocIdentificacao.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNumeroDocIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocIdentificacao.Location = New System.Drawing.Point(188, 28)
        Me.txtNumeroDocIdentificacao.Name = "txtNumeroDocIdentificacao"
        Me.txtNumeroDocIdentificacao.Size = New System.Drawing.Size(159, 19)
        Me.txtNumeroDocIdentificacao.TabIndex = 0
        '
        'cmbTipoDocIdentificacao
        '
        Me.cmbTipoDocIdentificacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbTipoDocIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoDocIdentificacao.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbTipoDocIdentificacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipoDocIdentificacao.Location = New System.Drawing.Point(0, 25)
        Me.cmbTipoDocIdentificacao.Name = "cmbTipoDocIdentificacao"
        Me.cmbTipoDocIdentificacao.Size = New System.Drawing.Size(165, 25)
        Me.cmbTipoDocIdentificacao.TabIndex = 0
        '
        'cmbTurma
        '
        Me.cmbTurma.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTurma.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbTurma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTurma.Location = New System.Drawing.Point(185, 75)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(165, 25)
        Me.cmbTurma.TabIndex = 0
        '
        'txtDataNascimento
        '
        Me.txtDataNascimento.AllowDrag = False
        Me.txtDataNascimento.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDataNascimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataNascimento.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtDataNascimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataNascimento.Location = New System.Drawing.Point(373, 28)
        Me.txtDataNascimento.Name = "txtDataNascimento"
        Me.txtDataNascimento.Size = New System.Drawing.Size(159, 19)
        Me.txtDataNascimento.TabIndex = 0
        '
        'cmbSituacaoFormando
        '
        Me.cmbSituacaoFormando.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSituacaoFormando.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSituacaoFormando.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbSituacaoFormando.DropDownWidth = 134
        Me.cmbSituacaoFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbSituacaoFormando.Location = New System.Drawing.Point(185, 225)
        Me.cmbSituacaoFormando.Name = "cmbSituacaoFormando"
        Me.cmbSituacaoFormando.Size = New System.Drawing.Size(165, 25)
        Me.cmbSituacaoFormando.TabIndex = 0
        '
        'cmbSituacaoEmprego
        '
        Me.cmbSituacaoEmprego.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSituacaoEmprego.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbSituacaoEmprego.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbSituacaoEmprego.DropDownWidth = 180
        Me.cmbSituacaoEmprego.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbSituacaoEmprego.Location = New System.Drawing.Point(370, 225)
        Me.cmbSituacaoEmprego.Name = "cmbSituacaoEmprego"
        Me.cmbSituacaoEmprego.Size = New System.Drawing.Size(165, 25)
        Me.cmbSituacaoEmprego.TabIndex = 0
        '
        'cmbHabilitacoes
        '
        Me.cmbHabilitacoes.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbHabilitacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbHabilitacoes.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbHabilitacoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbHabilitacoes.Location = New System.Drawing.Point(0, 225)
        Me.cmbHabilitacoes.Name = "cmbHabilitacoes"
        Me.cmbHabilitacoes.Size = New System.Drawing.Size(165, 25)
        Me.cmbHabilitacoes.TabIndex = 0
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.AllowDrag = False
        Me.txtCodigoPostal.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtCodigoPostal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtCodigoPostal.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtCodigoPostal, 3)
        Me.txtCodigoPostal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtCodigoPostal.Location = New System.Drawing.Point(3, 178)
        Me.txtCodigoPostal.Name = "txtCodigoPostal"
        Me.txtCodigoPostal.Size = New System.Drawing.Size(344, 19)
        Me.txtCodigoPostal.TabIndex = 0
        '
        'txtMorada
        '
        Me.txtMorada.AllowDrag = False
        Me.txtMorada.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtMorada.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtMorada.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtMorada, 7)
        Me.txtMorada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtMorada.Location = New System.Drawing.Point(3, 128)
        Me.txtMorada.Name = "txtMorada"
        Me.txtMorada.Size = New System.Drawing.Size(717, 19)
        Me.txtMorada.TabIndex = 0
        '
        'cmbNacionalidade
        '
        Me.cmbNacionalidade.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbNacionalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbNacionalidade.DropDownStyle = CType(2, Gizmox.WebGUI.Forms.ComboBoxStyle)
        Me.cmbNacionalidade.DropDownWidth = 150
        Me.cmbNacionalidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbNacionalidade.Location = New System.Drawing.Point(0, 75)
        Me.cmbNacionalidade.Name = "cmbNacionalidade"
        Me.cmbNacionalidade.Size = New System.Drawing.Size(165, 25)
        Me.cmbNacionalidade.TabIndex = 0
        '
        'Label54
        '
        Me.Label54.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label54.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label54.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(0, 0)
        Me.Label54.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(117, 25)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Processo"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label47.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label47.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(370, 200)
        Me.Label47.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(160, 25)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Sit. emprego"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label48.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label48.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(0, 200)
        Me.Label48.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(160, 25)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Habilitações"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label37.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label37.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(370, 150)
        Me.Label37.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(160, 25)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Telefone"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label49.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label49.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(0, 150)
        Me.Label49.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(160, 25)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Cód. postal"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label50.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label50.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(0, 100)
        Me.Label50.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(160, 25)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Morada"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label39.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label39.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(555, 50)
        Me.Label39.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(163, 25)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Escalão Rend."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label53.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label53.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(0, 50)
        Me.Label53.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(160, 25)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Nacionalidade "
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label52.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label52.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(370, 0)
        Me.Label52.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(160, 25)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Nascimento "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label40.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label40.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(0, 0)
        Me.Label40.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 25)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Doc. Id."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label44.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label44.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(555, 50)
        Me.Label44.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(163, 25)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Ação"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label43.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label43.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(370, 50)
        Me.Label43.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(160, 25)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Curso"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label41.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label41.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(185, 50)
        Me.Label41.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 25)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Turma"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label42.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label42.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(185, 0)
        Me.Label42.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(160, 25)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Nome"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtProcesso.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtProcesso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtProcesso.Location = New System.Drawing.Point(3, 28)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.Size = New System.Drawing.Size(159, 19)
        Me.txtProcesso.TabIndex = 0
        '
        'txtNumeroAccao
        '
        Me.txtNumeroAccao.AllowDrag = False
        Me.txtNumeroAccao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroAccao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroAccao.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNumeroAccao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroAccao.Location = New System.Drawing.Point(558, 78)
        Me.txtNumeroAccao.Name = "txtNumeroAccao"
        Me.txtNumeroAccao.ReadOnly = True
        Me.txtNumeroAccao.Size = New System.Drawing.Size(162, 19)
        Me.txtNumeroAccao.TabIndex = 0
        '
        'txtNumeroCurso
        '
        Me.txtNumeroCurso.AllowDrag = False
        Me.txtNumeroCurso.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroCurso.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNumeroCurso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroCurso.Location = New System.Drawing.Point(373, 78)
        Me.txtNumeroCurso.Name = "txtNumeroCurso"
        Me.txtNumeroCurso.ReadOnly = True
        Me.txtNumeroCurso.Size = New System.Drawing.Size(159, 19)
        Me.txtNumeroCurso.TabIndex = 0
        '
        'chkAbrangidoASE
        '
        Me.chkAbrangidoASE.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.chkAbrangidoASE.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbrangidoASE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.chkAbrangidoASE.Location = New System.Drawing.Point(555, 100)
        Me.chkAbrangidoASE.Name = "chkAbrangidoASE"
        Me.chkAbrangidoASE.Size = New System.Drawing.Size(168, 25)
        Me.chkAbrangidoASE.TabIndex = 0
        Me.chkAbrangidoASE.Text = "Abrangido ASE"
        '
        'Label51
        '
        Me.Label51.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label51.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label51.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label51.Location = New System.Drawing.Point(555, 0)
        Me.Label51.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(163, 25)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Sexo"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label45.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label45.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(185, 0)
        Me.Label45.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(160, 25)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "N.º Doc. Id."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label46.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label46.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(0, 0)
        Me.Label46.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(140, 25)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Sit. formando"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckbFinanciado
        '
        Me.ckbFinanciado.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbFinanciado.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbFinanciado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbFinanciado.Location = New System.Drawing.Point(617, 0)
        Me.ckbFinanciado.Name = "ckbFinanciado"
        Me.ckbFinanciado.Size = New System.Drawing.Size(106, 25)
        Me.ckbFinanciado.TabIndex = 0
        Me.ckbFinanciado.Text = "Financiado"
        '
        'ckbContribuicaoSegSocial
        '
        Me.ckbContribuicaoSegSocial.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbContribuicaoSegSocial.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbContribuicaoSegSocial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbContribuicaoSegSocial.Location = New System.Drawing.Point(370, 100)
        Me.ckbContribuicaoSegSocial.Name = "ckbContribuicaoSegSocial"
        Me.ckbContribuicaoSegSocial.Size = New System.Drawing.Size(165, 25)
        Me.ckbContribuicaoSegSocial.TabIndex = 0
        Me.ckbContribuicaoSegSocial.Text = "Contribuição seg. social"
        '
        'btnPesquisa
        '
        Me.btnPesquisa.BackColor = System.Drawing.Color.White
        Me.btnPesquisa.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btnPesquisa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPesquisa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnPesquisa.Location = New System.Drawing.Point(145, 0)
        Me.btnPesquisa.Name = "btnPesquisa"
        Me.btnPesquisa.Size = New System.Drawing.Size(20, 25)
        Me.btnPesquisa.TabIndex = 0
        Me.btnPesquisa.Text = "?"
        ToolTip1.SetToolTip(Me.btnPesquisa, "Pesquisa Aluno")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(0, 50)
        Me.Label6.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Data matrícula"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpMatricula
        '
        Me.dtpMatricula.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.dtpMatricula.CustomFormat = "dd-MM-yyyy"
        Me.dtpMatricula.Format = CType(8, Gizmox.WebGUI.Forms.DateTimePickerFormat)
        Me.dtpMatricula.Location = New System.Drawing.Point(0, 75)
        Me.dtpMatricula.Name = "dtpMatricula"
        Me.dtpMatricula.Size = New System.Drawing.Size(165, 24)
        Me.dtpMatricula.TabIndex = 2
        '
        'pnlDados
        '
        Me.pnlDados.Controls.Add(Me.TableLayoutPanel2)
        Me.pnlDados.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.pnlDados.Location = New System.Drawing.Point(10, 120)
        Me.pnlDados.Name = "pnlDados"
        Me.pnlDados.Size = New System.Drawing.Size(723, 420)
        Me.pnlDados.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtObs, 0, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSwiftBic, 4, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNAgregado, 6, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 6, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.chkAbrangidoASE, 6, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 4, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.mskDataSituacao, 6, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 6, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.txtIBAN, 0, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label40, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNib, 4, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbSituacaoEmprego, 4, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 4, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbTipoDocIdentificacao, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEmail, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Label45, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbHabilitacoes, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbSexo, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbSituacaoFormando, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label51, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNiss, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label47, 4, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.txtNumeroDocIdentificacao, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label52, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtDataNascimento, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label53, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label48, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbNacionalidade, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label39, 6, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cmbEscalaoRendimento, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ckbContribuicaoSegSocial, 4, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label50, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMorada, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label49, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtCodigoPostal, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label37, 4, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtTelefone, 4, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.CmdGravar, 6, 15)
        Me.TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 16
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(723, 420)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(700, 394)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'txtSwiftBic
        '
        Me.txtSwiftBic.AllowDrag = False
        Me.txtSwiftBic.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtSwiftBic.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtSwiftBic.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtSwiftBic, 3)
        Me.txtSwiftBic.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtSwiftBic.Location = New System.Drawing.Point(373, 328)
        Me.txtSwiftBic.Name = "txtSwiftBic"
        Me.txtSwiftBic.Size = New System.Drawing.Size(347, 19)
        Me.txtSwiftBic.TabIndex = 0
        '
        'txtNAgregado
        '
        Me.txtNAgregado.AllowDrag = False
        Me.txtNAgregado.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNAgregado.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNAgregado.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNAgregado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNAgregado.Location = New System.Drawing.Point(558, 178)
        Me.txtNAgregado.Name = "txtNAgregado"
        Me.txtNAgregado.Size = New System.Drawing.Size(162, 19)
        Me.txtNAgregado.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(555, 150)
        Me.Label7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 25)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Nº do agregado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(370, 300)
        Me.Label4.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Swift/Bic"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mskDataSituacao
        '
        Me.mskDataSituacao.AllowDrag = False
        Me.mskDataSituacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.mskDataSituacao.CustomStyle = "Masked"
        Me.mskDataSituacao.Location = New System.Drawing.Point(558, 228)
        Me.mskDataSituacao.Mask = "##-##-####"
        Me.mskDataSituacao.Name = "mskDataSituacao"
        Me.mskDataSituacao.Size = New System.Drawing.Size(162, 19)
        Me.mskDataSituacao.TabIndex = 1
        Me.mskDataSituacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(555, 200)
        Me.Label8.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(163, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data situação"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIBAN
        '
        Me.txtIBAN.AllowDrag = False
        Me.txtIBAN.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtIBAN.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtIBAN.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtIBAN, 3)
        Me.txtIBAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtIBAN.Location = New System.Drawing.Point(3, 328)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(344, 19)
        Me.txtIBAN.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 300)
        Me.Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "IBAN"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNib
        '
        Me.txtNib.AllowDrag = False
        Me.txtNib.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNib.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNib.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtNib, 3)
        Me.txtNib.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNib.Location = New System.Drawing.Point(373, 278)
        Me.txtNib.Name = "txtNib"
        Me.txtNib.Size = New System.Drawing.Size(347, 19)
        Me.txtNib.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(370, 250)
        Me.Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "NIB"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEmail.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtEmail, 3)
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(3, 278)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(344, 19)
        Me.txtEmail.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(0, 250)
        Me.Label1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "E-Mail"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNiss
        '
        Me.txtNiss.AllowDrag = False
        Me.txtNiss.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNiss.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNiss.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNiss.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNiss.Location = New System.Drawing.Point(188, 78)
        Me.txtNiss.Name = "txtNiss"
        Me.txtNiss.Size = New System.Drawing.Size(159, 19)
        Me.txtNiss.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(185, 50)
        Me.Label5.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "NISS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(185, 200)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(165, 25)
        Me.Panel2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(145, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "4S"
        ToolTip1.SetToolTip(Me.Button1, "Pesquisa Aluno")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dtpMatricula, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbFinanciado, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumeroAccao, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumeroCurso, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label44, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtProcesso, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbTurma, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label43, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label42, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label41, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNomeFormando, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(723, 110)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label54)
        Me.Panel1.Controls.Add(Me.btnPesquisa)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(165, 25)
        Me.Panel1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(0, 350)
        Me.Label9.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Observações"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtObs
        '
        Me.txtObs.AllowDrag = False
        Me.txtObs.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtObs.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtObs.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtObs, 6)
        Me.txtObs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtObs.Location = New System.Drawing.Point(3, 378)
        Me.txtObs.Multiline = True
        Me.txtObs.Name = "txtObs"
        Me.txtObs.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtObs.Size = New System.Drawing.Size(549, 39)
        Me.txtObs.TabIndex = 0
        '
        'J_Formando
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.pnlDados)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.All = 10
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(743, 550)
        Me.Text = "Formando"
        Me.pnlDados.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeFormando As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbEscalaoRendimento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSexo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroDocIdentificacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoDocIdentificacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDataNascimento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbSituacaoFormando As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSituacaoEmprego As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbHabilitacoes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtCodigoPostal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMorada As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbNacionalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label37 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label39 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label40 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label41 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label42 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label43 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label44 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label45 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label46 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label47 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label48 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label49 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label50 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label51 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label52 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label53 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label54 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroAccao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroCurso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents chkAbrangidoASE As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnPesquisa As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbFinanciado As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbContribuicaoSegSocial As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNib As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtSwiftBic As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtIBAN As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNiss As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pnlDados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dtpMatricula As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtNAgregado As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents mskDataSituacao As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtObs As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
End Class
