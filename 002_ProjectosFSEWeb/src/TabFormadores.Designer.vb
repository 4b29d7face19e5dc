<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormadores
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtTotalSalaAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFctAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFct = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalSalaAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalSala = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalFctAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.DGListaFormadores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtFormador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtSalaEDesd = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFCT = New Gizmox.WebGUI.Forms.TextBox()
        Me.TextBox5 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label14 = New Gizmox.WebGUI.Forms.Label()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.txtFCT.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTotalSalaAno1
        '
        Me.txtTotalSalaAno1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSalaAno1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSalaAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalaAno1.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSalaAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalaAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSalaAno1.Location = New System.Drawing.Point(321, 7)
        Me.txtTotalSalaAno1.Name = "txtTotalSalaAno1"
        Me.txtTotalSalaAno1.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalSalaAno1.TabIndex = 0
        Me.txtTotalSalaAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno1
        '
        Me.txtTotalFctAno1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFctAno1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFctAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFctAno1.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFctAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFctAno1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFctAno1.Location = New System.Drawing.Point(430, 7)
        Me.txtTotalFctAno1.Name = "txtTotalFctAno1"
        Me.txtTotalFctAno1.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalFctAno1.TabIndex = 0
        Me.txtTotalFctAno1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFct
        '
        Me.txtTotalFct.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFct.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFct.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFct.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFct.Location = New System.Drawing.Point(866, 7)
        Me.txtTotalFct.Name = "txtTotalFct"
        Me.txtTotalFct.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalFct.TabIndex = 0
        Me.txtTotalFct.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSalaAno2
        '
        Me.txtTotalSalaAno2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSalaAno2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSalaAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSalaAno2.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSalaAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSalaAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSalaAno2.Location = New System.Drawing.Point(539, 7)
        Me.txtTotalSalaAno2.Name = "txtTotalSalaAno2"
        Me.txtTotalSalaAno2.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalSalaAno2.TabIndex = 0
        Me.txtTotalSalaAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalSala
        '
        Me.txtTotalSala.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalSala.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalSala.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalSala.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalSala.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalSala.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalSala.Location = New System.Drawing.Point(757, 7)
        Me.txtTotalSala.Name = "txtTotalSala"
        Me.txtTotalSala.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalSala.TabIndex = 0
        Me.txtTotalSala.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalFctAno2
        '
        Me.txtTotalFctAno2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTotalFctAno2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtTotalFctAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalFctAno2.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
        Me.txtTotalFctAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalFctAno2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalFctAno2.Location = New System.Drawing.Point(648, 7)
        Me.txtTotalFctAno2.Name = "txtTotalFctAno2"
        Me.txtTotalFctAno2.Size = New System.Drawing.Size(110, 25)
        Me.txtTotalFctAno2.TabIndex = 0
        Me.txtTotalFctAno2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGListaFormadores
        '
        Me.DGListaFormadores.AllowDrag = False
        Me.DGListaFormadores.AllowUserToAddRows = False
        Me.DGListaFormadores.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFormadores.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFormadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFormadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaFormadores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFormadores.ColumnHeadersHeight = 26
        Me.DGListaFormadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFormador, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.dgtScroll})
        Me.DGListaFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFormadores.ItemsPerPage = 30
        Me.DGListaFormadores.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFormadores.Name = "DGListaFormadores"
        Me.DGListaFormadores.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFormadores.RowHeadersVisible = False
        Me.DGListaFormadores.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGListaFormadores.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFormadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormadores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFormadores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaFormadores.Size = New System.Drawing.Size(994, 178)
        Me.DGListaFormadores.TabIndex = 0
        Me.DGListaFormadores.UseInternalPaging = False
        '
        'dgtFormador
        '
        Me.dgtFormador.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtFormador.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtFormador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFormador.HeaderText = "Formador"
        Me.dgtFormador.MinimumWidth = 320
        Me.dgtFormador.Name = "dgtFormador"
        Me.dgtFormador.ReadOnly = True
        Me.dgtFormador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        Me.col2.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        Me.col2.DefaultCellStyle = DataGridViewCellStyle6
        Me.col2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col2.HeaderText = "Horas Sala"
        Me.col2.MinimumWidth = 105
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col2.Width = 110
        '
        'col3
        '
        Me.col3.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.col3.DefaultCellStyle = DataGridViewCellStyle7
        Me.col3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col3.HeaderText = "Horas FCT"
        Me.col3.MinimumWidth = 110
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 110
        '
        'col4
        '
        Me.col4.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        Me.col4.DefaultCellStyle = DataGridViewCellStyle8
        Me.col4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col4.HeaderText = "Horas Sala"
        Me.col4.MinimumWidth = 110
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col4.Width = 110
        '
        'col5
        '
        Me.col5.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle9
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "Horas FCT"
        Me.col5.MinimumWidth = 110
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 110
        '
        'col6
        '
        Me.col6.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.col6.DefaultCellStyle = DataGridViewCellStyle10
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "Horas Sala"
        Me.col6.MinimumWidth = 110
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 110
        '
        'col7
        '
        Me.col7.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        Me.col7.DefaultCellStyle = DataGridViewCellStyle11
        Me.col7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col7.HeaderText = "Horas FCT"
        Me.col7.MinimumWidth = 110
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 110
        '
        'dgtScroll
        '
        Me.dgtScroll.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtScroll.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtScroll.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtScroll.HeaderText = " "
        Me.dgtScroll.MinimumWidth = 18
        Me.dgtScroll.Name = "dgtScroll"
        Me.dgtScroll.ReadOnly = True
        Me.dgtScroll.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtScroll.Width = 18
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtSalaEDesd)
        Me.GroupBox4.Controls.Add(Me.txtFCT)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(244, 55)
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
        Me.txtSalaEDesd.Enabled = False
        Me.txtSalaEDesd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtSalaEDesd.Location = New System.Drawing.Point(85, 24)
        Me.txtSalaEDesd.Name = "txtSalaEDesd"
        Me.txtSalaEDesd.Size = New System.Drawing.Size(55, 20)
        Me.txtSalaEDesd.TabIndex = 0
        Me.txtSalaEDesd.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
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
        Me.txtFCT.Location = New System.Drawing.Point(181, 24)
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
        Me.Label14.Location = New System.Drawing.Point(1, 22)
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
        Me.Label15.Location = New System.Drawing.Point(147, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 23)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "FCT"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.txtTotalSalaAno1)
        Me.Panel1.Controls.Add(Me.txtTotalFctAno1)
        Me.Panel1.Controls.Add(Me.txtTotalFctAno2)
        Me.Panel1.Controls.Add(Me.txtTotalFct)
        Me.Panel1.Controls.Add(Me.txtTotalSala)
        Me.Panel1.Controls.Add(Me.txtTotalSalaAno2)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 178)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 67)
        Me.Panel1.TabIndex = 1
        '
        'TabFormadores
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DGListaFormadores)
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(994, 245)
        CType(Me.DGListaFormadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.txtFCT.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListaFormadores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtFormador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalSalaAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFctAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalSalaAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFctAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalSala As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalFct As Gizmox.WebGUI.Forms.Label
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtSalaEDesd As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtFCT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox5 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
End Class
