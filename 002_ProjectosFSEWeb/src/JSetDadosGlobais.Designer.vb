<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSetDadosGlobais
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.ckb = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtNDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtForncedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbSubRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.txtRDF = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataLancamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoDespesa = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoPagamento = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTipoDocumentoPagamento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataDocumentoDespesa = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataDocumentoPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.ckbAll = New Gizmox.WebGUI.Forms.CheckBox()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mês"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DG
        '
        Me.DG.AllowDrag = False
        Me.DG.AllowUserToAddRows = False
        Me.DG.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DG.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.ckb, Me.dgtNDoc, Me.dgtData, Me.dgtForncedor, Me.dgtValor})
        Me.DG.Location = New System.Drawing.Point(9, 52)
        Me.DG.Name = "DG"
        Me.DG.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DG.Size = New System.Drawing.Size(681, 308)
        Me.DG.TabIndex = 1
        Me.DG.UseInternalPaging = False
        '
        'ckb
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        Me.ckb.DefaultCellStyle = DataGridViewCellStyle1
        Me.ckb.HeaderText = " "
        Me.ckb.Name = "ckb"
        Me.ckb.Width = 30
        '
        'dgtNDoc
        '
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNDoc.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNDoc.HeaderText = "N.º Doc."
        Me.dgtNDoc.Name = "dgtNDoc"
        Me.dgtNDoc.ReadOnly = True
        '
        'dgtData
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtData.HeaderText = "Data Doc."
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        '
        'dgtForncedor
        '
        Me.dgtForncedor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtForncedor.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtForncedor.HeaderText = "Forncedor"
        Me.dgtForncedor.Name = "dgtForncedor"
        Me.dgtForncedor.ReadOnly = True
        '
        'dgtValor
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbMes)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbSubRubrica)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(699, 25)
        Me.FlowLayoutPanel1.TabIndex = 4
        '
        'cmbMes
        '
        Me.cmbMes.AllowDrag = False
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.FormattingEnabled = True
        Me.cmbMes.Location = New System.Drawing.Point(50, 0)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(155, 21)
        Me.cmbMes.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(205, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Sub Rubrica"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSubRubrica
        '
        Me.cmbSubRubrica.AllowDrag = False
        Me.cmbSubRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubRubrica.FormattingEnabled = True
        Me.cmbSubRubrica.Location = New System.Drawing.Point(305, 0)
        Me.cmbSubRubrica.Name = "cmbSubRubrica"
        Me.cmbSubRubrica.Size = New System.Drawing.Size(298, 21)
        Me.cmbSubRubrica.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.CustomStyle = "F"
        Me.Button1.CustomTemplate = "BtSoTexto"
        Me.Button1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(613, 0)
        Me.Button1.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Procurar"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.btnGuardar)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtRDF)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtDataLancamento)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroDocumentoDespesa)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtNumeroDocumentoPagamento)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbTipoDocumentoPagamento)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtDataDocumentoDespesa)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtDataDocumentoPagamento)
        Me.FlowLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 365)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(699, 92)
        Me.FlowLayoutPanel2.TabIndex = 5
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(667, 57)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        '
        'Label4
        '
        Me.Label4.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nº Doc. RDF"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRDF
        '
        Me.txtRDF.AllowDrag = False
        Me.txtRDF.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtRDF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtRDF.Location = New System.Drawing.Point(128, 6)
        Me.txtRDF.Name = "txtRDF"
        Me.txtRDF.Size = New System.Drawing.Size(100, 20)
        Me.txtRDF.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(231, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Data Lançamento"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataLancamento
        '
        Me.txtDataLancamento.AllowDrag = False
        Me.txtDataLancamento.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtDataLancamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataLancamento.CustomStyle = "Masked"
        Me.txtDataLancamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataLancamento.Location = New System.Drawing.Point(359, 6)
        Me.txtDataLancamento.Mask = "##-##-####"
        Me.txtDataLancamento.Name = "txtDataLancamento"
        Me.txtDataLancamento.Size = New System.Drawing.Size(100, 20)
        Me.txtDataLancamento.TabIndex = 0
        Me.txtDataLancamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(462, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nº Doc. Despesa"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoDespesa
        '
        Me.txtNumeroDocumentoDespesa.AllowDrag = False
        Me.txtNumeroDocumentoDespesa.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtNumeroDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoDespesa.Location = New System.Drawing.Point(590, 6)
        Me.txtNumeroDocumentoDespesa.Name = "txtNumeroDocumentoDespesa"
        Me.txtNumeroDocumentoDespesa.Size = New System.Drawing.Size(100, 20)
        Me.txtNumeroDocumentoDespesa.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(0, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Nº Doc. Pagamento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoPagamento
        '
        Me.txtNumeroDocumentoPagamento.AllowDrag = False
        Me.txtNumeroDocumentoPagamento.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtNumeroDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtNumeroDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoPagamento.Location = New System.Drawing.Point(128, 32)
        Me.txtNumeroDocumentoPagamento.Name = "txtNumeroDocumentoPagamento"
        Me.txtNumeroDocumentoPagamento.Size = New System.Drawing.Size(100, 20)
        Me.txtNumeroDocumentoPagamento.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(231, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Tipo Doc. Pagamento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipoDocumentoPagamento
        '
        Me.cmbTipoDocumentoPagamento.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.cmbTipoDocumentoPagamento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumentoPagamento.DropDownWidth = 150
        Me.cmbTipoDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipoDocumentoPagamento.Location = New System.Drawing.Point(359, 29)
        Me.cmbTipoDocumentoPagamento.Name = "cmbTipoDocumentoPagamento"
        Me.cmbTipoDocumentoPagamento.Size = New System.Drawing.Size(100, 21)
        Me.cmbTipoDocumentoPagamento.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label8.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(462, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data Doc. Despesa"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataDocumentoDespesa
        '
        Me.txtDataDocumentoDespesa.AllowDrag = False
        Me.txtDataDocumentoDespesa.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtDataDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataDocumentoDespesa.CustomStyle = "Masked"
        Me.txtDataDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoDespesa.Location = New System.Drawing.Point(590, 32)
        Me.txtDataDocumentoDespesa.Mask = "##-##-####"
        Me.txtDataDocumentoDespesa.Name = "txtDataDocumentoDespesa"
        Me.txtDataDocumentoDespesa.Size = New System.Drawing.Size(100, 20)
        Me.txtDataDocumentoDespesa.TabIndex = 0
        Me.txtDataDocumentoDespesa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray), Gizmox.WebGUI.Forms.BorderColor)
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(0, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Data Doc. Pagamento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataDocumentoPagamento
        '
        Me.txtDataDocumentoPagamento.AllowDrag = False
        Me.txtDataDocumentoPagamento.BorderColor = CType(New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray), Gizmox.WebGUI.Forms.BorderColor)
        Me.txtDataDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDataDocumentoPagamento.CustomStyle = "Masked"
        Me.txtDataDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoPagamento.Location = New System.Drawing.Point(128, 58)
        Me.txtDataDocumentoPagamento.Mask = "##-##-####"
        Me.txtDataDocumentoPagamento.Name = "txtDataDocumentoPagamento"
        Me.txtDataDocumentoPagamento.Size = New System.Drawing.Size(100, 20)
        Me.txtDataDocumentoPagamento.TabIndex = 0
        Me.txtDataDocumentoPagamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbAll
        '
        Me.ckbAll.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbAll.Location = New System.Drawing.Point(9, 34)
        Me.ckbAll.Name = "ckbAll"
        Me.ckbAll.Size = New System.Drawing.Size(314, 18)
        Me.ckbAll.TabIndex = 6
        Me.ckbAll.Text = "Selecionar todas as linhas"
        '
        'JSetDadosGlobais
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ckbAll)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.DG)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.Top = 5
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.Size = New System.Drawing.Size(699, 457)
        Me.Text = "Dados contabilísticos"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtRDF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataLancamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoDespesa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoPagamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoDocumentoPagamento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataDocumentoDespesa As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataDocumentoPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtForncedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ckb As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ckbAll As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbSubRubrica As Gizmox.WebGUI.Forms.ComboBox
End Class
