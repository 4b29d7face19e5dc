<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListaMontantesMeff
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.DGDocumentos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btnAbrirDoc = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.CmdAdicionarDocumento = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverDocumento = New Gizmox.WebGUI.Forms.Button()
        Me.DGMontantesMeff = New Gizmox.WebGUI.Forms.DataGridView()
        Me.col1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.CmdAdicionarMeff = New Gizmox.WebGUI.Forms.Button()
        Me.btnApagar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btEditar = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtDifPercent = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPercentagem = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTotalDesp = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblDifPercent = New Gizmox.WebGUI.Forms.Label()
        Me.lblPercentFSE = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMEFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        CType(Me.DGDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGMontantesMeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Comunicações do POPH"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGDocumentos
        '
        Me.DGDocumentos.AllowDrag = False
        Me.DGDocumentos.AllowUserToAddRows = False
        Me.DGDocumentos.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocumentos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGDocumentos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGDocumentos.BackgroundColor = System.Drawing.Color.White
        Me.DGDocumentos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGDocumentos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGDocumentos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocumentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGDocumentos.ColumnHeadersHeight = 26
        Me.DGDocumentos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.btnAbrirDoc})
        Me.DGDocumentos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGDocumentos.ItemsPerPage = 30
        Me.DGDocumentos.Location = New System.Drawing.Point(0, 25)
        Me.DGDocumentos.Name = "DGDocumentos"
        Me.DGDocumentos.ReadOnly = True
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocumentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGDocumentos.RowHeadersVisible = False
        Me.DGDocumentos.RowHeadersWidth = 50
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGDocumentos.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGDocumentos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocumentos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDocumentos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGDocumentos.Size = New System.Drawing.Size(200, 186)
        Me.DGDocumentos.TabIndex = 0
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn10.HeaderText = "Descrição"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 160
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Width = 168
        '
        'btnAbrirDoc
        '
        Me.btnAbrirDoc.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.btnAbrirDoc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.btnAbrirDoc.HeaderText = " "
        Me.btnAbrirDoc.MinimumWidth = 30
        Me.btnAbrirDoc.Name = "btnAbrirDoc"
        Me.btnAbrirDoc.ReadOnly = True
        Me.btnAbrirDoc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.btnAbrirDoc.Text = ""
        Me.btnAbrirDoc.Width = 30
        '
        'CmdAdicionarDocumento
        '
        Me.CmdAdicionarDocumento.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarDocumento.CustomStyle = "F"
        Me.CmdAdicionarDocumento.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarDocumento.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarDocumento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarDocumento.Location = New System.Drawing.Point(162, 26)
        Me.CmdAdicionarDocumento.Name = "CmdAdicionarDocumento"
        Me.CmdAdicionarDocumento.Size = New System.Drawing.Size(19, 25)
        Me.CmdAdicionarDocumento.TabIndex = 2
        Me.CmdAdicionarDocumento.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarDocumento, "Adicionar Comunicações POPH")
        '
        'CmdRemoverDocumento
        '
        Me.CmdRemoverDocumento.BackColor = System.Drawing.Color.White
        Me.CmdRemoverDocumento.CustomStyle = "F"
        Me.CmdRemoverDocumento.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverDocumento.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdRemoverDocumento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverDocumento.Location = New System.Drawing.Point(181, 26)
        Me.CmdRemoverDocumento.Name = "CmdRemoverDocumento"
        Me.CmdRemoverDocumento.Size = New System.Drawing.Size(19, 25)
        Me.CmdRemoverDocumento.TabIndex = 2
        Me.CmdRemoverDocumento.Text = "X"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverDocumento, "Apagar Comunicação POPH")
        '
        'DGMontantesMeff
        '
        Me.DGMontantesMeff.AllowDrag = False
        Me.DGMontantesMeff.AllowDragTargetsPropagation = False
        Me.DGMontantesMeff.AllowUserToAddRows = False
        Me.DGMontantesMeff.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesMeff.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGMontantesMeff.BackgroundColor = System.Drawing.Color.White
        Me.DGMontantesMeff.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGMontantesMeff.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGMontantesMeff.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesMeff.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMontantesMeff.ColumnHeadersHeight = 26
        Me.DGMontantesMeff.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.col1})
        Me.DGMontantesMeff.CustomTemplate = "BothScroolBars"
        Me.DGMontantesMeff.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGMontantesMeff.ItemsPerPage = 50
        Me.DGMontantesMeff.Location = New System.Drawing.Point(0, 0)
        Me.DGMontantesMeff.Name = "DGMontantesMeff"
        Me.DGMontantesMeff.ReadOnly = True
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesMeff.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMontantesMeff.RowHeadersVisible = False
        Me.DGMontantesMeff.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGMontantesMeff.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMontantesMeff.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesMeff.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGMontantesMeff.Size = New System.Drawing.Size(772, 341)
        Me.DGMontantesMeff.TabIndex = 0
        '
        'col1
        '
        Me.col1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.col1.DefaultCellStyle = DataGridViewCellStyle4
        Me.col1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.col1.Frozen = True
        Me.col1.HeaderText = "Rubricas / MEFF"
        Me.col1.MinimumWidth = 242
        Me.col1.Name = "col1"
        Me.col1.ReadOnly = True
        Me.col1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.col1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col1.Width = 242
        '
        'CmdAdicionarMeff
        '
        Me.CmdAdicionarMeff.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarMeff.CustomStyle = "F"
        Me.CmdAdicionarMeff.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarMeff.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarMeff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarMeff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarMeff.Location = New System.Drawing.Point(196, 2)
        Me.CmdAdicionarMeff.Name = "CmdAdicionarMeff"
        Me.CmdAdicionarMeff.Size = New System.Drawing.Size(23, 25)
        Me.CmdAdicionarMeff.TabIndex = 2
        Me.CmdAdicionarMeff.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarMeff, "Adicionar MEFF")
        '
        'btnApagar
        '
        Me.btnApagar.BackColor = System.Drawing.Color.White
        Me.btnApagar.CustomStyle = "F"
        Me.btnApagar.CustomTemplate = "BtApagar_Style"
        Me.btnApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnApagar.Location = New System.Drawing.Point(218, 2)
        Me.btnApagar.Name = "btnApagar"
        Me.btnApagar.Size = New System.Drawing.Size(23, 25)
        Me.btnApagar.TabIndex = 2
        Me.btnApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnApagar, "Apagar MEFF")
        '
        'btEditar
        '
        Me.btEditar.BackColor = System.Drawing.Color.White
        Me.btEditar.CustomStyle = "F"
        Me.btEditar.CustomTemplate = "BtEditar_Style"
        Me.btEditar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEditar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEditar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btEditar.Location = New System.Drawing.Point(173, 2)
        Me.btEditar.Name = "btEditar"
        Me.btEditar.Size = New System.Drawing.Size(23, 25)
        Me.btEditar.TabIndex = 2
        Me.btEditar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btEditar, "Marcar MEFF como submetido")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtDifPercent)
        Me.GroupBox1.Controls.Add(Me.txtPercentagem)
        Me.GroupBox1.Controls.Add(Me.txtTotalDesp)
        Me.GroupBox1.Controls.Add(Me.lblDifPercent)
        Me.GroupBox1.Controls.Add(Me.lblPercentFSE)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbMEFF)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(0, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 130)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'txtDifPercent
        '
        Me.txtDifPercent.AllowDrag = False
        Me.txtDifPercent.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDifPercent.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDifPercent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDifPercent.Location = New System.Drawing.Point(113, 99)
        Me.txtDifPercent.Name = "txtDifPercent"
        Me.txtDifPercent.ReadOnly = True
        Me.txtDifPercent.Size = New System.Drawing.Size(70, 20)
        Me.txtDifPercent.TabIndex = 5
        Me.txtDifPercent.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtPercentagem
        '
        Me.txtPercentagem.AllowDrag = False
        Me.txtPercentagem.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPercentagem.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercentagem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtPercentagem.Location = New System.Drawing.Point(113, 74)
        Me.txtPercentagem.Name = "txtPercentagem"
        Me.txtPercentagem.ReadOnly = True
        Me.txtPercentagem.Size = New System.Drawing.Size(70, 20)
        Me.txtPercentagem.TabIndex = 5
        Me.txtPercentagem.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtTotalDesp
        '
        Me.txtTotalDesp.AllowDrag = False
        Me.txtTotalDesp.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTotalDesp.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTotalDesp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTotalDesp.Location = New System.Drawing.Point(113, 48)
        Me.txtTotalDesp.Name = "txtTotalDesp"
        Me.txtTotalDesp.ReadOnly = True
        Me.txtTotalDesp.Size = New System.Drawing.Size(70, 20)
        Me.txtTotalDesp.TabIndex = 5
        Me.txtTotalDesp.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblDifPercent
        '
        Me.lblDifPercent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDifPercent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblDifPercent.Location = New System.Drawing.Point(3, 96)
        Me.lblDifPercent.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.lblDifPercent.Name = "lblDifPercent"
        Me.lblDifPercent.Size = New System.Drawing.Size(99, 23)
        Me.lblDifPercent.TabIndex = 3
        Me.lblDifPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentFSE
        '
        Me.lblPercentFSE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentFSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblPercentFSE.Location = New System.Drawing.Point(3, 71)
        Me.lblPercentFSE.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.lblPercentFSE.Name = "lblPercentFSE"
        Me.lblPercentFSE.Size = New System.Drawing.Size(99, 23)
        Me.lblPercentFSE.TabIndex = 3
        Me.lblPercentFSE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 45)
        Me.Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Total Desp."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMEFF
        '
        Me.cmbMEFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMEFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbMEFF.Location = New System.Drawing.Point(70, 18)
        Me.cmbMEFF.Name = "cmbMEFF"
        Me.cmbMEFF.Size = New System.Drawing.Size(113, 21)
        Me.cmbMEFF.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 16)
        Me.Label1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "MEFF"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmdAdicionarDocumento)
        Me.Panel1.Controls.Add(Me.CmdRemoverDocumento)
        Me.Panel1.Controls.Add(Me.DGDocumentos)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(792, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 341)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DGMontantesMeff)
        Me.Panel2.Controls.Add(Me.btnApagar)
        Me.Panel2.Controls.Add(Me.btEditar)
        Me.Panel2.Controls.Add(Me.CmdAdicionarMeff)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(772, 341)
        Me.Panel2.TabIndex = 7
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(992, 341)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'ListaMontantesMeff
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(992, 341)
        CType(Me.DGDocumentos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGMontantesMeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DGDocumentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdAdicionarDocumento As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRemoverDocumento As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGMontantesMeff As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents col1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdAdicionarMeff As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnAbrirDoc As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblDifPercent As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblPercentFSE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMEFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDifPercent As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPercentagem As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTotalDesp As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btEditar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
End Class
