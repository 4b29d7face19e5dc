<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSelLancamentoAnalitico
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

    ' NOTE: The following procedure is required by the Windows Form Designer
    ''' <summary>
    '''  Required method for Designer support - do not modify
    '''  the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.BtEscolher = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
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
        Me.DGNivel1 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgChkNivel1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGNivel2 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGNivel3 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGNivel4 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGNivel5 = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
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
        Me.Panel2.SuspendLayout()
        CType(Me.DGAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGNivel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTotal.SuspendLayout()
        Me.PnlConta.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.Panel2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel2.Controls.Add(Me.BtEscolher)
        Me.Panel2.CustomTemplate = "PanelPopUp"
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 458)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(810, 26)
        Me.Panel2.TabIndex = 0
        '
        'BtEscolher
        '
        Me.BtEscolher.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.BtEscolher.BackColor = System.Drawing.Color.White
        Me.BtEscolher.CustomTemplate = "BtGravar_Style"
        Me.BtEscolher.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEscolher.ForeColor = System.Drawing.Color.Firebrick
        Me.BtEscolher.Location = New System.Drawing.Point(787, 1)
        Me.BtEscolher.Name = "BtEscolher"
        Me.BtEscolher.Size = New System.Drawing.Size(23, 25)
        Me.BtEscolher.TabIndex = 4
        Me.BtEscolher.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtEscolher, "Gravar Anexos")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "1º Nivel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "2º Nivel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(204, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "3º Nivel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(402, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "4º Nivel"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(601, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "5º Nivel"
        '
        'DGAnalitica
        '
        Me.DGAnalitica.AllowDrag = False
        Me.DGAnalitica.AllowUserToAddRows = False
        Me.DGAnalitica.AllowUserToDeleteRows = False
        Me.DGAnalitica.AllowUserToResizeColumns = False
        Me.DGAnalitica.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.DGAnalitica.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAnalitica.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAnalitica.BackgroundColor = System.Drawing.Color.White
        Me.DGAnalitica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAnalitica.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAnalitica.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAnalitica.ColumnHeadersHeight = 26
        Me.DGAnalitica.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgt1Nivel, Me.dgt2Nivel, Me.dgt3Nivel, Me.dgt4Nivel, Me.dgt5Nivel, Me.dgtAnalitica, Me.cRefletida, Me.dgtTurmas, Me.dgImgTurmas, Me.dgtDisciplinas, Me.dgImgDisciplinas, Me.dgtNAlunos, Me.dgtCusto})
        Me.DGAnalitica.CustomTemplate = "BothScroolBars"
        Me.DGAnalitica.ItemsPerPage = 100
        Me.DGAnalitica.Location = New System.Drawing.Point(9, 260)
        Me.DGAnalitica.Name = "DGAnalitica"
        Me.DGAnalitica.RowHeadersVisible = False
        Me.DGAnalitica.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAnalitica.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAnalitica.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnalitica.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAnalitica.Size = New System.Drawing.Size(784, 144)
        Me.DGAnalitica.TabIndex = 0
        '
        'dgt1Nivel
        '
        Me.dgt1Nivel.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgt1Nivel.HeaderText = "1ª Nivel"
        Me.dgt1Nivel.MinimumWidth = 100
        Me.dgt1Nivel.Name = "dgt1Nivel"
        Me.dgt1Nivel.ReadOnly = True
        '
        'dgt2Nivel
        '
        Me.dgt2Nivel.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgt2Nivel.HeaderText = "2ª Nivel"
        Me.dgt2Nivel.MinimumWidth = 100
        Me.dgt2Nivel.Name = "dgt2Nivel"
        Me.dgt2Nivel.ReadOnly = True
        '
        'dgt3Nivel
        '
        Me.dgt3Nivel.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgt3Nivel.HeaderText = "3º Nivel"
        Me.dgt3Nivel.MinimumWidth = 100
        Me.dgt3Nivel.Name = "dgt3Nivel"
        Me.dgt3Nivel.ReadOnly = True
        '
        'dgt4Nivel
        '
        Me.dgt4Nivel.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgt4Nivel.HeaderText = "4º Nivel"
        Me.dgt4Nivel.MinimumWidth = 100
        Me.dgt4Nivel.Name = "dgt4Nivel"
        Me.dgt4Nivel.ReadOnly = True
        '
        'dgt5Nivel
        '
        Me.dgt5Nivel.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgt5Nivel.HeaderText = "5º Nivel"
        Me.dgt5Nivel.MinimumWidth = 100
        Me.dgt5Nivel.Name = "dgt5Nivel"
        Me.dgt5Nivel.ReadOnly = True
        '
        'dgtAnalitica
        '
        Me.dgtAnalitica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAnalitica.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtAnalitica.HeaderText = "Conta Analitica"
        Me.dgtAnalitica.MinimumWidth = 100
        Me.dgtAnalitica.Name = "dgtAnalitica"
        Me.dgtAnalitica.ReadOnly = True
        '
        'cRefletida
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.cRefletida.DefaultCellStyle = DataGridViewCellStyle10
        Me.cRefletida.HeaderText = "Conta Refletida"
        Me.cRefletida.MinimumWidth = 100
        Me.cRefletida.Name = "cRefletida"
        Me.cRefletida.ReadOnly = True
        '
        'dgtTurmas
        '
        Me.dgtTurmas.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtTurmas.HeaderText = "Turmas"
        Me.dgtTurmas.MinimumWidth = 100
        Me.dgtTurmas.Name = "dgtTurmas"
        Me.dgtTurmas.ReadOnly = True
        '
        'dgImgTurmas
        '
        Me.dgImgTurmas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.NullValue = Nothing
        Me.dgImgTurmas.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgImgTurmas.HeaderText = " "
        Me.dgImgTurmas.MinimumWidth = 25
        Me.dgImgTurmas.Name = "dgImgTurmas"
        Me.dgImgTurmas.Width = 25
        '
        'dgtDisciplinas
        '
        Me.dgtDisciplinas.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtDisciplinas.HeaderText = "Disciplinas"
        Me.dgtDisciplinas.MinimumWidth = 100
        Me.dgtDisciplinas.Name = "dgtDisciplinas"
        Me.dgtDisciplinas.ReadOnly = True
        '
        'dgImgDisciplinas
        '
        Me.dgImgDisciplinas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.NullValue = Nothing
        Me.dgImgDisciplinas.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgImgDisciplinas.HeaderText = " "
        Me.dgImgDisciplinas.MinimumWidth = 25
        Me.dgImgDisciplinas.Name = "dgImgDisciplinas"
        Me.dgImgDisciplinas.Width = 25
        '
        'dgtNAlunos
        '
        Me.dgtNAlunos.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNAlunos.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtNAlunos.HeaderText = "Nº Alunos"
        Me.dgtNAlunos.MinimumWidth = 80
        Me.dgtNAlunos.Name = "dgtNAlunos"
        Me.dgtNAlunos.ReadOnly = True
        Me.dgtNAlunos.Width = 80
        '
        'dgtCusto
        '
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCusto.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtCusto.HeaderText = "Custo"
        Me.dgtCusto.MinimumWidth = 100
        Me.dgtCusto.Name = "dgtCusto"
        Me.dgtCusto.ReadOnly = True
        '
        'DGNivel1
        '
        Me.DGNivel1.AllowDrag = False
        Me.DGNivel1.AllowUserToAddRows = False
        Me.DGNivel1.AllowUserToDeleteRows = False
        Me.DGNivel1.AllowUserToOrderColumns = True
        Me.DGNivel1.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGNivel1.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel1.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGNivel1.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel1.ColumnHeadersVisible = False
        Me.DGNivel1.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgChkNivel1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel1.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGNivel1.Location = New System.Drawing.Point(9, 25)
        Me.DGNivel1.Name = "DGNivel1"
        Me.DGNivel1.RowHeadersVisible = False
        Me.DGNivel1.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel1.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel1.Size = New System.Drawing.Size(415, 75)
        Me.DGNivel1.TabIndex = 8
        Me.DGNivel1.UseInternalPaging = False
        '
        'dgChkNivel1
        '
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = False
        Me.dgChkNivel1.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgChkNivel1.HeaderText = "Incluir"
        Me.dgChkNivel1.MinimumWidth = 30
        Me.dgChkNivel1.Name = "dgChkNivel1"
        Me.dgChkNivel1.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DGNivel2
        '
        Me.DGNivel2.AllowDrag = False
        Me.DGNivel2.AllowUserToAddRows = False
        Me.DGNivel2.AllowUserToDeleteRows = False
        Me.DGNivel2.AllowUserToOrderColumns = True
        Me.DGNivel2.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGNivel2.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel2.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGNivel2.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel2.ColumnHeadersVisible = False
        Me.DGNivel2.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel2.DefaultCellStyle = DataGridViewCellStyle22
        Me.DGNivel2.Location = New System.Drawing.Point(9, 135)
        Me.DGNivel2.Name = "DGNivel2"
        Me.DGNivel2.RowHeadersVisible = False
        Me.DGNivel2.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel2.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel2.Size = New System.Drawing.Size(189, 116)
        Me.DGNivel2.TabIndex = 8
        Me.DGNivel2.UseInternalPaging = False
        '
        'DataGridViewCheckBoxColumn1
        '
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.NullValue = False
        Me.DataGridViewCheckBoxColumn1.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Incluir"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 30
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn3.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn4.HeaderText = " "
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DGNivel3
        '
        Me.DGNivel3.AllowDrag = False
        Me.DGNivel3.AllowUserToAddRows = False
        Me.DGNivel3.AllowUserToDeleteRows = False
        Me.DGNivel3.AllowUserToOrderColumns = True
        Me.DGNivel3.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGNivel3.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel3.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGNivel3.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel3.ColumnHeadersVisible = False
        Me.DGNivel3.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel3.DefaultCellStyle = DataGridViewCellStyle26
        Me.DGNivel3.Location = New System.Drawing.Point(207, 135)
        Me.DGNivel3.Name = "DGNivel3"
        Me.DGNivel3.RowHeadersVisible = False
        Me.DGNivel3.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel3.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel3.Size = New System.Drawing.Size(189, 116)
        Me.DGNivel3.TabIndex = 8
        Me.DGNivel3.UseInternalPaging = False
        '
        'DataGridViewCheckBoxColumn2
        '
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.NullValue = False
        Me.DataGridViewCheckBoxColumn2.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Incluir"
        Me.DataGridViewCheckBoxColumn2.MinimumWidth = 30
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn6.HeaderText = " "
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DGNivel4
        '
        Me.DGNivel4.AllowDrag = False
        Me.DGNivel4.AllowUserToAddRows = False
        Me.DGNivel4.AllowUserToDeleteRows = False
        Me.DGNivel4.AllowUserToOrderColumns = True
        Me.DGNivel4.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGNivel4.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel4.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGNivel4.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel4.ColumnHeadersVisible = False
        Me.DGNivel4.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn3, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel4.DefaultCellStyle = DataGridViewCellStyle30
        Me.DGNivel4.Location = New System.Drawing.Point(405, 135)
        Me.DGNivel4.Name = "DGNivel4"
        Me.DGNivel4.RowHeadersVisible = False
        Me.DGNivel4.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel4.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel4.Size = New System.Drawing.Size(189, 116)
        Me.DGNivel4.TabIndex = 8
        Me.DGNivel4.UseInternalPaging = False
        '
        'DataGridViewCheckBoxColumn3
        '
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.NullValue = False
        Me.DataGridViewCheckBoxColumn3.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Incluir"
        Me.DataGridViewCheckBoxColumn3.MinimumWidth = 30
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Width = 30
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn8.HeaderText = " "
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DGNivel5
        '
        Me.DGNivel5.AllowDrag = False
        Me.DGNivel5.AllowUserToAddRows = False
        Me.DGNivel5.AllowUserToDeleteRows = False
        Me.DGNivel5.AllowUserToOrderColumns = True
        Me.DGNivel5.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGNivel5.BackgroundColor = System.Drawing.Color.White
        Me.DGNivel5.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGNivel5.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGNivel5.ColumnHeadersVisible = False
        Me.DGNivel5.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DGNivel5.DefaultCellStyle = DataGridViewCellStyle34
        Me.DGNivel5.Location = New System.Drawing.Point(604, 135)
        Me.DGNivel5.Name = "DGNivel5"
        Me.DGNivel5.RowHeadersVisible = False
        Me.DGNivel5.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGNivel5.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGNivel5.Size = New System.Drawing.Size(189, 116)
        Me.DGNivel5.TabIndex = 8
        Me.DGNivel5.UseInternalPaging = False
        '
        'DataGridViewCheckBoxColumn4
        '
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.NullValue = False
        Me.DataGridViewCheckBoxColumn4.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Incluir"
        Me.DataGridViewCheckBoxColumn4.MinimumWidth = 30
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Width = 30
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn9.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn10.HeaderText = " "
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'TxtContaPOC
        '
        Me.TxtContaPOC.AllowDrag = False
        Me.TxtContaPOC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtContaPOC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.TxtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.TxtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.TxtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Valor"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Descrição"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Conta POC"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(207, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Data"
        '
        'TxtCusto
        '
        Me.TxtCusto.AllowDrag = False
        Me.TxtCusto.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.TxtCusto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtCusto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TxtCusto.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCusto.Location = New System.Drawing.Point(96, 30)
        Me.TxtCusto.Name = "TxtCusto"
        Me.TxtCusto.ReadOnly = True
        Me.TxtCusto.Size = New System.Drawing.Size(102, 21)
        Me.TxtCusto.TabIndex = 0
        Me.TxtCusto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(49, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Custo"
        '
        'TxtTotalAlunos
        '
        Me.TxtTotalAlunos.AllowDrag = False
        Me.TxtTotalAlunos.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.TxtTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.TxtTotalAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TxtTotalAlunos.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTotalAlunos.Location = New System.Drawing.Point(96, 3)
        Me.TxtTotalAlunos.Name = "TxtTotalAlunos"
        Me.TxtTotalAlunos.ReadOnly = True
        Me.TxtTotalAlunos.Size = New System.Drawing.Size(102, 21)
        Me.TxtTotalAlunos.TabIndex = 0
        Me.TxtTotalAlunos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Total Alunos"
        '
        'PnlTotal
        '
        Me.PnlTotal.Controls.Add(Me.TxtCusto)
        Me.PnlTotal.Controls.Add(Me.Label7)
        Me.PnlTotal.Controls.Add(Me.Label11)
        Me.PnlTotal.Controls.Add(Me.TxtTotalAlunos)
        Me.PnlTotal.Location = New System.Drawing.Point(595, 404)
        Me.PnlTotal.Name = "PnlTotal"
        Me.PnlTotal.Size = New System.Drawing.Size(215, 54)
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
        '
        'lblSemContas
        '
        Me.lblSemContas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblSemContas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Global.System.Drawing.SystemColors.Control)
        Me.lblSemContas.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemContas.ForeColor = System.Drawing.Color.Red
        Me.lblSemContas.Location = New System.Drawing.Point(9, 408)
        Me.lblSemContas.Name = "lblSemContas"
        Me.lblSemContas.Size = New System.Drawing.Size(585, 47)
        Me.lblSemContas.TabIndex = 2
        Me.lblSemContas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JSelLancamentoAnalitico
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DimGray)
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblSemContas)
        Me.Controls.Add(Me.PnlConta)
        Me.Controls.Add(Me.PnlTotal)
        Me.Controls.Add(Me.DGNivel5)
        Me.Controls.Add(Me.DGNivel4)
        Me.Controls.Add(Me.DGNivel3)
        Me.Controls.Add(Me.DGNivel2)
        Me.Controls.Add(Me.DGNivel1)
        Me.Controls.Add(Me.DGAnalitica)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(810, 484)
        Me.Text = "Centro de custos"
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGNivel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTotal.ResumeLayout(False)
        Me.PnlConta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BtEscolher As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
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
    Friend WithEvents DGNivel2 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGNivel3 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGNivel4 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGNivel5 As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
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
End Class
