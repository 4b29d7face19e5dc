<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    'ListaFormadores overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGFormadores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDocIdent = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNIF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIndep = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVinculo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCap = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValCap = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMorada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCodPostal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTelefone = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTelemovel = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMail = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Button21 = New Gizmox.WebGUI.Forms.Button()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverFormador = New Gizmox.WebGUI.Forms.Button()
        Me.Button3 = New Gizmox.WebGUI.Forms.Button()
        Me.CmdAdicionarFormador = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGFormadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmdRemoverFormador.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGFormadores
        '
        Me.DGFormadores.AllowDrag = False
        Me.DGFormadores.AllowUserToAddRows = False
        Me.DGFormadores.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFormadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGFormadores.BackgroundColor = System.Drawing.Color.White
        Me.DGFormadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGFormadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGFormadores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFormadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGFormadores.ColumnHeadersHeight = 26
        Me.DGFormadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNome, Me.dgtDocIdent, Me.dgtNIF, Me.dgtTipo, Me.dgtIndep, Me.dgtVinculo, Me.dgtCap, Me.dgtValCap, Me.dgtMorada, Me.dgtCodPostal, Me.dgtTelefone, Me.dgtTelemovel, Me.dgtMail})
        Me.DGFormadores.CustomTemplate = "BothScroolBars"
        Me.DGFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGFormadores.ItemsPerPage = 50
        Me.DGFormadores.Location = New System.Drawing.Point(0, 0)
        Me.DGFormadores.Name = "DGFormadores"
        Me.DGFormadores.ReadOnly = True
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGFormadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGFormadores.RowHeadersVisible = False
        Me.DGFormadores.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGFormadores.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGFormadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFormadores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGFormadores.Size = New System.Drawing.Size(992, 500)
        Me.DGFormadores.TabIndex = 0
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 180
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 180
        '
        'dgtDocIdent
        '
        Me.dgtDocIdent.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDocIdent.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtDocIdent.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDocIdent.HeaderText = "Nº Doc Id."
        Me.dgtDocIdent.MinimumWidth = 70
        Me.dgtDocIdent.Name = "dgtDocIdent"
        Me.dgtDocIdent.ReadOnly = True
        Me.dgtDocIdent.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDocIdent.Width = 70
        '
        'dgtNIF
        '
        Me.dgtNIF.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNIF.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNIF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNIF.HeaderText = "NIF"
        Me.dgtNIF.MinimumWidth = 70
        Me.dgtNIF.Name = "dgtNIF"
        Me.dgtNIF.ReadOnly = True
        Me.dgtNIF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNIF.Width = 70
        '
        'dgtTipo
        '
        Me.dgtTipo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTipo.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtTipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTipo.HeaderText = "Tipo"
        Me.dgtTipo.MinimumWidth = 40
        Me.dgtTipo.Name = "dgtTipo"
        Me.dgtTipo.ReadOnly = True
        Me.dgtTipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTipo.Width = 40
        '
        'dgtIndep
        '
        Me.dgtIndep.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIndep.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtIndep.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIndep.HeaderText = "Indep."
        Me.dgtIndep.MinimumWidth = 50
        Me.dgtIndep.Name = "dgtIndep"
        Me.dgtIndep.ReadOnly = True
        Me.dgtIndep.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtIndep.Width = 50
        '
        'dgtVinculo
        '
        Me.dgtVinculo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtVinculo.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtVinculo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVinculo.HeaderText = "Vínculo"
        Me.dgtVinculo.MinimumWidth = 80
        Me.dgtVinculo.Name = "dgtVinculo"
        Me.dgtVinculo.ReadOnly = True
        Me.dgtVinculo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtVinculo.Width = 80
        '
        'dgtCap
        '
        Me.dgtCap.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCap.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtCap.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCap.HeaderText = "Nº CAP"
        Me.dgtCap.MinimumWidth = 70
        Me.dgtCap.Name = "dgtCap"
        Me.dgtCap.ReadOnly = True
        Me.dgtCap.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtCap.Width = 70
        '
        'dgtValCap
        '
        Me.dgtValCap.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtValCap.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtValCap.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValCap.HeaderText = "Val. CAP"
        Me.dgtValCap.MinimumWidth = 70
        Me.dgtValCap.Name = "dgtValCap"
        Me.dgtValCap.ReadOnly = True
        Me.dgtValCap.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValCap.Width = 70
        '
        'dgtMorada
        '
        Me.dgtMorada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMorada.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtMorada.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMorada.HeaderText = "Morada"
        Me.dgtMorada.MinimumWidth = 80
        Me.dgtMorada.Name = "dgtMorada"
        Me.dgtMorada.ReadOnly = True
        Me.dgtMorada.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtCodPostal
        '
        Me.dgtCodPostal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCodPostal.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtCodPostal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodPostal.HeaderText = "Cód. P."
        Me.dgtCodPostal.MinimumWidth = 60
        Me.dgtCodPostal.Name = "dgtCodPostal"
        Me.dgtCodPostal.ReadOnly = True
        Me.dgtCodPostal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtCodPostal.Width = 60
        '
        'dgtTelefone
        '
        Me.dgtTelefone.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTelefone.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtTelefone.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTelefone.HeaderText = "Telefone"
        Me.dgtTelefone.MinimumWidth = 70
        Me.dgtTelefone.Name = "dgtTelefone"
        Me.dgtTelefone.ReadOnly = True
        Me.dgtTelefone.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTelefone.Width = 70
        '
        'dgtTelemovel
        '
        Me.dgtTelemovel.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTelemovel.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtTelemovel.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTelemovel.HeaderText = "Telemovel"
        Me.dgtTelemovel.MinimumWidth = 70
        Me.dgtTelemovel.Name = "dgtTelemovel"
        Me.dgtTelemovel.ReadOnly = True
        Me.dgtTelemovel.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTelemovel.Width = 70
        '
        'dgtMail
        '
        Me.dgtMail.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtMail.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtMail.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMail.HeaderText = "E-mail"
        Me.dgtMail.MinimumWidth = 100
        Me.dgtMail.Name = "dgtMail"
        Me.dgtMail.ReadOnly = True
        Me.dgtMail.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button21.Location = New System.Drawing.Point(-23, 0)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(23, 25)
        Me.Button21.TabIndex = 1
        Me.Button21.Text = "+"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(977, 62)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "+"
        '
        'CmdRemoverFormador
        '
        Me.CmdRemoverFormador.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRemoverFormador.BackColor = System.Drawing.Color.White
        Me.CmdRemoverFormador.Controls.Add(Me.Button3)
        Me.CmdRemoverFormador.CustomStyle = "F"
        Me.CmdRemoverFormador.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverFormador.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdRemoverFormador.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverFormador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverFormador.Location = New System.Drawing.Point(969, 1)
        Me.CmdRemoverFormador.Name = "CmdRemoverFormador"
        Me.CmdRemoverFormador.Size = New System.Drawing.Size(23, 25)
        Me.CmdRemoverFormador.TabIndex = 1
        Me.CmdRemoverFormador.Text = "x"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverFormador, "Apagar Formador")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(-23, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "+"
        '
        'CmdAdicionarFormador
        '
        Me.CmdAdicionarFormador.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdAdicionarFormador.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarFormador.CustomStyle = "F"
        Me.CmdAdicionarFormador.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarFormador.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarFormador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarFormador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarFormador.Location = New System.Drawing.Point(947, 1)
        Me.CmdAdicionarFormador.Name = "CmdAdicionarFormador"
        Me.CmdAdicionarFormador.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarFormador.TabIndex = 2
        Me.CmdAdicionarFormador.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarFormador, "Adicionar Formador")
        '
        'ListaFormadores
        '
        Me.Controls.Add(Me.CmdRemoverFormador)
        Me.Controls.Add(Me.CmdAdicionarFormador)
        Me.Controls.Add(Me.DGFormadores)
        Me.Size = New System.Drawing.Size(992, 500)
        CType(Me.DGFormadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmdRemoverFormador.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGFormadores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDocIdent As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNIF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndep As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVinculo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCap As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValCap As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMorada As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCodPostal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTelefone As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTelemovel As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMail As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button21 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRemoverFormador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button3 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdAdicionarFormador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
