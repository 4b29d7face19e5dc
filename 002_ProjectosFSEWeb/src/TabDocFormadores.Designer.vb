<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabDocFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdRemoverDocumento = New Gizmox.WebGUI.Forms.Button()
        Me.CmdAdicionarDocumento = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.txtPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.DGListaImputacoes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoMensal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTaxaSS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorSS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSubDia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNDiasUteis = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalRefMensal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasSemanais = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCustoHoraPOPH = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtLectivas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNLectivas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalHorasMensais = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalImp = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnBloquearMeses = New Gizmox.WebGUI.Forms.Button()
        Me.btDeleteDocs = New Gizmox.WebGUI.Forms.Button()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.UniqueIdExtender1 = New Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender()
        Me.txtTotalImp = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.PAAviso = New Gizmox.WebGUI.Forms.Panel()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.imgAlert = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.UniqueIdExtender2 = New Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender()
        Me.pnlReports = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGListaImputacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PAAviso.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdRemoverDocumento
        '
        Me.CmdRemoverDocumento.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRemoverDocumento.BackColor = System.Drawing.Color.White
        Me.CmdRemoverDocumento.CustomStyle = "F"
        Me.CmdRemoverDocumento.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverDocumento.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdRemoverDocumento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverDocumento.Location = New System.Drawing.Point(926, 5)
        Me.CmdRemoverDocumento.Name = "CmdRemoverDocumento"
        Me.CmdRemoverDocumento.Size = New System.Drawing.Size(23, 24)
        Me.CmdRemoverDocumento.TabIndex = 2
        Me.CmdRemoverDocumento.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverDocumento, "Apagar Documento")
        Me.UniqueIdExtender1.SetUniqueId(Me.CmdRemoverDocumento, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.CmdRemoverDocumento, Nothing)
        '
        'CmdAdicionarDocumento
        '
        Me.CmdAdicionarDocumento.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdAdicionarDocumento.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarDocumento.CustomStyle = "F"
        Me.CmdAdicionarDocumento.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarDocumento.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarDocumento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarDocumento.Location = New System.Drawing.Point(904, 5)
        Me.CmdAdicionarDocumento.Name = "CmdAdicionarDocumento"
        Me.CmdAdicionarDocumento.Size = New System.Drawing.Size(23, 24)
        Me.CmdAdicionarDocumento.TabIndex = 2
        Me.CmdAdicionarDocumento.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarDocumento, "Adicionar Documento de Imputação")
        Me.UniqueIdExtender1.SetUniqueId(Me.CmdAdicionarDocumento, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.CmdAdicionarDocumento, Nothing)
        '
        'CmdRecalcular
        '
        Me.CmdRecalcular.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRecalcular.BackColor = System.Drawing.Color.White
        Me.CmdRecalcular.CustomStyle = "F"
        Me.CmdRecalcular.CustomTemplate = "BtRefresh_Style"
        Me.CmdRecalcular.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRecalcular.Location = New System.Drawing.Point(948, 5)
        Me.CmdRecalcular.Name = "CmdRecalcular"
        Me.CmdRecalcular.Size = New System.Drawing.Size(23, 24)
        Me.CmdRecalcular.TabIndex = 2
        Me.CmdRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.CmdRecalcular, "Recalcular")
        Me.UniqueIdExtender1.SetUniqueId(Me.CmdRecalcular, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.CmdRecalcular, Nothing)
        '
        'txtPagamento
        '
        Me.txtPagamento.AllowDrag = False
        Me.txtPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPagamento.CustomStyle = "Masked"
        Me.txtPagamento.ForeColor = System.Drawing.Color.DarkGray
        Me.txtPagamento.Location = New System.Drawing.Point(376, 6)
        Me.txtPagamento.Mask = "##-##-####"
        Me.txtPagamento.Name = "txtPagamento"
        Me.txtPagamento.Size = New System.Drawing.Size(72, 20)
        Me.txtPagamento.TabIndex = 3
        Me.UniqueIdExtender1.SetUniqueId(Me.txtPagamento, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.txtPagamento, Nothing)
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(454, 3)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 24)
        Me.btnGuardar.TabIndex = 2
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar Documentos Gerais")
        Me.UniqueIdExtender1.SetUniqueId(Me.btnGuardar, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.btnGuardar, Nothing)
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(296, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Pagamento"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UniqueIdExtender1.SetUniqueId(Me.Label2, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Label2, Nothing)
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbMes.Location = New System.Drawing.Point(148, 6)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(106, 21)
        Me.cmbMes.TabIndex = 0
        Me.UniqueIdExtender2.SetUniqueId(Me.cmbMes, Nothing)
        Me.UniqueIdExtender1.SetUniqueId(Me.cmbMes, Nothing)
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(114, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mês"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UniqueIdExtender1.SetUniqueId(Me.Label1, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Label1, Nothing)
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbAno.Location = New System.Drawing.Point(36, 6)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(67, 21)
        Me.cmbAno.TabIndex = 0
        Me.UniqueIdExtender2.SetUniqueId(Me.cmbAno, Nothing)
        Me.UniqueIdExtender1.SetUniqueId(Me.cmbAno, Nothing)
        '
        'Label10
        '
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(5, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Ano"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UniqueIdExtender1.SetUniqueId(Me.Label10, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Label10, Nothing)
        '
        'DGListaImputacoes
        '
        Me.DGListaImputacoes.AllowDrag = False
        Me.DGListaImputacoes.AllowUserToAddRows = False
        Me.DGListaImputacoes.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaImputacoes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaImputacoes.BackgroundColor = System.Drawing.Color.White
        Me.DGListaImputacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGListaImputacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaImputacoes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaImputacoes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaImputacoes.ColumnHeadersHeight = 26
        Me.DGListaImputacoes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNome, Me.dgtVencimentoMensal, Me.dgtTaxaSS, Me.dgtValorSS, Me.dgtSubDia, Me.dgtNDiasUteis, Me.dgtTotalRefMensal, Me.dgtHorasSemanais, Me.dgtCustoHoraPOPH, Me.dgtLectivas, Me.dgtNLectivas, Me.dgtTotalHorasMensais, Me.dgtTotalImp, Me.dgtTipo, Me.DataGridViewTextBoxColumn1})
        Me.DGListaImputacoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaImputacoes.ItemsPerPage = 50
        Me.DGListaImputacoes.Location = New System.Drawing.Point(0, 0)
        Me.DGListaImputacoes.Name = "DGListaImputacoes"
        Me.DGListaImputacoes.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaImputacoes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaImputacoes.RowHeadersVisible = False
        Me.DGListaImputacoes.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGListaImputacoes.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaImputacoes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaImputacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaImputacoes.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaImputacoes.Size = New System.Drawing.Size(976, 186)
        Me.DGListaImputacoes.TabIndex = 0
        Me.UniqueIdExtender1.SetUniqueId(Me.DGListaImputacoes, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.DGListaImputacoes, Nothing)
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 185
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'dgtVencimentoMensal
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgtVencimentoMensal.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtVencimentoMensal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVencimentoMensal.HeaderText = "Vencimento"
        Me.dgtVencimentoMensal.MinimumWidth = 80
        Me.dgtVencimentoMensal.Name = "dgtVencimentoMensal"
        Me.dgtVencimentoMensal.ReadOnly = True
        Me.dgtVencimentoMensal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtVencimentoMensal.Width = 80
        '
        'dgtTaxaSS
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.dgtTaxaSS.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtTaxaSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTaxaSS.HeaderText = "Taxa"
        Me.dgtTaxaSS.MinimumWidth = 50
        Me.dgtTaxaSS.Name = "dgtTaxaSS"
        Me.dgtTaxaSS.ReadOnly = True
        Me.dgtTaxaSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTaxaSS.Width = 50
        '
        'dgtValorSS
        '
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dgtValorSS.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtValorSS.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorSS.HeaderText = "Valor"
        Me.dgtValorSS.MinimumWidth = 50
        Me.dgtValorSS.Name = "dgtValorSS"
        Me.dgtValorSS.ReadOnly = True
        Me.dgtValorSS.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValorSS.Width = 50
        '
        'dgtSubDia
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtSubDia.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtSubDia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSubDia.HeaderText = "Sub./dia"
        Me.dgtSubDia.MinimumWidth = 70
        Me.dgtSubDia.Name = "dgtSubDia"
        Me.dgtSubDia.ReadOnly = True
        Me.dgtSubDia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtSubDia.Width = 70
        '
        'dgtNDiasUteis
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNDiasUteis.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtNDiasUteis.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNDiasUteis.HeaderText = "Nº Dias"
        Me.dgtNDiasUteis.MinimumWidth = 60
        Me.dgtNDiasUteis.Name = "dgtNDiasUteis"
        Me.dgtNDiasUteis.ReadOnly = True
        Me.dgtNDiasUteis.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNDiasUteis.Width = 60
        '
        'dgtTotalRefMensal
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgtTotalRefMensal.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtTotalRefMensal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalRefMensal.HeaderText = "Total"
        Me.dgtTotalRefMensal.MinimumWidth = 50
        Me.dgtTotalRefMensal.Name = "dgtTotalRefMensal"
        Me.dgtTotalRefMensal.ReadOnly = True
        Me.dgtTotalRefMensal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotalRefMensal.Width = 50
        '
        'dgtHorasSemanais
        '
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasSemanais.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtHorasSemanais.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorasSemanais.HeaderText = "Horas"
        Me.dgtHorasSemanais.MinimumWidth = 40
        Me.dgtHorasSemanais.Name = "dgtHorasSemanais"
        Me.dgtHorasSemanais.ReadOnly = True
        Me.dgtHorasSemanais.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHorasSemanais.Width = 40
        '
        'dgtCustoHoraPOPH
        '
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgtCustoHoraPOPH.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtCustoHoraPOPH.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCustoHoraPOPH.HeaderText = "C/H POPH"
        Me.dgtCustoHoraPOPH.MinimumWidth = 70
        Me.dgtCustoHoraPOPH.Name = "dgtCustoHoraPOPH"
        Me.dgtCustoHoraPOPH.ReadOnly = True
        Me.dgtCustoHoraPOPH.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtCustoHoraPOPH.Width = 70
        '
        'dgtLectivas
        '
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLectivas.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtLectivas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtLectivas.HeaderText = "Letivas"
        Me.dgtLectivas.MinimumWidth = 60
        Me.dgtLectivas.Name = "dgtLectivas"
        Me.dgtLectivas.ReadOnly = True
        Me.dgtLectivas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtLectivas.Width = 60
        '
        'dgtNLectivas
        '
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNLectivas.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtNLectivas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNLectivas.HeaderText = "Não Letivas"
        Me.dgtNLectivas.MinimumWidth = 75
        Me.dgtNLectivas.Name = "dgtNLectivas"
        Me.dgtNLectivas.ReadOnly = True
        Me.dgtNLectivas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNLectivas.Width = 75
        '
        'dgtTotalHorasMensais
        '
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalHorasMensais.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtTotalHorasMensais.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalHorasMensais.HeaderText = "Total"
        Me.dgtTotalHorasMensais.MinimumWidth = 60
        Me.dgtTotalHorasMensais.Name = "dgtTotalHorasMensais"
        Me.dgtTotalHorasMensais.ReadOnly = True
        Me.dgtTotalHorasMensais.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotalHorasMensais.Width = 60
        '
        'dgtTotalImp
        '
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.NullValue = Nothing
        Me.dgtTotalImp.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtTotalImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalImp.HeaderText = "Total Imp."
        Me.dgtTotalImp.MinimumWidth = 80
        Me.dgtTotalImp.Name = "dgtTotalImp"
        Me.dgtTotalImp.ReadOnly = True
        Me.dgtTotalImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotalImp.Width = 80
        '
        'dgtTipo
        '
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 40
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Width = 40
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 18
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 18
        '
        'btnBloquearMeses
        '
        Me.btnBloquearMeses.BackColor = System.Drawing.Color.White
        Me.btnBloquearMeses.CustomStyle = "F"
        Me.btnBloquearMeses.CustomTemplate = "BtSoTexto"
        Me.btnBloquearMeses.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnBloquearMeses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBloquearMeses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnBloquearMeses.Location = New System.Drawing.Point(263, 3)
        Me.btnBloquearMeses.Name = "btnBloquearMeses"
        Me.btnBloquearMeses.Size = New System.Drawing.Size(23, 24)
        Me.btnBloquearMeses.TabIndex = 2
        Me.btnBloquearMeses.Text = "B"
        Me.ToolTip1.SetToolTip(Me.btnBloquearMeses, "Bloquear/Desbloquear Meses")
        Me.UniqueIdExtender1.SetUniqueId(Me.btnBloquearMeses, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.btnBloquearMeses, Nothing)
        '
        'btDeleteDocs
        '
        Me.btDeleteDocs.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btDeleteDocs.BackColor = System.Drawing.Color.White
        Me.btDeleteDocs.CustomStyle = "F"
        Me.btDeleteDocs.CustomTemplate = "BtSoTexto"
        Me.btDeleteDocs.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btDeleteDocs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDeleteDocs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btDeleteDocs.Location = New System.Drawing.Point(611, 5)
        Me.btDeleteDocs.Name = "btDeleteDocs"
        Me.btDeleteDocs.Size = New System.Drawing.Size(135, 24)
        Me.btDeleteDocs.TabIndex = 2
        Me.btDeleteDocs.Text = "Apagar Doc (Admin.)"
        Me.ToolTip1.SetToolTip(Me.btDeleteDocs, "Apaga Doc. Administrador")
        Me.UniqueIdExtender1.SetUniqueId(Me.btDeleteDocs, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.btDeleteDocs, Nothing)
        Me.btDeleteDocs.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.CustomStyle = "F"
        Me.Button1.CustomTemplate = "BtSoTexto"
        Me.Button1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(746, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Recuperar Documentos"
        Me.UniqueIdExtender1.SetUniqueId(Me.Button1, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Button1, Nothing)
        '
        'txtTotalImp
        '
        Me.txtTotalImp.AllowDrag = False
        Me.txtTotalImp.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalImp.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalImp.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalImp.ForeColor = System.Drawing.Color.DarkGray
        Me.txtTotalImp.Location = New System.Drawing.Point(873, 3)
        Me.txtTotalImp.Name = "txtTotalImp"
        Me.txtTotalImp.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalImp.TabIndex = 4
        Me.txtTotalImp.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        Me.UniqueIdExtender2.SetUniqueId(Me.txtTotalImp, Nothing)
        Me.UniqueIdExtender1.SetUniqueId(Me.txtTotalImp, Nothing)
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.lblTotal.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(814, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(53, 23)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.UniqueIdExtender1.SetUniqueId(Me.lblTotal, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.lblTotal, Nothing)
        '
        'PAAviso
        '
        Me.PAAviso.Controls.Add(Me.Label3)
        Me.PAAviso.Controls.Add(Me.imgAlert)
        Me.PAAviso.Location = New System.Drawing.Point(8, 4)
        Me.PAAviso.Name = "PAAviso"
        Me.PAAviso.Size = New System.Drawing.Size(247, 20)
        Me.PAAviso.TabIndex = 6
        Me.UniqueIdExtender1.SetUniqueId(Me.PAAviso, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.PAAviso, Nothing)
        Me.PAAviso.Visible = False
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(26, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Formadores com horas acumuladas"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UniqueIdExtender1.SetUniqueId(Me.Label3, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Label3, Nothing)
        '
        'imgAlert
        '
        Me.imgAlert.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.imgAlert.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.imgAlert.Location = New System.Drawing.Point(0, 0)
        Me.imgAlert.Name = "imgAlert"
        Me.imgAlert.Size = New System.Drawing.Size(26, 17)
        Me.imgAlert.TabIndex = 0
        Me.UniqueIdExtender1.SetUniqueId(Me.imgAlert, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.imgAlert, Nothing)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTotalImp)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(10, 229)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(976, 26)
        Me.Panel1.TabIndex = 7
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel1, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Panel1, Nothing)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.btnGuardar)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.btDeleteDocs)
        Me.Panel2.Controls.Add(Me.cmbMes)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmbAno)
        Me.Panel2.Controls.Add(Me.CmdRecalcular)
        Me.Panel2.Controls.Add(Me.CmdRemoverDocumento)
        Me.Panel2.Controls.Add(Me.btnBloquearMeses)
        Me.Panel2.Controls.Add(Me.CmdAdicionarDocumento)
        Me.Panel2.Controls.Add(Me.txtPagamento)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(976, 33)
        Me.Panel2.TabIndex = 8
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel2, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Panel2, Nothing)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PAAviso)
        Me.Panel3.Controls.Add(Me.DGListaImputacoes)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(10, 43)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(976, 186)
        Me.Panel3.TabIndex = 8
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel3, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Panel3, Nothing)
        '
        'pnlReports
        '
        Me.pnlReports.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.pnlReports.Location = New System.Drawing.Point(0, 255)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(996, 26)
        Me.pnlReports.TabIndex = 7
        Me.UniqueIdExtender1.SetUniqueId(Me.pnlReports, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.pnlReports, Nothing)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel4.DockPadding.Left = 10
        Me.Panel4.DockPadding.Right = 10
        Me.Panel4.DockPadding.Top = 10
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New Gizmox.WebGUI.Forms.Padding(10, 10, 10, 0)
        Me.Panel4.Size = New System.Drawing.Size(996, 255)
        Me.Panel4.TabIndex = 9
        Me.UniqueIdExtender1.SetUniqueId(Me.Panel4, Nothing)
        Me.UniqueIdExtender2.SetUniqueId(Me.Panel4, Nothing)
        '
        'TabDocFormadores
        '
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnlReports)
        Me.Location = New System.Drawing.Point(75, 145)
        Me.Size = New System.Drawing.Size(996, 281)
        Me.UniqueIdExtender2.SetUniqueId(Me, Nothing)
        Me.UniqueIdExtender1.SetUniqueId(Me, Nothing)
        CType(Me.DGListaImputacoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PAAviso.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdRemoverDocumento As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdAdicionarDocumento As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRecalcular As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGListaImputacoes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents UniqueIdExtender1 As Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender
    Friend WithEvents UniqueIdExtender2 As Gizmox.WebGUI.Forms.Extenders.UniqueIdExtender
    Friend WithEvents dgtVencimentoMensal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTaxaSS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorSS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSubDia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNDiasUteis As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalRefMensal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasSemanais As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCustoHoraPOPH As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLectivas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNLectivas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalHorasMensais As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalImp As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalImp As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnBloquearMeses As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btDeleteDocs As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PAAviso As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents imgAlert As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents pnlReports As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel

End Class
