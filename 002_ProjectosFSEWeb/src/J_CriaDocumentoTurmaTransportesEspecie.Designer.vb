<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurmaTransportesEspecie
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
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGTransportes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.txtValor = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFornecedor = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmdProcuraRDF = New Gizmox.WebGUI.Forms.Button()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.PASemGestRec = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNDoc = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.btCC = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.lblTotal = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGTransportes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PASemGestRec.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGTransportes
        '
        Me.DGTransportes.AllowDrag = False
        Me.DGTransportes.AllowUserToAddRows = False
        Me.DGTransportes.AllowUserToDeleteRows = False
        Me.DGTransportes.AllowUserToResizeColumns = False
        Me.DGTransportes.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTransportes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGTransportes.BackgroundColor = System.Drawing.Color.White
        Me.DGTransportes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGTransportes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTransportes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGTransportes.ColumnHeadersHeight = 26
        Me.DGTransportes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtValor, Me.DataGridViewTextBoxColumn3})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DGTransportes, 6)
        Me.DGTransportes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGTransportes.Location = New System.Drawing.Point(0, 50)
        Me.DGTransportes.Name = "DGTransportes"
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTransportes.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGTransportes.RowHeadersVisible = False
        Me.DGTransportes.RowHeadersWidth = 50
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGTransportes.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGTransportes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTransportes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTransportes.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGTransportes.Size = New System.Drawing.Size(590, 299)
        Me.DGTransportes.TabIndex = 0
        Me.DGTransportes.UseInternalPaging = False
        '
        'dgtProcesso
        '
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 76
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtValor
        '
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.NullValue = Nothing
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = " "
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 18
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(60, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(470, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Fornecedor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(530, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Valor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValor
        '
        Me.txtValor.AllowDrag = False
        Me.txtValor.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtValor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtValor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtValor, 2)
        Me.txtValor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtValor.Location = New System.Drawing.Point(533, 28)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.ReadOnly = True
        Me.txtValor.Size = New System.Drawing.Size(54, 19)
        Me.txtValor.TabIndex = 4
        Me.txtValor.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'txtFornecedor
        '
        Me.txtFornecedor.AllowDrag = False
        Me.txtFornecedor.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFornecedor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtFornecedor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtFornecedor, 2)
        Me.txtFornecedor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtFornecedor.Location = New System.Drawing.Point(63, 28)
        Me.txtFornecedor.Name = "txtFornecedor"
        Me.txtFornecedor.ReadOnly = True
        Me.txtFornecedor.Size = New System.Drawing.Size(464, 19)
        Me.txtFornecedor.TabIndex = 4
        '
        'cmdProcuraRDF
        '
        Me.cmdProcuraRDF.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdProcuraRDF.BackColor = System.Drawing.Color.White
        Me.cmdProcuraRDF.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.cmdProcuraRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdProcuraRDF.Location = New System.Drawing.Point(33, 25)
        Me.cmdProcuraRDF.Name = "cmdProcuraRDF"
        Me.cmdProcuraRDF.Size = New System.Drawing.Size(27, 23)
        Me.cmdProcuraRDF.TabIndex = 0
        Me.cmdProcuraRDF.Text = "RDF"
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(560, 349)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'PASemGestRec
        '
        Me.PASemGestRec.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.TableLayoutPanel1.SetColumnSpan(Me.PASemGestRec, 3)
        Me.PASemGestRec.Controls.Add(Me.txtNDoc)
        Me.PASemGestRec.Controls.Add(Me.Label3)
        Me.PASemGestRec.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PASemGestRec.Location = New System.Drawing.Point(0, 349)
        Me.PASemGestRec.Name = "PASemGestRec"
        Me.PASemGestRec.Size = New System.Drawing.Size(295, 30)
        Me.PASemGestRec.TabIndex = 13
        Me.PASemGestRec.Visible = False
        '
        'txtNDoc
        '
        Me.txtNDoc.AllowDrag = False
        Me.txtNDoc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNDoc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNDoc.Location = New System.Drawing.Point(68, 4)
        Me.txtNDoc.Name = "txtNDoc"
        Me.txtNDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtNDoc.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(13, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nº Doc."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btCC
        '
        Me.btCC.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btCC.BackColor = System.Drawing.Color.White
        Me.btCC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btCC.Location = New System.Drawing.Point(3, 25)
        Me.btCC.Name = "btCC"
        Me.btCC.Size = New System.Drawing.Size(27, 23)
        Me.btCC.TabIndex = 0
        Me.btCC.Text = "CC"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtFornecedor, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PASemGestRec, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdProcuraRDF, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btCC, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtValor, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGTransportes, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTotal, 3, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 379)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'lblTotal
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblTotal, 2)
        Me.lblTotal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lblTotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(295, 349)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lblTotal.Size = New System.Drawing.Size(265, 30)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "Total: "
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label5.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.Label5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(590, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Detalhe"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(590, 25)
        Me.Panel2.TabIndex = 12
        '
        'J_CriaDocumentoTurmaTransportesEspecie
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(610, 424)
        CType(Me.DGTransportes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PASemGestRec.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGTransportes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtFornecedor As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmdProcuraRDF As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btCC As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PASemGestRec As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtNDoc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents lblTotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
End Class
