Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormandos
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
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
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
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.CmdAdicionarFormando = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaFormandos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtFormando = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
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
        Me.dgtScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotal = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.txtHorasPraticas = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtHorasLeccionadas = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtHSala1P = New Gizmox.WebGUI.Forms.TextBox()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        CType(Me.DGListaFormandos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel1.Controls.Add(Me.btApagar)
        Panel1.Controls.Add(Me.CmdAdicionarFormando)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(889, 25)
        Panel1.TabIndex = 0
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomStyle = "F"
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.btApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btApagar.Location = New System.Drawing.Point(25, 0)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(25, 25)
        Me.btApagar.TabIndex = 0
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Registo Aluno")
        '
        'CmdAdicionarFormando
        '
        Me.CmdAdicionarFormando.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarFormando.CustomStyle = "F"
        Me.CmdAdicionarFormando.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarFormando.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.CmdAdicionarFormando.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarFormando.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarFormando.Location = New System.Drawing.Point(0, 0)
        Me.CmdAdicionarFormando.Name = "CmdAdicionarFormando"
        Me.CmdAdicionarFormando.Size = New System.Drawing.Size(25, 25)
        Me.CmdAdicionarFormando.TabIndex = 2
        Me.CmdAdicionarFormando.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarFormando, "Adicionar Formando")
        Me.CmdAdicionarFormando.Visible = False
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(Me.DGListaFormandos)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(0, 29)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(889, 130)
        Panel2.TabIndex = 0
        '
        'DGListaFormandos
        '
        Me.DGListaFormandos.AllowDrag = False
        Me.DGListaFormandos.AllowUserToAddRows = False
        Me.DGListaFormandos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormandos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaFormandos.BackgroundColor = System.Drawing.Color.White
        Me.DGListaFormandos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGListaFormandos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.DGListaFormandos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormandos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFormandos.ColumnHeadersHeight = 26
        Me.DGListaFormandos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFormando, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.col10, Me.col11, Me.col12, Me.dgtScroll})
        Me.DGListaFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFormandos.ItemsPerPage = 30
        Me.DGListaFormandos.Location = New System.Drawing.Point(0, 0)
        Me.DGListaFormandos.Name = "DGListaFormandos"
        Me.DGListaFormandos.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormandos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGListaFormandos.RowHeadersVisible = False
        Me.DGListaFormandos.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGListaFormandos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGListaFormandos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaFormandos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaFormandos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaFormandos.Size = New System.Drawing.Size(889, 130)
        Me.DGListaFormandos.TabIndex = 0
        Me.DGListaFormandos.UseInternalPaging = False
        '
        'dgtFormando
        '
        Me.dgtFormando.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtFormando.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtFormando.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFormando.HeaderText = "Formando"
        Me.dgtFormando.MinimumWidth = 256
        Me.dgtFormando.Name = "dgtFormando"
        Me.dgtFormando.ReadOnly = True
        Me.dgtFormando.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'col2
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col2.DefaultCellStyle = DataGridViewCellStyle6
        Me.col2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col2.HeaderText = "Situação"
        Me.col2.MinimumWidth = 75
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col2.Width = 75
        '
        'col3
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.col3.DefaultCellStyle = DataGridViewCellStyle7
        Me.col3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col3.HeaderText = "H. Sala"
        Me.col3.MinimumWidth = 65
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 65
        '
        'col4
        '
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        Me.col4.DefaultCellStyle = DataGridViewCellStyle8
        Me.col4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col4.HeaderText = "H. FCT"
        Me.col4.MinimumWidth = 65
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col4.Width = 65
        '
        'col5
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle9
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "Dias Sala"
        Me.col5.MinimumWidth = 65
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 65
        '
        'col6
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.col6.DefaultCellStyle = DataGridViewCellStyle10
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "Dias FCT"
        Me.col6.MinimumWidth = 65
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 65
        '
        'col7
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.NullValue = Nothing
        Me.col7.DefaultCellStyle = DataGridViewCellStyle11
        Me.col7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col7.HeaderText = "H. Sala"
        Me.col7.MinimumWidth = 65
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 65
        '
        'col8
        '
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.NullValue = Nothing
        Me.col8.DefaultCellStyle = DataGridViewCellStyle12
        Me.col8.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col8.HeaderText = "H. FCT"
        Me.col8.MinimumWidth = 65
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        Me.col8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col8.Width = 65
        '
        'col9
        '
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.col9.DefaultCellStyle = DataGridViewCellStyle13
        Me.col9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col9.HeaderText = "Dias Sala"
        Me.col9.MinimumWidth = 65
        Me.col9.Name = "col9"
        Me.col9.ReadOnly = True
        Me.col9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col9.Width = 65
        '
        'col10
        '
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.NullValue = Nothing
        Me.col10.DefaultCellStyle = DataGridViewCellStyle14
        Me.col10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col10.HeaderText = "Dias FCT"
        Me.col10.MinimumWidth = 65
        Me.col10.Name = "col10"
        Me.col10.ReadOnly = True
        Me.col10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col10.Width = 65
        '
        'col11
        '
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        Me.col11.DefaultCellStyle = DataGridViewCellStyle15
        Me.col11.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col11.HeaderText = "Horas"
        Me.col11.MinimumWidth = 65
        Me.col11.Name = "col11"
        Me.col11.ReadOnly = True
        Me.col11.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col11.Width = 65
        '
        'col12
        '
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        Me.col12.DefaultCellStyle = DataGridViewCellStyle16
        Me.col12.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col12.HeaderText = "Dias"
        Me.col12.MinimumWidth = 65
        Me.col12.Name = "col12"
        Me.col12.ReadOnly = True
        Me.col12.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col12.Width = 65
        '
        'dgtScroll
        '
        Me.dgtScroll.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtScroll.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtScroll.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtScroll.HeaderText = " "
        Me.dgtScroll.MinimumWidth = 16
        Me.dgtScroll.Name = "dgtScroll"
        Me.dgtScroll.ReadOnly = True
        Me.dgtScroll.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtScroll.Width = 18
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = False
        Me.txtTotal.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotal.Location = New System.Drawing.Point(338, 5)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(3, 5, 3, 3)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(55, 20)
        Me.txtTotal.TabIndex = 0
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(319, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 28)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHorasPraticas
        '
        Me.txtHorasPraticas.AllowDrag = False
        Me.txtHorasPraticas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtHorasPraticas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasPraticas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtHorasPraticas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtHorasPraticas.Location = New System.Drawing.Point(261, 5)
        Me.txtHorasPraticas.Margin = New Gizmox.WebGUI.Forms.Padding(3, 5, 3, 3)
        Me.txtHorasPraticas.Name = "txtHorasPraticas"
        Me.txtHorasPraticas.ReadOnly = True
        Me.txtHorasPraticas.Size = New System.Drawing.Size(55, 20)
        Me.txtHorasPraticas.TabIndex = 0
        Me.txtHorasPraticas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(157, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 28)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "T"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHorasLeccionadas
        '
        Me.txtHorasLeccionadas.AllowDrag = False
        Me.txtHorasLeccionadas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtHorasLeccionadas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasLeccionadas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.txtHorasLeccionadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtHorasLeccionadas.Location = New System.Drawing.Point(174, 5)
        Me.txtHorasLeccionadas.Margin = New Gizmox.WebGUI.Forms.Padding(3, 5, 3, 3)
        Me.txtHorasLeccionadas.Name = "txtHorasLeccionadas"
        Me.txtHorasLeccionadas.ReadOnly = True
        Me.txtHorasLeccionadas.Size = New System.Drawing.Size(55, 20)
        Me.txtHorasLeccionadas.TabIndex = 0
        Me.txtHorasLeccionadas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 0)
        Me.Label3.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 28)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Total Horas Leccionadas:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(232, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "+ P"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHSala1P
        '
        Me.txtHSala1P.AllowDrag = False
        Me.txtHSala1P.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtHSala1P.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHSala1P.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtHSala1P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtHSala1P.Location = New System.Drawing.Point(209, 40)
        Me.txtHSala1P.Name = "txtHSala1P"
        Me.txtHSala1P.ReadOnly = True
        Me.txtHSala1P.Size = New System.Drawing.Size(55, 20)
        Me.txtHSala1P.TabIndex = 0
        Me.txtHSala1P.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtHorasLeccionadas)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtHorasPraticas)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtTotal)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 159)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(889, 36)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'TabFormandos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Size = New System.Drawing.Size(889, 195)
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        CType(Me.DGListaFormandos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGListaFormandos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtFormando As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col8 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col9 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdAdicionarFormando As Gizmox.WebGUI.Forms.Button
    Friend WithEvents col11 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col12 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtHSala1P As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtHorasPraticas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasLeccionadas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
