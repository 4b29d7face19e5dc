<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormadores4Anos
    Inherits MilaLia.Core.Web.UserControlBase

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
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtSalaEDesd = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFCT = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label14 = New Gizmox.WebGUI.Forms.Label()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.DGListaFormadores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtFormador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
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
        Me.dgtScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblTotalSalaAno3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblHorasFCTAno3 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalSalaAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFctAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFct = New Gizmox.WebGUI.Forms.Label()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.TextBox2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalSalaAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalSala = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFctAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label12 = New Gizmox.WebGUI.Forms.Label()
        Me.Label13 = New Gizmox.WebGUI.Forms.Label()
        Me.lblTotalSalaAno4 = New Gizmox.WebGUI.Forms.Label()
        Me.lblHorasFCTAno4 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox4.SuspendLayout()
        Me.txtSalaEDesd.SuspendLayout()
        Me.txtFCT.SuspendLayout()
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtTotalFct.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtSalaEDesd)
        Me.GroupBox4.Controls.Add(Me.txtFCT)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(244, 59)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Total Horas Plano de Formação"
        '
        'txtSalaEDesd
        '
        Me.txtSalaEDesd.AllowDrag = False
        Me.txtSalaEDesd.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtSalaEDesd.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtSalaEDesd.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSalaEDesd.Controls.Add(Me.TextBox3)
        Me.txtSalaEDesd.Enabled = False
        Me.txtSalaEDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtSalaEDesd.Location = New System.Drawing.Point(85, 26)
        Me.txtSalaEDesd.Name = "txtSalaEDesd"
        Me.txtSalaEDesd.Size = New System.Drawing.Size(55, 20)
        Me.txtSalaEDesd.TabIndex = 0
        Me.txtSalaEDesd.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.AllowDrag = False
        Me.TextBox3.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.TextBox3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(112, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(55, 20)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFCT
        '
        Me.txtFCT.AllowDrag = False
        Me.txtFCT.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtFCT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtFCT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFCT.Controls.Add(Me.TextBox5)
        Me.txtFCT.Enabled = False
        Me.txtFCT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtFCT.Location = New System.Drawing.Point(181, 26)
        Me.txtFCT.Name = "txtFCT"
        Me.txtFCT.Size = New System.Drawing.Size(55, 20)
        Me.txtFCT.TabIndex = 0
        Me.txtFCT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.AllowDrag = False
        Me.TextBox5.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.TextBox5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox5.Location = New System.Drawing.Point(112, 3)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(55, 20)
        Me.TextBox5.TabIndex = 0
        Me.TextBox5.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkGray
        Me.Label14.Location = New System.Drawing.Point(1, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Sala + Desd."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DarkGray
        Me.Label15.Location = New System.Drawing.Point(147, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "FCT"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGListaFormadores
        '
        Me.DGListaFormadores.AllowDrag = False
        Me.DGListaFormadores.AllowUserToAddRows = False
        Me.DGListaFormadores.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGListaFormadores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFormadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFormadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFormadores.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle12.Alignment = CType(32, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGListaFormadores.ColumnHeadersHeight = 26
        Me.DGListaFormadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFormador, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.col10, Me.col11, Me.dgtScroll})
        Me.DGListaFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGListaFormadores.ItemsPerPage = 30
        Me.DGListaFormadores.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFormadores.Name = "DGListaFormadores"
        Me.DGListaFormadores.ReadOnly = True
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGListaFormadores.RowHeadersVisible = False
        Me.DGListaFormadores.RowHeadersWidth = 50
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGListaFormadores.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGListaFormadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormadores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFormadores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFormadores.Size = New System.Drawing.Size(883, 64)
        Me.DGListaFormadores.TabIndex = 0
        Me.DGListaFormadores.UseInternalPaging = False
        '
        'dgtFormador
        '
        Me.dgtFormador.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.Alignment = CType(16, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtFormador.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtFormador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFormador.HeaderText = "Formador"
        Me.dgtFormador.MinimumWidth = 330
        Me.dgtFormador.Name = "dgtFormador"
        Me.dgtFormador.ReadOnly = True
        Me.dgtFormador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        DataGridViewCellStyle15.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        Me.col2.DefaultCellStyle = DataGridViewCellStyle15
        Me.col2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col2.HeaderText = "H. Sala"
        Me.col2.MinimumWidth = 65
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col2.Width = 65
        '
        'col3
        '
        DataGridViewCellStyle16.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        Me.col3.DefaultCellStyle = DataGridViewCellStyle16
        Me.col3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col3.HeaderText = "H. FCT"
        Me.col3.MinimumWidth = 65
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 65
        '
        'col4
        '
        DataGridViewCellStyle17.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.NullValue = Nothing
        Me.col4.DefaultCellStyle = DataGridViewCellStyle17
        Me.col4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col4.HeaderText = "H. Sala"
        Me.col4.MinimumWidth = 65
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col4.Width = 65
        '
        'col5
        '
        DataGridViewCellStyle18.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle18.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle18
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "H. FCT"
        Me.col5.MinimumWidth = 65
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 65
        '
        'col6
        '
        DataGridViewCellStyle1.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.NullValue = Nothing
        Me.col6.DefaultCellStyle = DataGridViewCellStyle1
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "H. Sala"
        Me.col6.MinimumWidth = 65
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 65
        '
        'col7
        '
        DataGridViewCellStyle2.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.NullValue = Nothing
        Me.col7.DefaultCellStyle = DataGridViewCellStyle2
        Me.col7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col7.HeaderText = "H. FCT"
        Me.col7.MinimumWidth = 65
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 65
        '
        'col8
        '
        DataGridViewCellStyle3.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.NullValue = Nothing
        Me.col8.DefaultCellStyle = DataGridViewCellStyle3
        Me.col8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col8.HeaderText = "H. Sala"
        Me.col8.MinimumWidth = 65
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        Me.col8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col8.Width = 65
        '
        'col9
        '
        DataGridViewCellStyle4.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.NullValue = Nothing
        Me.col9.DefaultCellStyle = DataGridViewCellStyle4
        Me.col9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col9.HeaderText = "H. FCT"
        Me.col9.MinimumWidth = 65
        Me.col9.Name = "col9"
        Me.col9.ReadOnly = True
        Me.col9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col9.Width = 65
        '
        'col10
        '
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col10.DefaultCellStyle = DataGridViewCellStyle5
        Me.col10.HeaderText = "H. Sala"
        Me.col10.MinimumWidth = 65
        Me.col10.Name = "col10"
        Me.col10.ReadOnly = True
        Me.col10.Width = 65
        '
        'col11
        '
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6.Alignment = CType(64, Gizmox.WebGUI.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col11.DefaultCellStyle = DataGridViewCellStyle6
        Me.col11.HeaderText = "H. FCT"
        Me.col11.MinimumWidth = 65
        Me.col11.Name = "col11"
        Me.col11.ReadOnly = True
        Me.col11.Width = 65
        '
        'dgtScroll
        '
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.dgtScroll.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtScroll.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtScroll.HeaderText = " "
        Me.dgtScroll.MinimumWidth = 18
        Me.dgtScroll.Name = "dgtScroll"
        Me.dgtScroll.ReadOnly = True
        Me.dgtScroll.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtScroll.Width = 18
        '
        'lblTotalSalaAno3
        '
        Me.lblTotalSalaAno3.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalSalaAno3.BackColor = System.Drawing.Color.White
        Me.lblTotalSalaAno3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalSalaAno3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalSalaAno3.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.lblTotalSalaAno3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSalaAno3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalSalaAno3.Location = New System.Drawing.Point(475, 6)
        Me.lblTotalSalaAno3.Name = "lblTotalSalaAno3"
        Me.lblTotalSalaAno3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalSalaAno3.Size = New System.Drawing.Size(65, 23)
        Me.lblTotalSalaAno3.TabIndex = 0
        Me.lblTotalSalaAno3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHorasFCTAno3
        '
        Me.lblHorasFCTAno3.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblHorasFCTAno3.BackColor = System.Drawing.Color.White
        Me.lblHorasFCTAno3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblHorasFCTAno3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblHorasFCTAno3.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.lblHorasFCTAno3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorasFCTAno3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblHorasFCTAno3.Location = New System.Drawing.Point(540, 6)
        Me.lblHorasFCTAno3.Name = "lblHorasFCTAno3"
        Me.lblHorasFCTAno3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblHorasFCTAno3.Size = New System.Drawing.Size(65, 23)
        Me.lblHorasFCTAno3.TabIndex = 0
        Me.lblHorasFCTAno3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSalaAno1
        '
        Me.txtTotalSalaAno1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSalaAno1.BackColor = System.Drawing.Color.White
        Me.txtTotalSalaAno1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSalaAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalaAno1.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSalaAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalaAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSalaAno1.Location = New System.Drawing.Point(215, 6)
        Me.txtTotalSalaAno1.Name = "txtTotalSalaAno1"
        Me.txtTotalSalaAno1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalSalaAno1.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalSalaAno1.TabIndex = 0
        Me.txtTotalSalaAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno1
        '
        Me.txtTotalFctAno1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFctAno1.BackColor = System.Drawing.Color.White
        Me.txtTotalFctAno1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFctAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFctAno1.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFctAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFctAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFctAno1.Location = New System.Drawing.Point(280, 6)
        Me.txtTotalFctAno1.Name = "txtTotalFctAno1"
        Me.txtTotalFctAno1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalFctAno1.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalFctAno1.TabIndex = 0
        Me.txtTotalFctAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFct
        '
        Me.txtTotalFct.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFct.BackColor = System.Drawing.Color.White
        Me.txtTotalFct.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFct.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFct.Controls.Add(Me.Label11)
        Me.txtTotalFct.Controls.Add(Me.TextBox2)
        Me.txtTotalFct.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFct.Location = New System.Drawing.Point(800, 6)
        Me.txtTotalFct.Name = "txtTotalFct"
        Me.txtTotalFct.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalFct.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalFct.TabIndex = 0
        Me.txtTotalFct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkGray
        Me.Label11.Location = New System.Drawing.Point(-20, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Total Horas Leccionadas:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.AllowDrag = False
        Me.TextBox2.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.TextBox2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(114, -1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(55, 20)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalSalaAno2
        '
        Me.txtTotalSalaAno2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSalaAno2.BackColor = System.Drawing.Color.White
        Me.txtTotalSalaAno2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSalaAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalaAno2.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSalaAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalaAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSalaAno2.Location = New System.Drawing.Point(345, 6)
        Me.txtTotalSalaAno2.Name = "txtTotalSalaAno2"
        Me.txtTotalSalaAno2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalSalaAno2.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalSalaAno2.TabIndex = 0
        Me.txtTotalSalaAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSala
        '
        Me.txtTotalSala.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSala.BackColor = System.Drawing.Color.White
        Me.txtTotalSala.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSala.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSala.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSala.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSala.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSala.Location = New System.Drawing.Point(735, 6)
        Me.txtTotalSala.Name = "txtTotalSala"
        Me.txtTotalSala.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalSala.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalSala.TabIndex = 0
        Me.txtTotalSala.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno2
        '
        Me.txtTotalFctAno2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFctAno2.BackColor = System.Drawing.Color.White
        Me.txtTotalFctAno2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFctAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFctAno2.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFctAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFctAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFctAno2.Location = New System.Drawing.Point(410, 6)
        Me.txtTotalFctAno2.Name = "txtTotalFctAno2"
        Me.txtTotalFctAno2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.txtTotalFctAno2.Size = New System.Drawing.Size(65, 23)
        Me.txtTotalFctAno2.TabIndex = 0
        Me.txtTotalFctAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(221, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Aprovado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkGray
        Me.Label12.Location = New System.Drawing.Point(9, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 23)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Sala + Desd."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DarkGray
        Me.Label13.Location = New System.Drawing.Point(-67, -2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 23)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Sala + Desd."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalSalaAno4
        '
        Me.lblTotalSalaAno4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblTotalSalaAno4.BackColor = System.Drawing.Color.White
        Me.lblTotalSalaAno4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblTotalSalaAno4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblTotalSalaAno4.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.lblTotalSalaAno4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSalaAno4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotalSalaAno4.Location = New System.Drawing.Point(605, 6)
        Me.lblTotalSalaAno4.Name = "lblTotalSalaAno4"
        Me.lblTotalSalaAno4.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblTotalSalaAno4.Size = New System.Drawing.Size(65, 23)
        Me.lblTotalSalaAno4.TabIndex = 0
        Me.lblTotalSalaAno4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHorasFCTAno4
        '
        Me.lblHorasFCTAno4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Top), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblHorasFCTAno4.BackColor = System.Drawing.Color.White
        Me.lblHorasFCTAno4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.lblHorasFCTAno4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblHorasFCTAno4.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.lblHorasFCTAno4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorasFCTAno4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblHorasFCTAno4.Location = New System.Drawing.Point(670, 6)
        Me.lblHorasFCTAno4.Name = "lblHorasFCTAno4"
        Me.lblHorasFCTAno4.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.lblHorasFCTAno4.Size = New System.Drawing.Size(65, 23)
        Me.lblHorasFCTAno4.TabIndex = 0
        Me.lblHorasFCTAno4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.lblHorasFCTAno4)
        Me.Panel1.Controls.Add(Me.txtTotalFct)
        Me.Panel1.Controls.Add(Me.lblTotalSalaAno4)
        Me.Panel1.Controls.Add(Me.txtTotalFctAno2)
        Me.Panel1.Controls.Add(Me.txtTotalSalaAno2)
        Me.Panel1.Controls.Add(Me.lblTotalSalaAno3)
        Me.Panel1.Controls.Add(Me.txtTotalFctAno1)
        Me.Panel1.Controls.Add(Me.txtTotalSala)
        Me.Panel1.Controls.Add(Me.txtTotalSalaAno1)
        Me.Panel1.Controls.Add(Me.lblHorasFCTAno3)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(883, 67)
        Me.Panel1.TabIndex = 1
        '
        'TabFormadores4Anos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DGListaFormadores)
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(883, 131)
        Me.GroupBox4.ResumeLayout(False)
        Me.txtSalaEDesd.ResumeLayout(False)
        Me.txtFCT.ResumeLayout(False)
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtTotalFct.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DGListaFormadores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtFormador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalSalaAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFctAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalSalaAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFctAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalSala As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtSalaEDesd As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFCT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalSalaAno3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblHorasFCTAno3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents col10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col11 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotalSalaAno4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblHorasFCTAno4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
