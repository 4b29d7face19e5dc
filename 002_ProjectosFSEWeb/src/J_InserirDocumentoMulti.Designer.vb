<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_InserirDocumentoMulti
    Inherits MilaLia.Core.Web.FormBase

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
        Me.Label13 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoRDF = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbSubRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmdProcuraRDF = New Gizmox.WebGUI.Forms.Button()
        Me.txtPercentagemImputacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label36 = New Gizmox.WebGUI.Forms.Label()
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNRDF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFornecedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNDocDespesa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoDocDespesa = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtDataDocDespesa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNDocPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTipoDocPagamento = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.dgtDataDocPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRemover = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label13.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(342, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(297, 25)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Sub Rubrica"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroDocumentoRDF
        '
        Me.txtNumeroDocumentoRDF.AllowDrag = False
        Me.txtNumeroDocumentoRDF.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroDocumentoRDF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoRDF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDocumentoRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoRDF.Location = New System.Drawing.Point(3, 28)
        Me.txtNumeroDocumentoRDF.Name = "txtNumeroDocumentoRDF"
        Me.txtNumeroDocumentoRDF.Size = New System.Drawing.Size(291, 19)
        Me.txtNumeroDocumentoRDF.TabIndex = 0
        '
        'cmbSubRubrica
        '
        Me.cmbSubRubrica.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSubRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbSubRubrica, 3)
        Me.cmbSubRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbSubRubrica.Location = New System.Drawing.Point(342, 25)
        Me.cmbSubRubrica.Name = "cmbSubRubrica"
        Me.cmbSubRubrica.Size = New System.Drawing.Size(604, 25)
        Me.cmbSubRubrica.TabIndex = 0
        '
        'cmdProcuraRDF
        '
        Me.cmdProcuraRDF.BackColor = System.Drawing.Color.White
        Me.cmdProcuraRDF.CustomStyle = "F"
        Me.cmdProcuraRDF.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdProcuraRDF.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.cmdProcuraRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdProcuraRDF.Location = New System.Drawing.Point(307, 25)
        Me.cmdProcuraRDF.Name = "cmdProcuraRDF"
        Me.cmdProcuraRDF.Size = New System.Drawing.Size(25, 23)
        Me.cmdProcuraRDF.TabIndex = 0
        Me.cmdProcuraRDF.Text = "RDF"
        '
        'txtPercentagemImputacao
        '
        Me.txtPercentagemImputacao.AllowDrag = False
        Me.txtPercentagemImputacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtPercentagemImputacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPercentagemImputacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercentagemImputacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtPercentagemImputacao.Location = New System.Drawing.Point(959, 28)
        Me.txtPercentagemImputacao.Name = "txtPercentagemImputacao"
        Me.txtPercentagemImputacao.Size = New System.Drawing.Size(291, 19)
        Me.txtPercentagemImputacao.TabIndex = 0
        Me.txtPercentagemImputacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(956, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(297, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "% Imputação"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label36.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label36.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(0, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(297, 25)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "N.º Doc. RDF"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.ColumnHeadersHeight = 60
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNRDF, Me.dgtFornecedor, Me.dgtValorDoc, Me.dgtValor, Me.dgtNDocDespesa, Me.dgtTipoDocDespesa, Me.dgtDataDocDespesa, Me.dgtNDocPagamento, Me.dgtTipoDocPagamento, Me.dgtDataDocPagamento, Me.dgtRemover})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DG, 9)
        Me.DG.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DG.Location = New System.Drawing.Point(0, 50)
        Me.DG.Name = "DG"
        Me.DG.Size = New System.Drawing.Size(1253, 286)
        Me.DG.TabIndex = 1
        Me.DG.UseInternalPaging = False
        '
        'dgtNRDF
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.dgtNRDF.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtNRDF.HeaderText = "N.º RDF"
        Me.dgtNRDF.Name = "dgtNRDF"
        Me.dgtNRDF.Width = 60
        '
        'dgtFornecedor
        '
        Me.dgtFornecedor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtFornecedor.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtFornecedor.HeaderText = "Fornecedor"
        Me.dgtFornecedor.Name = "dgtFornecedor"
        Me.dgtFornecedor.ReadOnly = True
        '
        'dgtValorDoc
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle3.NullValue = Nothing
        Me.dgtValorDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtValorDoc.HeaderText = "Valor doc."
        Me.dgtValorDoc.Name = "dgtValorDoc"
        Me.dgtValorDoc.ReadOnly = True
        '
        'dgtValor
        '
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtValor.HeaderText = "Valor imputado"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        '
        'dgtNDocDespesa
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.dgtNDocDespesa.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNDocDespesa.HeaderText = "N.º doc. despesa"
        Me.dgtNDocDespesa.Name = "dgtNDocDespesa"
        Me.dgtNDocDespesa.ReadOnly = True
        Me.dgtNDocDespesa.Width = 80
        '
        'dgtTipoDocDespesa
        '
        Me.dgtTipoDocDespesa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtTipoDocDespesa.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTipoDocDespesa.DisplayStyleForCurrentCellOnly = True
        Me.dgtTipoDocDespesa.HeaderText = "Tipo doc. despesa"
        Me.dgtTipoDocDespesa.Name = "dgtTipoDocDespesa"
        '
        'dgtDataDocDespesa
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.dgtDataDocDespesa.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDataDocDespesa.HeaderText = "Data doc. despesa"
        Me.dgtDataDocDespesa.Name = "dgtDataDocDespesa"
        Me.dgtDataDocDespesa.ReadOnly = True
        Me.dgtDataDocDespesa.Width = 90
        '
        'dgtNDocPagamento
        '
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.dgtNDocPagamento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtNDocPagamento.HeaderText = "N.º doc dagamento"
        Me.dgtNDocPagamento.Name = "dgtNDocPagamento"
        Me.dgtNDocPagamento.Width = 80
        '
        'dgtTipoDocPagamento
        '
        Me.dgtTipoDocPagamento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtTipoDocPagamento.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtTipoDocPagamento.DisplayStyleForCurrentCellOnly = True
        Me.dgtTipoDocPagamento.HeaderText = "Tipo doc. pagamento"
        Me.dgtTipoDocPagamento.Name = "dgtTipoDocPagamento"
        '
        'dgtDataDocPagamento
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.dgtDataDocPagamento.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDataDocPagamento.HeaderText = "Data doc. pagamento"
        Me.dgtDataDocPagamento.Name = "dgtDataDocPagamento"
        Me.dgtDataDocPagamento.ReadOnly = True
        Me.dgtDataDocPagamento.Width = 90
        '
        'dgtRemover
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = Nothing
        Me.dgtRemover.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtRemover.HeaderText = " "
        Me.dgtRemover.Name = "dgtRemover"
        Me.dgtRemover.Width = 25
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(1230, 346)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmdGravar, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.DG, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumeroDocumentoRDF, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdProcuraRDF, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbSubRubrica, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPercentagemImputacao, 8, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1253, 371)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'J_InserirDocumentoMulti
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.All = 10
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(1273, 391)
        Me.Text = "Inserir documento"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label36 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbSubRubrica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroDocumentoRDF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtPercentagemImputacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmdProcuraRDF As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents dgtFornecedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNDocDespesa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipoDocDespesa As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtDataDocDespesa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNDocPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTipoDocPagamento As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgtDataDocPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRemover As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents dgtNRDF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
