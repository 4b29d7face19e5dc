<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormadores3Anos
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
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
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        Me.SuspendLayout
        '
        'GroupBox4
        '
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left),Gizmox.WebGUI.Forms.AnchorStyles)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtSalaEDesd)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtFCT)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.Label14)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.Label15)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Bold)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(6, 7)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Name = "GroupBox4"
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(244, 59)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Total Horas Plano de Formação"
        '
        'txtSalaEDesd
        '
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.TextBox3)
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Enabled = false
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(85, 26)
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Name = "txtSalaEDesd"
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(55, 20)
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtSalaEDesd.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(112, 3)
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).Name = "TextBox3"
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(55, 20)
        CType(Me.TextBox3, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.TextBox3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFCT
        '
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.TextBox5)
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Enabled = false
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(181, 26)
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Name = "txtFCT"
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(55, 20)
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtFCT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(112, 3)
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).Name = "TextBox5"
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(55, 20)
        CType(Me.TextBox5, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.TextBox5.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(1, 24)
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).Name = "Label14"
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(79, 23)
        CType(Me.Label14, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label14.Text = "Sala + Desd."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(147, 23)
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).Name = "Label15"
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(30, 23)
        CType(Me.Label15, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label15.Text = "FCT"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGListaFormadores
        '
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        Me.DGListaFormadores.AllowUserToAddRows = false
        Me.DGListaFormadores.AllowUserToDeleteRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        Me.DGListaFormadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFormadores.BackgroundColor = System.Drawing.Color.White
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFormadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFormadores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFormadores.ColumnHeadersHeight = 26
        Me.DGListaFormadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFormador, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.dgtScroll})
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGListaFormadores.ItemsPerPage = 30
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).Name = "DGListaFormadores"
        Me.DGListaFormadores.ReadOnly = true
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFormadores.RowHeadersVisible = false
        Me.DGListaFormadores.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(191,Byte),Integer))
        Me.DGListaFormadores.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFormadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        Me.DGListaFormadores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFormadores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(985, 67)
        CType(Me.DGListaFormadores, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.DGListaFormadores.UseInternalPaging = false
        '
        'dgtFormador
        '
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(181,Byte),Integer))
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle5
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Formador"
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 330
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgtFormador"
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.dgtFormador, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle11.NullValue = Nothing
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle11
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas Sala"
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col2"
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col2, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col3
        '
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle13.NullValue = Nothing
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle13
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas FCT"
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col3"
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col3, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col4
        '
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle15.NullValue = Nothing
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle15
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas Sala"
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col4"
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col4, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col5
        '
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle16.NullValue = Nothing
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle16
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas FCT"
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col5"
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col5, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col6
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle6.NullValue = Nothing
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle6
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas Sala"
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col6"
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col6, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col7
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle7.NullValue = Nothing
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle7
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas FCT"
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col7"
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col7, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col8
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle9.NullValue = Nothing
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle9
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas Sala"
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col8"
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col8, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'col9
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT", true)
        DataGridViewCellStyle10.NullValue = Nothing
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle10
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Horas FCT"
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 81
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "col9"
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.col9, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 81
        '
        'dgtScroll
        '
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle14
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = " "
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).MinimumWidth = 18
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgtScroll"
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = true
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        CType(Me.dgtScroll, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 18
        '
        'lblTotalSalaAno3
        '
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(644, 7)
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Name = "lblTotalSalaAno3"
        Me.lblTotalSalaAno3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.lblTotalSalaAno3, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.lblTotalSalaAno3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHorasFCTAno3
        '
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(724, 7)
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Name = "lblHorasFCTAno3"
        Me.lblHorasFCTAno3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.lblHorasFCTAno3, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.lblHorasFCTAno3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSalaAno1
        '
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(324, 7)
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Name = "txtTotalSalaAno1"
        Me.txtTotalSalaAno1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalSalaAno1, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalSalaAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno1
        '
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(404, 7)
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Name = "txtTotalFctAno1"
        Me.txtTotalFctAno1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalFctAno1, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalFctAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFct
        '
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.Label11)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.TextBox2)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(884, 7)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Name = "txtTotalFct"
        Me.txtTotalFct.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalFct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(-20, 152)
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).Name = "Label11"
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(149, 23)
        CType(Me.Label11, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label11.Text = "Total Horas Leccionadas:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Component).AllowDrag = false
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(114, -1)
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).Name = "TextBox2"
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(55, 20)
        CType(Me.TextBox2, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.TextBox2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTotalSalaAno2
        '
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(484, 7)
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Name = "txtTotalSalaAno2"
        Me.txtTotalSalaAno2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalSalaAno2, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalSalaAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSala
        '
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(804, 7)
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Name = "txtTotalSala"
        Me.txtTotalSala.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalSala, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalSala.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno2
        '
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(564, 7)
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Name = "txtTotalFctAno2"
        Me.txtTotalFctAno2.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(81, 23)
        CType(Me.txtTotalFctAno2, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.txtTotalFctAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).BackColor = System.Drawing.Color.White
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(221, 1)
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).Name = "Label2"
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(141, 23)
        CType(Me.Label2, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label2.Text = "Aprovado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(9, 16)
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).Name = "Label12"
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(87, 23)
        CType(Me.Label12, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label12.Text = "Sala + Desd."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).ForeColor = System.Drawing.Color.DarkGray
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(-67, -2)
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).Name = "Label13"
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(77, 23)
        CType(Me.Label13, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Me.Label13.Text = "Sala + Desd."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.GroupBox4)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalFct)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.lblTotalSalaAno3)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalFctAno2)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalSala)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalSalaAno2)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.lblHorasFCTAno3)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalFctAno1)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.txtTotalSalaAno1)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(0, 67)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Name = "Panel1"
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(985, 67)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).TabIndex = 1
        '
        'TabFormadores3Anos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DGListaFormadores)
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(985, 134)
        CType(Me.GroupBox4, Gizmox.WebGUI.Forms.Control).ResumeLayout(false)
        CType(Me.txtSalaEDesd, Gizmox.WebGUI.Forms.Control).ResumeLayout(false)
        CType(Me.txtFCT, Gizmox.WebGUI.Forms.Control).ResumeLayout(false)
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtTotalFct, Gizmox.WebGUI.Forms.Control).ResumeLayout(false)
        CType(Me.Panel1, Gizmox.WebGUI.Forms.Control).ResumeLayout(false)
        Me.ResumeLayout(false)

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
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
