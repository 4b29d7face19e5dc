<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSelecaoPlanoAnalitico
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
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.BtEscolher = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkSelTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGAnalitica = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgt1Nivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt2Nivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt3Nivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt4Nivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt5Nivel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAnalitica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.cRefletida = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurmas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgImgTurmas = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.dgtDisciplinas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgImgDisciplinas = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.dgtNAlunos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCusto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGNivel1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgChkNivel1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TxtContaPOC = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtDescricao = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtData = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtValor = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.TxtCusto = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.TxtTotalAlunos = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.PnlTotal = New Gizmox.WebGUI.Forms.Panel()
        Me.PnlConta = New Gizmox.WebGUI.Forms.Panel()
        Me.lblSemContas = New Gizmox.WebGUI.Forms.Label()
        Me.DGEscolherContas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgChkContaSel = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtProcurarConta = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTipoCusto = New Gizmox.WebGUI.Forms.ComboBox()
        CType(Me.DGAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTotal.SuspendLayout()
        Me.PnlConta.SuspendLayout()
        CType(Me.DGEscolherContas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtEscolher
        '
        Me.BtEscolher.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.BtEscolher.BackColor = System.Drawing.Color.White
        Me.BtEscolher.CustomTemplate = "BtGravar_Style"
        Me.BtEscolher.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEscolher.ForeColor = System.Drawing.Color.Firebrick
        Me.BtEscolher.Location = New System.Drawing.Point(781, 451)
        Me.BtEscolher.Name = "BtEscolher"
        Me.BtEscolher.Size = New System.Drawing.Size(23, 25)
        Me.BtEscolher.TabIndex = 4
        Me.BtEscolher.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtEscolher, "Gravar Anexos")
        '
        'chkSelTodos
        '
        Me.chkSelTodos.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSelTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelTodos.ForeColor = System.Drawing.Color.Firebrick
        Me.chkSelTodos.Location = New System.Drawing.Point(16, 134)
        Me.chkSelTodos.Name = "chkSelTodos"
        Me.chkSelTodos.Size = New System.Drawing.Size(20, 20)
        Me.chkSelTodos.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.chkSelTodos, "Selecionar todos")
        '
        'DGAnalitica
        '
        Me.DGAnalitica.AllowDrag = False
        Me.DGAnalitica.AllowUserToAddRows = False
        Me.DGAnalitica.AllowUserToDeleteRows = False
        Me.DGAnalitica.AllowUserToResizeColumns = False
        Me.DGAnalitica.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.DGAnalitica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGAnalitica.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGAnalitica.BackgroundColor = System.Drawing.Color.White
        Me.DGAnalitica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAnalitica.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAnalitica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGAnalitica.ColumnHeadersHeight = 26
        Me.DGAnalitica.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgt1Nivel, Me.dgt2Nivel, Me.dgt3Nivel, Me.dgt4Nivel, Me.dgt5Nivel, Me.dgtAnalitica, Me.cRefletida, Me.dgtTurmas, Me.dgImgTurmas, Me.dgtDisciplinas, Me.dgImgDisciplinas, Me.dgtNAlunos, Me.dgtCusto, Me.dgtHoras})
        Me.DGAnalitica.CustomTemplate = "BothScroolBars"
        Me.DGAnalitica.ItemsPerPage = 100
        Me.DGAnalitica.Location = New System.Drawing.Point(9, 291)
        Me.DGAnalitica.Name = "DGAnalitica"
        Me.DGAnalitica.RowHeadersVisible = False
        Me.DGAnalitica.RowHeadersWidth = 50
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAnalitica.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGAnalitica.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnalitica.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAnalitica.Size = New System.Drawing.Size(795, 149)
        Me.DGAnalitica.TabIndex = 0
        '
        'dgt1Nivel
        '
        Me.dgt1Nivel.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgt1Nivel.HeaderText = "1ª Nivel"
        Me.dgt1Nivel.MinimumWidth = 100
        Me.dgt1Nivel.Name = "dgt1Nivel"
        Me.dgt1Nivel.ReadOnly = True
        '
        'dgt2Nivel
        '
        Me.dgt2Nivel.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgt2Nivel.HeaderText = "2ª Nivel"
        Me.dgt2Nivel.MinimumWidth = 100
        Me.dgt2Nivel.Name = "dgt2Nivel"
        Me.dgt2Nivel.ReadOnly = True
        '
        'dgt3Nivel
        '
        Me.dgt3Nivel.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgt3Nivel.HeaderText = "3º Nivel"
        Me.dgt3Nivel.MinimumWidth = 100
        Me.dgt3Nivel.Name = "dgt3Nivel"
        Me.dgt3Nivel.ReadOnly = True
        '
        'dgt4Nivel
        '
        Me.dgt4Nivel.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgt4Nivel.HeaderText = "4º Nivel"
        Me.dgt4Nivel.MinimumWidth = 100
        Me.dgt4Nivel.Name = "dgt4Nivel"
        Me.dgt4Nivel.ReadOnly = True
        '
        'dgt5Nivel
        '
        Me.dgt5Nivel.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgt5Nivel.HeaderText = "5º Nivel"
        Me.dgt5Nivel.MinimumWidth = 100
        Me.dgt5Nivel.Name = "dgt5Nivel"
        Me.dgt5Nivel.ReadOnly = True
        '
        'dgtAnalitica
        '
        Me.dgtAnalitica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnalitica.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtAnalitica.HeaderText = "Conta"
        Me.dgtAnalitica.MinimumWidth = 100
        Me.dgtAnalitica.Name = "dgtAnalitica"
        Me.dgtAnalitica.ReadOnly = True
        '
        'cRefletida
        '
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.cRefletida.DefaultCellStyle = DataGridViewCellStyle19
        Me.cRefletida.HeaderText = "Conta Refletida"
        Me.cRefletida.MinimumWidth = 100
        Me.cRefletida.Name = "cRefletida"
        Me.cRefletida.ReadOnly = True
        '
        'dgtTurmas
        '
        Me.dgtTurmas.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtTurmas.HeaderText = "Turmas"
        Me.dgtTurmas.MinimumWidth = 100
        Me.dgtTurmas.Name = "dgtTurmas"
        Me.dgtTurmas.ReadOnly = True
        '
        'dgImgTurmas
        '
        Me.dgImgTurmas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.NullValue = Nothing
        Me.dgImgTurmas.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgImgTurmas.HeaderText = " "
        Me.dgImgTurmas.MinimumWidth = 25
        Me.dgImgTurmas.Name = "dgImgTurmas"
        Me.dgImgTurmas.Width = 25
        '
        'dgtDisciplinas
        '
        Me.dgtDisciplinas.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtDisciplinas.HeaderText = "Disciplinas"
        Me.dgtDisciplinas.MinimumWidth = 100
        Me.dgtDisciplinas.Name = "dgtDisciplinas"
        Me.dgtDisciplinas.ReadOnly = True
        '
        'dgImgDisciplinas
        '
        Me.dgImgDisciplinas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.NullValue = Nothing
        Me.dgImgDisciplinas.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgImgDisciplinas.HeaderText = " "
        Me.dgImgDisciplinas.MinimumWidth = 25
        Me.dgImgDisciplinas.Name = "dgImgDisciplinas"
        Me.dgImgDisciplinas.Width = 25
        '
        'dgtNAlunos
        '
        Me.dgtNAlunos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNAlunos.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtNAlunos.HeaderText = "Nº Alunos"
        Me.dgtNAlunos.MinimumWidth = 80
        Me.dgtNAlunos.Name = "dgtNAlunos"
        Me.dgtNAlunos.ReadOnly = True
        Me.dgtNAlunos.Width = 80
        '
        'dgtCusto
        '
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCusto.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtCusto.HeaderText = "Custo"
        Me.dgtCusto.MinimumWidth = 100
        Me.dgtCusto.Name = "dgtCusto"
        Me.dgtCusto.ReadOnly = True
        '
        'dgtHoras
        '
        Me.dgtHoras.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtHoras.HeaderText = "Horas"
        Me.dgtHoras.MinimumWidth = 50
        Me.dgtHoras.Name = "dgtHoras"
        Me.dgtHoras.ReadOnly = True
        Me.dgtHoras.Visible = False
        Me.dgtHoras.Width = 50
        '
        'DGNivel1
        '
        Me.DGNivel1.AllowDrag = False
        Me.DGNivel1.AllowUserToAddRows = False
        Me.DGNivel1.AllowUserToDeleteRows = False
        Me.DGNivel1.AllowUserToOrderColumns = True
        Me.DGNivel1.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGNivel1.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel1.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.DGNivel1.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel1.ColumnHeadersVisible = False
        Me.DGNivel1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgChkNivel1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel1.DefaultCellStyle = DataGridViewCellStyle27
        Me.DGNivel1.Location = New System.Drawing.Point(9, 9)
        Me.DGNivel1.Name = "DGNivel1"
        Me.DGNivel1.RowHeadersVisible = False
        Me.DGNivel1.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel1.Size = New System.Drawing.Size(415, 91)
        Me.DGNivel1.TabIndex = 8
        Me.DGNivel1.UseInternalPaging = False
        '
        'dgChkNivel1
        '
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.NullValue = False
        Me.dgChkNivel1.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgChkNivel1.HeaderText = "Incluir"
        Me.dgChkNivel1.MinimumWidth = 30
        Me.dgChkNivel1.Name = "dgChkNivel1"
        Me.dgChkNivel1.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'TxtContaPOC
        '
        Me.TxtContaPOC.AllowDrag = False
        Me.TxtContaPOC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtContaPOC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtContaPOC.ForeColor = System.Drawing.Color.DimGray
        Me.TxtContaPOC.Location = New System.Drawing.Point(75, 12)
        Me.TxtContaPOC.Name = "TxtContaPOC"
        Me.TxtContaPOC.ReadOnly = True
        Me.TxtContaPOC.Size = New System.Drawing.Size(86, 21)
        Me.TxtContaPOC.TabIndex = 0
        '
        'TxtDescricao
        '
        Me.TxtDescricao.AllowDrag = False
        Me.TxtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtDescricao.Location = New System.Drawing.Point(75, 39)
        Me.TxtDescricao.Name = "TxtDescricao"
        Me.TxtDescricao.ReadOnly = True
        Me.TxtDescricao.Size = New System.Drawing.Size(281, 21)
        Me.TxtDescricao.TabIndex = 0
        '
        'TxtData
        '
        Me.TxtData.AllowDrag = False
        Me.TxtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtData.ForeColor = System.Drawing.Color.DimGray
        Me.TxtData.Location = New System.Drawing.Point(254, 12)
        Me.TxtData.Name = "TxtData"
        Me.TxtData.ReadOnly = True
        Me.TxtData.Size = New System.Drawing.Size(102, 21)
        Me.TxtData.TabIndex = 0
        '
        'TxtValor
        '
        Me.TxtValor.AllowDrag = False
        Me.TxtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtValor.ForeColor = System.Drawing.Color.DimGray
        Me.TxtValor.Location = New System.Drawing.Point(75, 66)
        Me.TxtValor.Name = "TxtValor"
        Me.TxtValor.ReadOnly = True
        Me.TxtValor.Size = New System.Drawing.Size(86, 21)
        Me.TxtValor.TabIndex = 0
        Me.TxtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Firebrick
        Me.Label8.Location = New System.Drawing.Point(7, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Valor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Firebrick
        Me.Label9.Location = New System.Drawing.Point(7, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Descrição"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Firebrick
        Me.Label10.Location = New System.Drawing.Point(7, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Conta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Firebrick
        Me.Label6.Location = New System.Drawing.Point(207, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Data"
        '
        'TxtCusto
        '
        Me.TxtCusto.AllowDrag = False
        Me.TxtCusto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtCusto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtCusto.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCusto.Location = New System.Drawing.Point(212, 4)
        Me.TxtCusto.Name = "TxtCusto"
        Me.TxtCusto.ReadOnly = True
        Me.TxtCusto.Size = New System.Drawing.Size(64, 21)
        Me.TxtCusto.TabIndex = 0
        Me.TxtCusto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Firebrick
        Me.Label7.Location = New System.Drawing.Point(164, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Custo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTotalAlunos
        '
        Me.TxtTotalAlunos.AllowDrag = False
        Me.TxtTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtTotalAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTotalAlunos.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTotalAlunos.Location = New System.Drawing.Point(89, 4)
        Me.TxtTotalAlunos.Name = "TxtTotalAlunos"
        Me.TxtTotalAlunos.ReadOnly = True
        Me.TxtTotalAlunos.Size = New System.Drawing.Size(56, 21)
        Me.TxtTotalAlunos.TabIndex = 0
        Me.TxtTotalAlunos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Firebrick
        Me.Label11.Location = New System.Drawing.Point(10, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 21)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Total Alunos"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlTotal
        '
        Me.PnlTotal.Controls.Add(Me.TxtCusto)
        Me.PnlTotal.Controls.Add(Me.Label7)
        Me.PnlTotal.Controls.Add(Me.Label11)
        Me.PnlTotal.Controls.Add(Me.TxtTotalAlunos)
        Me.PnlTotal.Location = New System.Drawing.Point(430, 446)
        Me.PnlTotal.Name = "PnlTotal"
        Me.PnlTotal.Size = New System.Drawing.Size(302, 33)
        Me.PnlTotal.TabIndex = 9
        '
        'PnlConta
        '
        Me.PnlConta.Controls.Add(Me.TxtValor)
        Me.PnlConta.Controls.Add(Me.Label8)
        Me.PnlConta.Controls.Add(Me.Label10)
        Me.PnlConta.Controls.Add(Me.Label6)
        Me.PnlConta.Controls.Add(Me.TxtContaPOC)
        Me.PnlConta.Controls.Add(Me.TxtDescricao)
        Me.PnlConta.Controls.Add(Me.Label9)
        Me.PnlConta.Controls.Add(Me.TxtData)
        Me.PnlConta.Location = New System.Drawing.Point(437, 9)
        Me.PnlConta.Name = "PnlConta"
        Me.PnlConta.Size = New System.Drawing.Size(367, 91)
        Me.PnlConta.TabIndex = 9
        Me.PnlConta.Visible = False
        '
        'lblSemContas
        '
        Me.lblSemContas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblSemContas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.lblSemContas.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemContas.ForeColor = System.Drawing.Color.Red
        Me.lblSemContas.Location = New System.Drawing.Point(9, 446)
        Me.lblSemContas.Name = "lblSemContas"
        Me.lblSemContas.Size = New System.Drawing.Size(415, 33)
        Me.lblSemContas.TabIndex = 2
        Me.lblSemContas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGEscolherContas
        '
        Me.DGEscolherContas.AllowDrag = False
        Me.DGEscolherContas.AllowUserToAddRows = False
        Me.DGEscolherContas.AllowUserToDeleteRows = False
        Me.DGEscolherContas.AllowUserToResizeColumns = False
        Me.DGEscolherContas.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.DGEscolherContas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGEscolherContas.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGEscolherContas.BackgroundColor = System.Drawing.Color.White
        Me.DGEscolherContas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGEscolherContas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEscolherContas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGEscolherContas.ColumnHeadersHeight = 26
        Me.DGEscolherContas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgChkContaSel, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn10})
        Me.DGEscolherContas.CustomTemplate = "BothScroolBars"
        Me.DGEscolherContas.ItemsPerPage = 100
        Me.DGEscolherContas.Location = New System.Drawing.Point(9, 129)
        Me.DGEscolherContas.Name = "DGEscolherContas"
        Me.DGEscolherContas.RowHeadersVisible = False
        Me.DGEscolherContas.RowHeadersWidth = 50
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEscolherContas.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.DGEscolherContas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscolherContas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGEscolherContas.Size = New System.Drawing.Size(795, 148)
        Me.DGEscolherContas.TabIndex = 0
        '
        'dgChkContaSel
        '
        Me.dgChkContaSel.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.NullValue = False
        Me.dgChkContaSel.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgChkContaSel.HeaderText = " "
        Me.dgChkContaSel.MinimumWidth = 25
        Me.dgChkContaSel.Name = "dgChkContaSel"
        Me.dgChkContaSel.Width = 25
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn3.HeaderText = "1ª Nivel"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn4.HeaderText = "2ª Nivel"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn5.HeaderText = "3º Nivel"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn6.HeaderText = "4º Nivel"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn7.HeaderText = "5º Nivel"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn8.HeaderText = "Conta"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn10.HeaderText = " "
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'txtProcurarConta
        '
        Me.txtProcurarConta.AllowDrag = False
        Me.txtProcurarConta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtProcurarConta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcurarConta.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurarConta.Location = New System.Drawing.Point(255, 105)
        Me.txtProcurarConta.Name = "txtProcurarConta"
        Me.txtProcurarConta.Size = New System.Drawing.Size(169, 21)
        Me.txtProcurarConta.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Firebrick
        Me.Label2.Location = New System.Drawing.Point(9, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Procurar"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoCusto
        '
        Me.cmbTipoCusto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.cmbTipoCusto.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoCusto.DropDownWidth = 300
        Me.cmbTipoCusto.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoCusto.FormattingEnabled = True
        Me.cmbTipoCusto.Location = New System.Drawing.Point(101, 105)
        Me.cmbTipoCusto.Name = "cmbTipoCusto"
        Me.cmbTipoCusto.Size = New System.Drawing.Size(151, 21)
        Me.cmbTipoCusto.TabIndex = 5
        '
        'JSelecaoPlanoAnalitico
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DimGray)
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.cmbTipoCusto)
        Me.Controls.Add(Me.chkSelTodos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtProcurarConta)
        Me.Controls.Add(Me.DGEscolherContas)
        Me.Controls.Add(Me.BtEscolher)
        Me.Controls.Add(Me.lblSemContas)
        Me.Controls.Add(Me.PnlConta)
        Me.Controls.Add(Me.PnlTotal)
        Me.Controls.Add(Me.DGNivel1)
        Me.Controls.Add(Me.DGAnalitica)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(810, 484)
        Me.Text = "Centro de custos"
        CType(Me.DGAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTotal.ResumeLayout(False)
        Me.PnlConta.ResumeLayout(False)
        CType(Me.DGEscolherContas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtEscolher As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGAnalitica As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgt1Nivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt2Nivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt3Nivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt4Nivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt5Nivel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAnalitica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurmas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDisciplinas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNAlunos As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cRefletida As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCusto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgImgTurmas As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents dgImgDisciplinas As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents DGNivel1 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChkNivel1 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtContaPOC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtData As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtValor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtCusto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TxtTotalAlunos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PnlTotal As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PnlConta As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblSemContas As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGEscolherContas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgChkContaSel As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtProcurarConta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkSelTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbTipoCusto As Gizmox.WebGUI.Forms.ComboBox
End Class
