<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabCaracterizacao3Anos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim DataGridViewCellStyle42 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGAccao = New Gizmox.WebGUI.Forms.DataGridView()
        Me.col1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesd = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col8 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col9 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col11 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col12 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col13 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col14 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.CmdInserirDadosAccao = New Gizmox.WebGUI.Forms.Button()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdApagar = New Gizmox.WebGUI.Forms.Button()
        Me.lblTotalDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2Desd = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2Normal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1Desd = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1Normal = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lblInseridoNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoDesd = New Gizmox.WebGUI.Forms.Label()
        Me.lblAprovadoNormal = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno3Normal = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno3Desd = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGAccao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGAccao
        '
        Me.DGAccao.AllowDrag = False
        Me.DGAccao.AllowUserToAddRows = False
        Me.DGAccao.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccao.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.DGAccao.BackgroundColor = System.Drawing.Color.White
        Me.DGAccao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGAccao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAccao.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[None]
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DGAccao.ColumnHeadersHeight = 26
        Me.DGAccao.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.col1, Me.col2, Me.col3, Me.dgtDesd, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.col10, Me.col11, Me.col12, Me.col13, Me.col14, Me.dgtScroll})
        Me.DGAccao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGAccao.ItemsPerPage = 30
        Me.DGAccao.Location = New System.Drawing.Point(0, 0)
        Me.DGAccao.Name = "DGAccao"
        Me.DGAccao.ReadOnly = True
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAccao.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DGAccao.RowHeadersVisible = False
        Me.DGAccao.RowHeadersWidth = 50
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGAccao.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.DGAccao.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAccao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAccao.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGAccao.Size = New System.Drawing.Size(944, 62)
        Me.DGAccao.TabIndex = 0
        Me.DGAccao.UseInternalPaging = False
        '
        'col1
        '
        Me.col1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle29.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle29.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col1.DefaultCellStyle = DataGridViewCellStyle29
        Me.col1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col1.HeaderText = "Disciplinas"
        Me.col1.MinimumWidth = 238
        Me.col1.Name = "col1"
        Me.col1.ReadOnly = True
        Me.col1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col2.DefaultCellStyle = DataGridViewCellStyle30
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
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.NullValue = Nothing
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col3.DefaultCellStyle = DataGridViewCellStyle31
        Me.col3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col3.HeaderText = "Normal"
        Me.col3.MinimumWidth = 55
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 55
        '
        'dgtDesd
        '
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.NullValue = Nothing
        Me.dgtDesd.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtDesd.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesd.HeaderText = "Desd."
        Me.dgtDesd.MinimumWidth = 62
        Me.dgtDesd.Name = "dgtDesd"
        Me.dgtDesd.ReadOnly = True
        Me.dgtDesd.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtDesd.Width = 62
        '
        'col5
        '
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle33
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "Normal"
        Me.col5.MinimumWidth = 55
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 55
        '
        'col6
        '
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.Format = "N2"
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle34.NullValue = Nothing
        Me.col6.DefaultCellStyle = DataGridViewCellStyle34
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "Desd."
        Me.col6.MinimumWidth = 62
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 62
        '
        'col7
        '
        DataGridViewCellStyle35.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        DataGridViewCellStyle35.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle35.NullValue = Nothing
        Me.col7.DefaultCellStyle = DataGridViewCellStyle35
        Me.col7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col7.HeaderText = "Normal"
        Me.col7.MinimumWidth = 55
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 55
        '
        'col8
        '
        DataGridViewCellStyle36.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle36.NullValue = Nothing
        Me.col8.DefaultCellStyle = DataGridViewCellStyle36
        Me.col8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col8.HeaderText = "Desd."
        Me.col8.MinimumWidth = 62
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        Me.col8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col8.Width = 62
        '
        'col9
        '
        DataGridViewCellStyle37.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle37.NullValue = Nothing
        Me.col9.DefaultCellStyle = DataGridViewCellStyle37
        Me.col9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col9.HeaderText = "Normal"
        Me.col9.MinimumWidth = 55
        Me.col9.Name = "col9"
        Me.col9.ReadOnly = True
        Me.col9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col9.Width = 55
        '
        'col10
        '
        DataGridViewCellStyle38.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle38.NullValue = Nothing
        Me.col10.DefaultCellStyle = DataGridViewCellStyle38
        Me.col10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col10.HeaderText = "Desd."
        Me.col10.MinimumWidth = 62
        Me.col10.Name = "col10"
        Me.col10.ReadOnly = True
        Me.col10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col10.Width = 62
        '
        'col11
        '
        DataGridViewCellStyle39.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle39.NullValue = Nothing
        Me.col11.DefaultCellStyle = DataGridViewCellStyle39
        Me.col11.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col11.HeaderText = "Normal"
        Me.col11.MinimumWidth = 55
        Me.col11.Name = "col11"
        Me.col11.ReadOnly = True
        Me.col11.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col11.Width = 55
        '
        'col12
        '
        DataGridViewCellStyle40.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.Format = "N2"
        DataGridViewCellStyle40.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle40.NullValue = Nothing
        Me.col12.DefaultCellStyle = DataGridViewCellStyle40
        Me.col12.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col12.HeaderText = "Desd."
        Me.col12.MinimumWidth = 62
        Me.col12.Name = "col12"
        Me.col12.ReadOnly = True
        Me.col12.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col12.Width = 62
        '
        'col13
        '
        DataGridViewCellStyle41.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N2"
        DataGridViewCellStyle41.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle41.NullValue = Nothing
        Me.col13.DefaultCellStyle = DataGridViewCellStyle41
        Me.col13.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col13.HeaderText = "Normal"
        Me.col13.MinimumWidth = 55
        Me.col13.Name = "col13"
        Me.col13.ReadOnly = True
        Me.col13.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col13.Width = 55
        '
        'col14
        '
        DataGridViewCellStyle42.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle42.NullValue = Nothing
        Me.col14.DefaultCellStyle = DataGridViewCellStyle42
        Me.col14.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col14.HeaderText = "Desd."
        Me.col14.MinimumWidth = 62
        Me.col14.Name = "col14"
        Me.col14.ReadOnly = True
        Me.col14.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col14.Width = 62
        '
        'dgtScroll
        '
        Me.dgtScroll.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgtScroll.HeaderText = " "
        Me.dgtScroll.MinimumWidth = 20
        Me.dgtScroll.Name = "dgtScroll"
        Me.dgtScroll.ReadOnly = True
        Me.dgtScroll.Width = 20
        '
        'CmdInserirDadosAccao
        '
        Me.CmdInserirDadosAccao.BackColor = System.Drawing.Color.White
        Me.CmdInserirDadosAccao.CustomStyle = "F"
        Me.CmdInserirDadosAccao.CustomTemplate = "BtAdicionar_Style"
        Me.CmdInserirDadosAccao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdInserirDadosAccao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInserirDadosAccao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdInserirDadosAccao.Location = New System.Drawing.Point(1, 1)
        Me.CmdInserirDadosAccao.Name = "CmdInserirDadosAccao"
        Me.CmdInserirDadosAccao.Size = New System.Drawing.Size(23, 25)
        Me.CmdInserirDadosAccao.TabIndex = 2
        Me.CmdInserirDadosAccao.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdInserirDadosAccao, "Adicionar Dados")
        Me.CmdInserirDadosAccao.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(250, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Aprovado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdApagar
        '
        Me.CmdApagar.BackColor = System.Drawing.Color.White
        Me.CmdApagar.CustomStyle = "F"
        Me.CmdApagar.CustomTemplate = "BtApagar_Style"
        Me.CmdApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdApagar.Location = New System.Drawing.Point(24, 1)
        Me.CmdApagar.Name = "CmdApagar"
        Me.CmdApagar.Size = New System.Drawing.Size(23, 25)
        Me.CmdApagar.TabIndex = 0
        Me.CmdApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdApagar, "Apagar Dados")
        '
        'lblTotalDesd
        '
        Me.lblTotalDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalDesd.Location = New System.Drawing.Point(762, 2)
        Me.lblTotalDesd.Name = "lblTotalDesd"
        Me.lblTotalDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalDesd.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalDesd.TabIndex = 3
        Me.lblTotalDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalNormal
        '
        Me.lblTotalNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalNormal.Location = New System.Drawing.Point(695, 2)
        Me.lblTotalNormal.Name = "lblTotalNormal"
        Me.lblTotalNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalNormal.Size = New System.Drawing.Size(67, 23)
        Me.lblTotalNormal.TabIndex = 3
        Me.lblTotalNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2Desd
        '
        Me.lblAno2Desd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2Desd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2Desd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2Desd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2Desd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2Desd.Location = New System.Drawing.Point(494, 2)
        Me.lblAno2Desd.Name = "lblAno2Desd"
        Me.lblAno2Desd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2Desd.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2Desd.TabIndex = 3
        Me.lblAno2Desd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno2Normal
        '
        Me.lblAno2Normal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno2Normal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno2Normal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno2Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno2Normal.Location = New System.Drawing.Point(427, 2)
        Me.lblAno2Normal.Name = "lblAno2Normal"
        Me.lblAno2Normal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno2Normal.Size = New System.Drawing.Size(67, 23)
        Me.lblAno2Normal.TabIndex = 3
        Me.lblAno2Normal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1Desd
        '
        Me.lblAno1Desd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1Desd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1Desd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1Desd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1Desd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1Desd.Location = New System.Drawing.Point(360, 2)
        Me.lblAno1Desd.Name = "lblAno1Desd"
        Me.lblAno1Desd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1Desd.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1Desd.TabIndex = 3
        Me.lblAno1Desd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno1Normal
        '
        Me.lblAno1Normal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno1Normal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno1Normal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno1Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno1Normal.Location = New System.Drawing.Point(293, 2)
        Me.lblAno1Normal.Name = "lblAno1Normal"
        Me.lblAno1Normal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno1Normal.Size = New System.Drawing.Size(67, 23)
        Me.lblAno1Normal.TabIndex = 3
        Me.lblAno1Normal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoDesd
        '
        Me.lblInseridoDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoDesd.Location = New System.Drawing.Point(226, 2)
        Me.lblInseridoDesd.Name = "lblInseridoDesd"
        Me.lblInseridoDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoDesd.Size = New System.Drawing.Size(67, 23)
        Me.lblInseridoDesd.TabIndex = 3
        Me.lblInseridoDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInseridoNormal
        '
        Me.lblInseridoNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblInseridoNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblInseridoNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblInseridoNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInseridoNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblInseridoNormal.Location = New System.Drawing.Point(172, 2)
        Me.lblInseridoNormal.Name = "lblInseridoNormal"
        Me.lblInseridoNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblInseridoNormal.Size = New System.Drawing.Size(54, 23)
        Me.lblInseridoNormal.TabIndex = 3
        Me.lblInseridoNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoDesd
        '
        Me.lblAprovadoDesd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoDesd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoDesd.Location = New System.Drawing.Point(122, 2)
        Me.lblAprovadoDesd.Name = "lblAprovadoDesd"
        Me.lblAprovadoDesd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoDesd.Size = New System.Drawing.Size(50, 23)
        Me.lblAprovadoDesd.TabIndex = 3
        Me.lblAprovadoDesd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAprovadoNormal
        '
        Me.lblAprovadoNormal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAprovadoNormal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAprovadoNormal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAprovadoNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAprovadoNormal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAprovadoNormal.Location = New System.Drawing.Point(67, 2)
        Me.lblAprovadoNormal.Name = "lblAprovadoNormal"
        Me.lblAprovadoNormal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAprovadoNormal.Size = New System.Drawing.Size(55, 23)
        Me.lblAprovadoNormal.TabIndex = 3
        Me.lblAprovadoNormal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(6, 2)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(55, 23)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "Totais"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno3Normal
        '
        Me.lblAno3Normal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno3Normal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno3Normal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno3Normal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno3Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno3Normal.Location = New System.Drawing.Point(561, 2)
        Me.lblAno3Normal.Name = "lblAno3Normal"
        Me.lblAno3Normal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno3Normal.Size = New System.Drawing.Size(67, 23)
        Me.lblAno3Normal.TabIndex = 3
        Me.lblAno3Normal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAno3Desd
        '
        Me.lblAno3Desd.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblAno3Desd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblAno3Desd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblAno3Desd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno3Desd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblAno3Desd.Location = New System.Drawing.Point(628, 2)
        Me.lblAno3Desd.Name = "lblAno3Desd"
        Me.lblAno3Desd.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblAno3Desd.Size = New System.Drawing.Size(67, 23)
        Me.lblAno3Desd.TabIndex = 3
        Me.lblAno3Desd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DGAccao)
        Me.Panel1.Controls.Add(Me.CmdInserirDadosAccao)
        Me.Panel1.Controls.Add(Me.CmdApagar)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 62)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTotal)
        Me.Panel2.Controls.Add(Me.lblTotalDesd)
        Me.Panel2.Controls.Add(Me.lblAno3Desd)
        Me.Panel2.Controls.Add(Me.lblTotalNormal)
        Me.Panel2.Controls.Add(Me.lblAno3Normal)
        Me.Panel2.Controls.Add(Me.lblAno2Desd)
        Me.Panel2.Controls.Add(Me.lblAno2Normal)
        Me.Panel2.Controls.Add(Me.lblAprovadoNormal)
        Me.Panel2.Controls.Add(Me.lblAno1Desd)
        Me.Panel2.Controls.Add(Me.lblAprovadoDesd)
        Me.Panel2.Controls.Add(Me.lblAno1Normal)
        Me.Panel2.Controls.Add(Me.lblInseridoNormal)
        Me.Panel2.Controls.Add(Me.lblInseridoDesd)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(944, 30)
        Me.Panel2.TabIndex = 4
        '
        'TabCaracterizacao3Anos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(3, 32)
        Me.Size = New System.Drawing.Size(944, 92)
        CType(Me.DGAccao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGAccao As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents col1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesd As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents col13 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents col14 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotalNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2Desd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2Normal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1Desd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1Normal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblInseridoNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoDesd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAprovadoNormal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno3Normal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno3Desd As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
End Class
