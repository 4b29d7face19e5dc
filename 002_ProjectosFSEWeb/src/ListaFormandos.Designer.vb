Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Reporting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaFormandos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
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
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGFormandos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtF = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAcao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNacionalidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocId = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNascimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSexo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMorada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCodPostal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTelefone = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHabilitacoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAse = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSitEmp = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSitFormando = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNIB = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.CmdAdicionarFormando = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverFormando = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGFormandos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGFormandos
        '
        Me.DGFormandos.AllowDrag = False
        Me.DGFormandos.AllowUserToAddRows = False
        Me.DGFormandos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFormandos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFormandos.BackgroundColor = System.Drawing.Color.White
        Me.DGFormandos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGFormandos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGFormandos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFormandos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFormandos.ColumnHeadersHeight = 26
        Me.DGFormandos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtF, Me.dgtProcesso, Me.dgtNome, Me.dgtTurma, Me.dgtCurso, Me.dgtAcao, Me.dgtNacionalidade, Me.dgtTipoDoc, Me.dgtDocId, Me.dgtNascimento, Me.dgtSexo, Me.dgtMorada, Me.dgtCodPostal, Me.dgtTelefone, Me.dgtHabilitacoes, Me.dgtEscalao, Me.dgtAse, Me.dgtSitEmp, Me.dgtSitFormando, Me.dgtNIB})
        Me.DGFormandos.CustomTemplate = "BothScroolBars"
        Me.DGFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGFormandos.ItemsPerPage = 50
        Me.DGFormandos.Location = New System.Drawing.Point(0, 0)
        Me.DGFormandos.Name = "DGFormandos"
        Me.DGFormandos.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFormandos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFormandos.RowHeadersVisible = False
        Me.DGFormandos.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGFormandos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGFormandos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFormandos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGFormandos.Size = New System.Drawing.Size(992, 300)
        Me.DGFormandos.TabIndex = 0
        '
        'dgtF
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = False
        Me.dgtF.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtF.HeaderText = "F"
        Me.dgtF.Name = "dgtF"
        Me.dgtF.ReadOnly = True
        Me.dgtF.Width = 30
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.MinimumWidth = 65
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtProcesso.Width = 65
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 180
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgtNome.Width = 180
        '
        'dgtTurma
        '
        Me.dgtTurma.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.MinimumWidth = 80
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTurma.Width = 80
        '
        'dgtCurso
        '
        Me.dgtCurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtCurso.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtCurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCurso.HeaderText = "Curso"
        Me.dgtCurso.MinimumWidth = 50
        Me.dgtCurso.Name = "dgtCurso"
        Me.dgtCurso.ReadOnly = True
        Me.dgtCurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtCurso.Width = 50
        '
        'dgtAcao
        '
        Me.dgtAcao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtAcao.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtAcao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAcao.HeaderText = "Ação"
        Me.dgtAcao.MinimumWidth = 50
        Me.dgtAcao.Name = "dgtAcao"
        Me.dgtAcao.ReadOnly = True
        Me.dgtAcao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtAcao.Width = 50
        '
        'dgtNacionalidade
        '
        Me.dgtNacionalidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNacionalidade.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNacionalidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNacionalidade.HeaderText = "Nacionalidade"
        Me.dgtNacionalidade.MinimumWidth = 95
        Me.dgtNacionalidade.Name = "dgtNacionalidade"
        Me.dgtNacionalidade.ReadOnly = True
        Me.dgtNacionalidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNacionalidade.Width = 95
        '
        'dgtTipoDoc
        '
        Me.dgtTipoDoc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipoDoc.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtTipoDoc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipoDoc.HeaderText = "Tipo Doc. Id."
        Me.dgtTipoDoc.MinimumWidth = 85
        Me.dgtTipoDoc.Name = "dgtTipoDoc"
        Me.dgtTipoDoc.ReadOnly = True
        Me.dgtTipoDoc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipoDoc.Width = 85
        '
        'dgtDocId
        '
        Me.dgtDocId.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocId.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtDocId.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocId.HeaderText = "Nº Doc Id."
        Me.dgtDocId.MinimumWidth = 70
        Me.dgtDocId.Name = "dgtDocId"
        Me.dgtDocId.ReadOnly = True
        Me.dgtDocId.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDocId.Width = 70
        '
        'dgtNascimento
        '
        Me.dgtNascimento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNascimento.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtNascimento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNascimento.HeaderText = "Data Nasc."
        Me.dgtNascimento.MinimumWidth = 75
        Me.dgtNascimento.Name = "dgtNascimento"
        Me.dgtNascimento.ReadOnly = True
        Me.dgtNascimento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNascimento.Width = 75
        '
        'dgtSexo
        '
        Me.dgtSexo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSexo.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtSexo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSexo.HeaderText = "Sexo"
        Me.dgtSexo.MinimumWidth = 45
        Me.dgtSexo.Name = "dgtSexo"
        Me.dgtSexo.ReadOnly = True
        Me.dgtSexo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtSexo.Width = 45
        '
        'dgtMorada
        '
        Me.dgtMorada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMorada.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtMorada.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMorada.HeaderText = "Morada"
        Me.dgtMorada.MinimumWidth = 235
        Me.dgtMorada.Name = "dgtMorada"
        Me.dgtMorada.ReadOnly = True
        Me.dgtMorada.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtMorada.Width = 235
        '
        'dgtCodPostal
        '
        Me.dgtCodPostal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodPostal.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtCodPostal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodPostal.HeaderText = "Cód. Postal"
        Me.dgtCodPostal.MinimumWidth = 80
        Me.dgtCodPostal.Name = "dgtCodPostal"
        Me.dgtCodPostal.ReadOnly = True
        Me.dgtCodPostal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtCodPostal.Width = 80
        '
        'dgtTelefone
        '
        Me.dgtTelefone.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTelefone.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtTelefone.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTelefone.HeaderText = "Telefone"
        Me.dgtTelefone.MinimumWidth = 80
        Me.dgtTelefone.Name = "dgtTelefone"
        Me.dgtTelefone.ReadOnly = True
        Me.dgtTelefone.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTelefone.Width = 80
        '
        'dgtHabilitacoes
        '
        Me.dgtHabilitacoes.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHabilitacoes.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtHabilitacoes.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHabilitacoes.HeaderText = "Habilitações"
        Me.dgtHabilitacoes.MinimumWidth = 90
        Me.dgtHabilitacoes.Name = "dgtHabilitacoes"
        Me.dgtHabilitacoes.ReadOnly = True
        Me.dgtHabilitacoes.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHabilitacoes.Width = 90
        '
        'dgtEscalao
        '
        Me.dgtEscalao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtEscalao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEscalao.HeaderText = "Escalão Rendimento"
        Me.dgtEscalao.MinimumWidth = 135
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.ReadOnly = True
        Me.dgtEscalao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtEscalao.Width = 135
        '
        'dgtAse
        '
        Me.dgtAse.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAse.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtAse.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAse.HeaderText = "Abr. ASE"
        Me.dgtAse.MinimumWidth = 70
        Me.dgtAse.Name = "dgtAse"
        Me.dgtAse.ReadOnly = True
        Me.dgtAse.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtAse.Width = 70
        '
        'dgtSitEmp
        '
        Me.dgtSitEmp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSitEmp.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtSitEmp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSitEmp.HeaderText = "Sit. Emprego"
        Me.dgtSitEmp.MinimumWidth = 85
        Me.dgtSitEmp.Name = "dgtSitEmp"
        Me.dgtSitEmp.ReadOnly = True
        Me.dgtSitEmp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtSitEmp.Width = 85
        '
        'dgtSitFormando
        '
        Me.dgtSitFormando.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSitFormando.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtSitFormando.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSitFormando.HeaderText = "Sit. Formando"
        Me.dgtSitFormando.MinimumWidth = 95
        Me.dgtSitFormando.Name = "dgtSitFormando"
        Me.dgtSitFormando.ReadOnly = True
        Me.dgtSitFormando.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtSitFormando.Width = 95
        '
        'dgtNIB
        '
        Me.dgtNIB.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtNIB.HeaderText = "NIB"
        Me.dgtNIB.MinimumWidth = 120
        Me.dgtNIB.Name = "dgtNIB"
        Me.dgtNIB.ReadOnly = True
        Me.dgtNIB.Width = 120
        '
        'CmdAdicionarFormando
        '
        Me.CmdAdicionarFormando.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdAdicionarFormando.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarFormando.CustomStyle = "F"
        Me.CmdAdicionarFormando.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarFormando.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.CmdAdicionarFormando.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarFormando.Location = New System.Drawing.Point(947, 1)
        Me.CmdAdicionarFormando.Name = "CmdAdicionarFormando"
        Me.CmdAdicionarFormando.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarFormando.TabIndex = 2
        Me.CmdAdicionarFormando.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarFormando, "Adicionar Formando")
        '
        'CmdRemoverFormando
        '
        Me.CmdRemoverFormando.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRemoverFormando.BackColor = System.Drawing.Color.White
        Me.CmdRemoverFormando.CustomStyle = "F"
        Me.CmdRemoverFormando.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverFormando.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.CmdRemoverFormando.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverFormando.Location = New System.Drawing.Point(969, 1)
        Me.CmdRemoverFormando.Name = "CmdRemoverFormando"
        Me.CmdRemoverFormando.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverFormando.TabIndex = 1
        Me.CmdRemoverFormando.Text = "x"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverFormando, "Apagar Formando")
        '
        'ListaFormandos
        '
        Me.Controls.Add(Me.CmdRemoverFormando)
        Me.Controls.Add(Me.CmdAdicionarFormando)
        Me.Controls.Add(Me.DGFormandos)
        Me.Size = New System.Drawing.Size(992, 300)
        CType(Me.DGFormandos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGFormandos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCurso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAcao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNacionalidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocId As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipoDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNascimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSexo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMorada As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCodPostal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTelefone As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHabilitacoes As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSitEmp As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAse As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSitFormando As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdAdicionarFormando As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRemoverFormando As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtF As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtNIB As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

End Class
