<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabCaracterizacao
    Inherits MilaLia.Core.Web.UserControlBase

    'control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the control designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.DGAccao = New Gizmox.WebGUI.Forms.DataGridView()
        Me.col1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col11 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col12 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.CmdInserirDadosAccao = New Gizmox.WebGUI.Forms.Button()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdApagar = New Gizmox.WebGUI.Forms.Button()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1Normal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1Desd = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2Normal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2Desd = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lbl1 = New Gizmox.WebGUI.Forms.Label()
        Me.lbl2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDesdP = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalNormalP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2DesdP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2NormalP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1DesdP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1NormalP = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoDesdP = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoNormalP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoDesdP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoNormalP = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoNormalT = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoDesdT = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoNormalT = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoDesdT = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1NormalT = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1DesdT = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2NormalT = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2DesdT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalNormalT = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalDesdT = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGAccao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGAccao
        '
        Me.DGAccao.AllowDrag = False
        Me.DGAccao.AllowUserToAddRows = False
        Me.DGAccao.AllowUserToDeleteRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGAccao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGAccao.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGAccao.BackgroundColor = System.Drawing.Color.White
        Me.DGAccao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAccao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAccao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGAccao.ColumnHeadersHeight = 26
        Me.DGAccao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.col1, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.col10, Me.col11, Me.col12, Me.colScroll})
        Me.DGAccao.ItemsPerPage = 30
        Me.DGAccao.Location = New System.Drawing.Point(0, 5)
        Me.DGAccao.Name = "DGAccao"
        Me.DGAccao.ReadOnly = True
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccao.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DGAccao.RowHeadersVisible = False
        Me.DGAccao.RowHeadersWidth = 50
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGAccao.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGAccao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAccao.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGAccao.Size = New System.Drawing.Size(992, 128)
        Me.DGAccao.TabIndex = 0
        Me.DGAccao.UseInternalPaging = False
        '
        'col1
        '
        Me.col1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col1.DefaultCellStyle = DataGridViewCellStyle24
        Me.col1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col1.HeaderText = "Disciplinas"
        Me.col1.MinimumWidth = 226
        Me.col1.Name = "col1"
        Me.col1.ReadOnly = True
        Me.col1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        Me.col2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col2.DefaultCellStyle = DataGridViewCellStyle25
        Me.col2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col2.HeaderText = "TP"
        Me.col2.MinimumWidth = 50
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col2.Width = 50
        '
        'col3
        '
        Me.col3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.NullValue = Nothing
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col3.DefaultCellStyle = DataGridViewCellStyle26
        Me.col3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col3.HeaderText = "Normal"
        Me.col3.MinimumWidth = 70
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 70
        '
        'col4
        '
        Me.col4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.NullValue = Nothing
        Me.col4.DefaultCellStyle = DataGridViewCellStyle27
        Me.col4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col4.HeaderText = "Desd."
        Me.col4.MinimumWidth = 70
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col4.Width = 70
        '
        'col5
        '
        Me.col5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle28.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle28
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "Normal"
        Me.col5.MinimumWidth = 70
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 70
        '
        'col6
        '
        Me.col6.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.NullValue = Nothing
        Me.col6.DefaultCellStyle = DataGridViewCellStyle29
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "Desd."
        Me.col6.MinimumWidth = 70
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 70
        '
        'col7
        '
        Me.col7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle30.NullValue = Nothing
        Me.col7.DefaultCellStyle = DataGridViewCellStyle30
        Me.col7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col7.HeaderText = "Normal"
        Me.col7.MinimumWidth = 70
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 70
        '
        'col8
        '
        Me.col8.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.NullValue = Nothing
        Me.col8.DefaultCellStyle = DataGridViewCellStyle31
        Me.col8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col8.HeaderText = "Desd."
        Me.col8.MinimumWidth = 70
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        Me.col8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col8.Width = 70
        '
        'col9
        '
        Me.col9.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.NullValue = Nothing
        Me.col9.DefaultCellStyle = DataGridViewCellStyle32
        Me.col9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col9.HeaderText = "Normal"
        Me.col9.MinimumWidth = 70
        Me.col9.Name = "col9"
        Me.col9.ReadOnly = True
        Me.col9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col9.Width = 70
        '
        'col10
        '
        Me.col10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.NullValue = Nothing
        Me.col10.DefaultCellStyle = DataGridViewCellStyle33
        Me.col10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col10.HeaderText = "Desd."
        Me.col10.MinimumWidth = 70
        Me.col10.Name = "col10"
        Me.col10.ReadOnly = True
        Me.col10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col10.Width = 70
        '
        'col11
        '
        Me.col11.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.NullValue = Nothing
        Me.col11.DefaultCellStyle = DataGridViewCellStyle34
        Me.col11.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col11.HeaderText = "Normal"
        Me.col11.MinimumWidth = 70
        Me.col11.Name = "col11"
        Me.col11.ReadOnly = True
        Me.col11.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col11.Width = 70
        '
        'col12
        '
        Me.col12.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.NullValue = Nothing
        Me.col12.DefaultCellStyle = DataGridViewCellStyle35
        Me.col12.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col12.HeaderText = "Desd."
        Me.col12.MinimumWidth = 70
        Me.col12.Name = "col12"
        Me.col12.ReadOnly = True
        Me.col12.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col12.Width = 70
        '
        'colScroll
        '
        Me.colScroll.DefaultCellStyle = DataGridViewCellStyle36
        Me.colScroll.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colScroll.HeaderText = " "
        Me.colScroll.MinimumWidth = 18
        Me.colScroll.Name = "colScroll"
        Me.colScroll.ReadOnly = True
        Me.colScroll.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.colScroll.Width = 18
        '
        'CmdInserirDadosAccao
        '
        Me.CmdInserirDadosAccao.BackColor = System.Drawing.Color.White
        Me.CmdInserirDadosAccao.CustomStyle = "F"
        Me.CmdInserirDadosAccao.CustomTemplate = "BtAdicionar_Style"
        Me.CmdInserirDadosAccao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdInserirDadosAccao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInserirDadosAccao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdInserirDadosAccao.Location = New System.Drawing.Point(394, 5)
        Me.CmdInserirDadosAccao.Name = "CmdInserirDadosAccao"
        Me.CmdInserirDadosAccao.Size = New System.Drawing.Size(23, 25)
        Me.CmdInserirDadosAccao.TabIndex = 2
        Me.CmdInserirDadosAccao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdInserirDadosAccao, "Adicionar Dados Ação")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(250, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Aprovado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdApagar
        '
        Me.CmdApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdApagar.BackColor = System.Drawing.Color.White
        Me.CmdApagar.CustomStyle = "F"
        Me.CmdApagar.CustomTemplate = "BtApagar_Style"
        Me.CmdApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdApagar.Location = New System.Drawing.Point(969, 5)
        Me.CmdApagar.Name = "CmdApagar"
        Me.CmdApagar.Size = New System.Drawing.Size(23, 25)
        Me.CmdApagar.TabIndex = 0
        Me.CmdApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdApagar, "Apagar Disciplina")
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(245, 136)
        Me.lblTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(55, 23)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "Totais"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoNormal
        '
        Me.lblAprovadoNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoNormal.Location = New System.Drawing.Point(306, 136)
        Me.lblAprovadoNormal.Name = "lblAprovadoNormal"
        Me.lblAprovadoNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoNormal.Size = New System.Drawing.Size(55, 23)
        Me.lblAprovadoNormal.TabIndex = 3
        Me.lblAprovadoNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoDesd
        '
        Me.lblAprovadoDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoDesd.Location = New System.Drawing.Point(367, 136)
        Me.lblAprovadoDesd.Name = "lblAprovadoDesd"
        Me.lblAprovadoDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoDesd.Size = New System.Drawing.Size(50, 23)
        Me.lblAprovadoDesd.TabIndex = 3
        Me.lblAprovadoDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoNormal
        '
        Me.lblInseridoNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoNormal.Location = New System.Drawing.Point(423, 136)
        Me.lblInseridoNormal.Name = "lblInseridoNormal"
        Me.lblInseridoNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoNormal.Size = New System.Drawing.Size(54, 23)
        Me.lblInseridoNormal.TabIndex = 3
        Me.lblInseridoNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoDesd
        '
        Me.lblInseridoDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoDesd.Location = New System.Drawing.Point(483, 136)
        Me.lblInseridoDesd.Name = "lblInseridoDesd"
        Me.lblInseridoDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoDesd.Size = New System.Drawing.Size(67, 23)
        Me.lblInseridoDesd.TabIndex = 3
        Me.lblInseridoDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1Normal
        '
        Me.lblAno1Normal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1Normal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1Normal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1Normal.Location = New System.Drawing.Point(556, 136)
        Me.lblAno1Normal.Name = "lblAno1Normal"
        Me.lblAno1Normal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1Normal.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1Normal.TabIndex = 3
        Me.lblAno1Normal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1Desd
        '
        Me.lblAno1Desd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1Desd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1Desd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1Desd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1Desd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1Desd.Location = New System.Drawing.Point(629, 136)
        Me.lblAno1Desd.Name = "lblAno1Desd"
        Me.lblAno1Desd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1Desd.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1Desd.TabIndex = 3
        Me.lblAno1Desd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2Normal
        '
        Me.lblAno2Normal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2Normal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2Normal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2Normal.Location = New System.Drawing.Point(702, 136)
        Me.lblAno2Normal.Name = "lblAno2Normal"
        Me.lblAno2Normal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2Normal.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2Normal.TabIndex = 3
        Me.lblAno2Normal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2Desd
        '
        Me.lblAno2Desd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2Desd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2Desd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2Desd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2Desd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2Desd.Location = New System.Drawing.Point(775, 136)
        Me.lblAno2Desd.Name = "lblAno2Desd"
        Me.lblAno2Desd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2Desd.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2Desd.TabIndex = 3
        Me.lblAno2Desd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalNormal
        '
        Me.lblTotalNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalNormal.Location = New System.Drawing.Point(848, 136)
        Me.lblTotalNormal.Name = "lblTotalNormal"
        Me.lblTotalNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalNormal.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalNormal.TabIndex = 3
        Me.lblTotalNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDesd
        '
        Me.lblTotalDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalDesd.Location = New System.Drawing.Point(921, 136)
        Me.lblTotalDesd.Name = "lblTotalDesd"
        Me.lblTotalDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalDesd.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalDesd.TabIndex = 3
        Me.lblTotalDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl1
        '
        Me.lbl1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lbl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(245, 164)
        Me.lbl1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(55, 23)
        Me.lbl1.TabIndex = 1
        Me.lbl1.Text = "P"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl2
        '
        Me.lbl2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lbl2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(245, 188)
        Me.lbl2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(55, 26)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "T"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDesdP
        '
        Me.lblTotalDesdP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalDesdP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalDesdP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDesdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDesdP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalDesdP.Location = New System.Drawing.Point(921, 164)
        Me.lblTotalDesdP.Name = "lblTotalDesdP"
        Me.lblTotalDesdP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalDesdP.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalDesdP.TabIndex = 3
        Me.lblTotalDesdP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalNormalP
        '
        Me.lblTotalNormalP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalNormalP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalNormalP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalNormalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNormalP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalNormalP.Location = New System.Drawing.Point(848, 164)
        Me.lblTotalNormalP.Name = "lblTotalNormalP"
        Me.lblTotalNormalP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalNormalP.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalNormalP.TabIndex = 3
        Me.lblTotalNormalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2DesdP
        '
        Me.lblAno2DesdP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2DesdP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2DesdP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2DesdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2DesdP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2DesdP.Location = New System.Drawing.Point(775, 164)
        Me.lblAno2DesdP.Name = "lblAno2DesdP"
        Me.lblAno2DesdP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2DesdP.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2DesdP.TabIndex = 3
        Me.lblAno2DesdP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2NormalP
        '
        Me.lblAno2NormalP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2NormalP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2NormalP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2NormalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2NormalP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2NormalP.Location = New System.Drawing.Point(702, 164)
        Me.lblAno2NormalP.Name = "lblAno2NormalP"
        Me.lblAno2NormalP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2NormalP.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2NormalP.TabIndex = 3
        Me.lblAno2NormalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1DesdP
        '
        Me.lblAno1DesdP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1DesdP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1DesdP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1DesdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1DesdP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1DesdP.Location = New System.Drawing.Point(629, 164)
        Me.lblAno1DesdP.Name = "lblAno1DesdP"
        Me.lblAno1DesdP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1DesdP.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1DesdP.TabIndex = 3
        Me.lblAno1DesdP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1NormalP
        '
        Me.lblAno1NormalP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1NormalP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1NormalP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1NormalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1NormalP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1NormalP.Location = New System.Drawing.Point(556, 164)
        Me.lblAno1NormalP.Name = "lblAno1NormalP"
        Me.lblAno1NormalP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1NormalP.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1NormalP.TabIndex = 3
        Me.lblAno1NormalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoDesdP
        '
        Me.lblInseridoDesdP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoDesdP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoDesdP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoDesdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoDesdP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoDesdP.Location = New System.Drawing.Point(483, 164)
        Me.lblInseridoDesdP.Name = "lblInseridoDesdP"
        Me.lblInseridoDesdP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoDesdP.Size = New System.Drawing.Size(67, 23)
        Me.lblInseridoDesdP.TabIndex = 3
        Me.lblInseridoDesdP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoNormalP
        '
        Me.lblInseridoNormalP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoNormalP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoNormalP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoNormalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoNormalP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoNormalP.Location = New System.Drawing.Point(423, 164)
        Me.lblInseridoNormalP.Name = "lblInseridoNormalP"
        Me.lblInseridoNormalP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoNormalP.Size = New System.Drawing.Size(54, 23)
        Me.lblInseridoNormalP.TabIndex = 3
        Me.lblInseridoNormalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoDesdP
        '
        Me.lblAprovadoDesdP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoDesdP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoDesdP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoDesdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoDesdP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoDesdP.Location = New System.Drawing.Point(367, 164)
        Me.lblAprovadoDesdP.Name = "lblAprovadoDesdP"
        Me.lblAprovadoDesdP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoDesdP.Size = New System.Drawing.Size(50, 23)
        Me.lblAprovadoDesdP.TabIndex = 3
        Me.lblAprovadoDesdP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoNormalP
        '
        Me.lblAprovadoNormalP.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoNormalP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoNormalP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoNormalP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoNormalP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoNormalP.Location = New System.Drawing.Point(306, 164)
        Me.lblAprovadoNormalP.Name = "lblAprovadoNormalP"
        Me.lblAprovadoNormalP.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoNormalP.Size = New System.Drawing.Size(55, 23)
        Me.lblAprovadoNormalP.TabIndex = 3
        Me.lblAprovadoNormalP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoNormalT
        '
        Me.lblAprovadoNormalT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoNormalT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoNormalT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoNormalT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoNormalT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoNormalT.Location = New System.Drawing.Point(306, 191)
        Me.lblAprovadoNormalT.Name = "lblAprovadoNormalT"
        Me.lblAprovadoNormalT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoNormalT.Size = New System.Drawing.Size(55, 23)
        Me.lblAprovadoNormalT.TabIndex = 3
        Me.lblAprovadoNormalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoDesdT
        '
        Me.lblAprovadoDesdT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoDesdT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoDesdT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoDesdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoDesdT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoDesdT.Location = New System.Drawing.Point(367, 191)
        Me.lblAprovadoDesdT.Name = "lblAprovadoDesdT"
        Me.lblAprovadoDesdT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoDesdT.Size = New System.Drawing.Size(50, 23)
        Me.lblAprovadoDesdT.TabIndex = 3
        Me.lblAprovadoDesdT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoNormalT
        '
        Me.lblInseridoNormalT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoNormalT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoNormalT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoNormalT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoNormalT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoNormalT.Location = New System.Drawing.Point(423, 191)
        Me.lblInseridoNormalT.Name = "lblInseridoNormalT"
        Me.lblInseridoNormalT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoNormalT.Size = New System.Drawing.Size(54, 23)
        Me.lblInseridoNormalT.TabIndex = 3
        Me.lblInseridoNormalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoDesdT
        '
        Me.lblInseridoDesdT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoDesdT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoDesdT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoDesdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoDesdT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoDesdT.Location = New System.Drawing.Point(483, 191)
        Me.lblInseridoDesdT.Name = "lblInseridoDesdT"
        Me.lblInseridoDesdT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoDesdT.Size = New System.Drawing.Size(67, 23)
        Me.lblInseridoDesdT.TabIndex = 3
        Me.lblInseridoDesdT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1NormalT
        '
        Me.lblAno1NormalT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1NormalT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1NormalT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1NormalT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1NormalT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1NormalT.Location = New System.Drawing.Point(556, 191)
        Me.lblAno1NormalT.Name = "lblAno1NormalT"
        Me.lblAno1NormalT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1NormalT.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1NormalT.TabIndex = 3
        Me.lblAno1NormalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1DesdT
        '
        Me.lblAno1DesdT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1DesdT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1DesdT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1DesdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1DesdT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1DesdT.Location = New System.Drawing.Point(629, 191)
        Me.lblAno1DesdT.Name = "lblAno1DesdT"
        Me.lblAno1DesdT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1DesdT.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1DesdT.TabIndex = 3
        Me.lblAno1DesdT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2NormalT
        '
        Me.lblAno2NormalT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2NormalT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2NormalT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2NormalT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2NormalT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2NormalT.Location = New System.Drawing.Point(702, 191)
        Me.lblAno2NormalT.Name = "lblAno2NormalT"
        Me.lblAno2NormalT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2NormalT.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2NormalT.TabIndex = 3
        Me.lblAno2NormalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2DesdT
        '
        Me.lblAno2DesdT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2DesdT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2DesdT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2DesdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2DesdT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2DesdT.Location = New System.Drawing.Point(775, 191)
        Me.lblAno2DesdT.Name = "lblAno2DesdT"
        Me.lblAno2DesdT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2DesdT.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2DesdT.TabIndex = 3
        Me.lblAno2DesdT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalNormalT
        '
        Me.lblTotalNormalT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalNormalT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalNormalT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalNormalT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNormalT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalNormalT.Location = New System.Drawing.Point(848, 191)
        Me.lblTotalNormalT.Name = "lblTotalNormalT"
        Me.lblTotalNormalT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalNormalT.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalNormalT.TabIndex = 3
        Me.lblTotalNormalT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalDesdT
        '
        Me.lblTotalDesdT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalDesdT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalDesdT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDesdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDesdT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalDesdT.Location = New System.Drawing.Point(921, 191)
        Me.lblTotalDesdT.Name = "lblTotalDesdT"
        Me.lblTotalDesdT.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalDesdT.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalDesdT.TabIndex = 3
        Me.lblTotalDesdT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabCaracterizacao
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblTotalDesdT)
        Me.Controls.Add(Me.lblTotalNormalT)
        Me.Controls.Add(Me.lblAno2DesdT)
        Me.Controls.Add(Me.lblAno2NormalT)
        Me.Controls.Add(Me.lblAno1DesdT)
        Me.Controls.Add(Me.lblAno1NormalT)
        Me.Controls.Add(Me.lblInseridoDesdT)
        Me.Controls.Add(Me.lblInseridoNormalT)
        Me.Controls.Add(Me.lblAprovadoDesdT)
        Me.Controls.Add(Me.lblAprovadoNormalT)
        Me.Controls.Add(Me.lblAprovadoNormalP)
        Me.Controls.Add(Me.lblAprovadoDesdP)
        Me.Controls.Add(Me.lblInseridoNormalP)
        Me.Controls.Add(Me.lblInseridoDesdP)
        Me.Controls.Add(Me.lblAno1NormalP)
        Me.Controls.Add(Me.lblAno1DesdP)
        Me.Controls.Add(Me.lblAno2NormalP)
        Me.Controls.Add(Me.lblAno2DesdP)
        Me.Controls.Add(Me.lblTotalNormalP)
        Me.Controls.Add(Me.lblTotalDesdP)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lblTotalDesd)
        Me.Controls.Add(Me.lblTotalNormal)
        Me.Controls.Add(Me.lblAno2Desd)
        Me.Controls.Add(Me.lblAno2Normal)
        Me.Controls.Add(Me.lblAno1Desd)
        Me.Controls.Add(Me.lblAno1Normal)
        Me.Controls.Add(Me.lblInseridoDesd)
        Me.Controls.Add(Me.lblInseridoNormal)
        Me.Controls.Add(Me.lblAprovadoDesd)
        Me.Controls.Add(Me.lblAprovadoNormal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.CmdApagar)
        Me.Controls.Add(Me.CmdInserirDadosAccao)
        Me.Controls.Add(Me.DGAccao)
        Me.Location = New System.Drawing.Point(3, 32)
        Me.Size = New System.Drawing.Size(992, 216)
        CType(Me.DGAccao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGAccao As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents col1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col11 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col12 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdInserirDadosAccao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents col2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents colScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1Normal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1Desd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2Normal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2Desd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDesdP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalNormalP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2DesdP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2NormalP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1DesdP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1NormalP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoDesdP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoNormalP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoDesdP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoNormalP As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoNormalT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoDesdT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoNormalT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoDesdT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1NormalT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1DesdT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2NormalT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2DesdT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalNormalT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalDesdT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
