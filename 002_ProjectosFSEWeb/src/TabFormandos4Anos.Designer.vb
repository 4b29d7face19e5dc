<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabFormandos4Anos
    Inherits MilaLia.Core.Web.UserControlBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Gerenciador de Componentes do Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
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
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.CmdAdicionarFormando = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtHorasLeccionadas = New Gizmox.WebGUI.Forms.TextBox()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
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
        Me.col13 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col14 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col15 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col16 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col17 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col18 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col19 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col20 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col11 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.col12 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtScroll = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGListaFormandos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdAdicionarFormando
        '
        Me.CmdAdicionarFormando.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarFormando.CustomStyle = "F"
        Me.CmdAdicionarFormando.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarFormando.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.CmdAdicionarFormando.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarFormando.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarFormando.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarFormando.Location = New System.Drawing.Point(23, 0)
        Me.CmdAdicionarFormando.Name = "CmdAdicionarFormando"
        Me.CmdAdicionarFormando.Size = New System.Drawing.Size(25, 25)
        Me.CmdAdicionarFormando.TabIndex = 2
        Me.CmdAdicionarFormando.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarFormando, "Adicionar Formando")
        Me.CmdAdicionarFormando.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.GroupBox4.Controls.Add(Me.txtHorasLeccionadas)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 49)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Total Horas Leccionadas"
        '
        'txtHorasLeccionadas
        '
        Me.txtHorasLeccionadas.AllowDrag = False
        Me.txtHorasLeccionadas.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtHorasLeccionadas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtHorasLeccionadas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtHorasLeccionadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtHorasLeccionadas.Location = New System.Drawing.Point(53, 20)
        Me.txtHorasLeccionadas.Name = "txtHorasLeccionadas"
        Me.txtHorasLeccionadas.Size = New System.Drawing.Size(55, 20)
        Me.txtHorasLeccionadas.TabIndex = 0
        Me.txtHorasLeccionadas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomStyle = "F"
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btApagar.Location = New System.Drawing.Point(0, 0)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(25, 25)
        Me.btApagar.TabIndex = 0
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Registo Aluno")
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
        Me.DGListaFormandos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGListaFormandos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.CustomNoHorizontalLines
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaFormandos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListaFormandos.ColumnHeadersHeight = 35
        Me.DGListaFormandos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtFormando, Me.col2, Me.col3, Me.col4, Me.col5, Me.col6, Me.col7, Me.col8, Me.col9, Me.col10, Me.col13, Me.col14, Me.col15, Me.col16, Me.col17, Me.col18, Me.col19, Me.col20, Me.col11, Me.col12, Me.dgtScroll})
        Me.DGListaFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGListaFormandos.ItemsPerPage = 30
        Me.DGListaFormandos.Location = New System.Drawing.Point(0, 25)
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
        Me.DGListaFormandos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Horizontal
        Me.DGListaFormandos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGListaFormandos.Size = New System.Drawing.Size(994, 65)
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
        Me.dgtFormando.MinimumWidth = 170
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
        Me.col2.MinimumWidth = 65
        Me.col2.Name = "col2"
        Me.col2.ReadOnly = True
        Me.col2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col2.Width = 65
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
        Me.col3.MinimumWidth = 45
        Me.col3.Name = "col3"
        Me.col3.ReadOnly = True
        Me.col3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col3.Width = 45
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
        Me.col4.MinimumWidth = 45
        Me.col4.Name = "col4"
        Me.col4.ReadOnly = True
        Me.col4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col4.Width = 45
        '
        'col5
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.col5.DefaultCellStyle = DataGridViewCellStyle9
        Me.col5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col5.HeaderText = "D. Sala"
        Me.col5.MinimumWidth = 35
        Me.col5.Name = "col5"
        Me.col5.ReadOnly = True
        Me.col5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col5.Width = 35
        '
        'col6
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col6.DefaultCellStyle = DataGridViewCellStyle10
        Me.col6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col6.HeaderText = "D. FCT"
        Me.col6.MinimumWidth = 35
        Me.col6.Name = "col6"
        Me.col6.ReadOnly = True
        Me.col6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col6.Width = 35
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
        Me.col7.MinimumWidth = 45
        Me.col7.Name = "col7"
        Me.col7.ReadOnly = True
        Me.col7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col7.Width = 45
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
        Me.col8.MinimumWidth = 45
        Me.col8.Name = "col8"
        Me.col8.ReadOnly = True
        Me.col8.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col8.Width = 45
        '
        'col9
        '
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.NullValue = Nothing
        Me.col9.DefaultCellStyle = DataGridViewCellStyle13
        Me.col9.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col9.HeaderText = "D. Sala"
        Me.col9.MinimumWidth = 35
        Me.col9.Name = "col9"
        Me.col9.ReadOnly = True
        Me.col9.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col9.Width = 35
        '
        'col10
        '
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.NullValue = Nothing
        Me.col10.DefaultCellStyle = DataGridViewCellStyle14
        Me.col10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col10.HeaderText = "D. FCT"
        Me.col10.MinimumWidth = 35
        Me.col10.Name = "col10"
        Me.col10.ReadOnly = True
        Me.col10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col10.Width = 35
        '
        'col13
        '
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.NullValue = Nothing
        Me.col13.DefaultCellStyle = DataGridViewCellStyle15
        Me.col13.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col13.HeaderText = "H. Sala"
        Me.col13.MinimumWidth = 45
        Me.col13.Name = "col13"
        Me.col13.ReadOnly = True
        Me.col13.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col13.Width = 45
        '
        'col14
        '
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.NullValue = Nothing
        Me.col14.DefaultCellStyle = DataGridViewCellStyle16
        Me.col14.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col14.HeaderText = "H. FCT"
        Me.col14.MinimumWidth = 45
        Me.col14.Name = "col14"
        Me.col14.ReadOnly = True
        Me.col14.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col14.Width = 45
        '
        'col15
        '
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col15.DefaultCellStyle = DataGridViewCellStyle17
        Me.col15.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col15.HeaderText = "D. Sala"
        Me.col15.MinimumWidth = 35
        Me.col15.Name = "col15"
        Me.col15.ReadOnly = True
        Me.col15.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col15.Width = 35
        '
        'col16
        '
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col16.DefaultCellStyle = DataGridViewCellStyle18
        Me.col16.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col16.HeaderText = "D. FCT"
        Me.col16.MinimumWidth = 35
        Me.col16.Name = "col16"
        Me.col16.ReadOnly = True
        Me.col16.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col16.Width = 35
        '
        'col17
        '
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col17.DefaultCellStyle = DataGridViewCellStyle19
        Me.col17.HeaderText = "H. Sala"
        Me.col17.MinimumWidth = 45
        Me.col17.Name = "col17"
        Me.col17.ReadOnly = True
        Me.col17.Width = 45
        '
        'col18
        '
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col18.DefaultCellStyle = DataGridViewCellStyle20
        Me.col18.HeaderText = "H. FCT"
        Me.col18.MinimumWidth = 45
        Me.col18.Name = "col18"
        Me.col18.ReadOnly = True
        Me.col18.Width = 45
        '
        'col19
        '
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col19.DefaultCellStyle = DataGridViewCellStyle21
        Me.col19.HeaderText = "D. Sala"
        Me.col19.MinimumWidth = 35
        Me.col19.Name = "col19"
        Me.col19.ReadOnly = True
        Me.col19.Width = 35
        '
        'col20
        '
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.col20.DefaultCellStyle = DataGridViewCellStyle22
        Me.col20.HeaderText = "D. FCT"
        Me.col20.MinimumWidth = 35
        Me.col20.Name = "col20"
        Me.col20.ReadOnly = True
        Me.col20.Width = 35
        '
        'col11
        '
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.NullValue = Nothing
        Me.col11.DefaultCellStyle = DataGridViewCellStyle23
        Me.col11.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col11.HeaderText = "Horas"
        Me.col11.MinimumWidth = 50
        Me.col11.Name = "col11"
        Me.col11.ReadOnly = True
        Me.col11.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col11.Width = 50
        '
        'col12
        '
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.NullValue = Nothing
        Me.col12.DefaultCellStyle = DataGridViewCellStyle24
        Me.col12.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col12.HeaderText = "Dias"
        Me.col12.MinimumWidth = 50
        Me.col12.Name = "col12"
        Me.col12.ReadOnly = True
        Me.col12.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col12.Width = 50
        '
        'dgtScroll
        '
        Me.dgtScroll.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtScroll.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtScroll.HeaderText = " "
        Me.dgtScroll.MinimumWidth = 20
        Me.dgtScroll.Name = "dgtScroll"
        Me.dgtScroll.ReadOnly = True
        Me.dgtScroll.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtScroll.Width = 20
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 60)
        Me.Panel1.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CmdAdicionarFormando)
        Me.Panel2.Controls.Add(Me.btApagar)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 25)
        Me.Panel2.TabIndex = 3
        '
        'TabFormandos4Anos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DGListaFormandos)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(994, 150)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGListaFormandos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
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
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtHorasLeccionadas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtScroll As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col13 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col14 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col15 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col16 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents col17 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col18 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col19 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col20 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
End Class
