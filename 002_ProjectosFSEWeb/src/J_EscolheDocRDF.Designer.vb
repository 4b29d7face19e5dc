<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_EscolheDocRDF
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.txtNDoc = New Gizmox.WebGUI.Forms.TextBox
        Me.DGDocRegFacturas = New Gizmox.WebGUI.Forms.DataGridView
        Me.Data = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Nome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.NumeroDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ValorDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Tipo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtID = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ID_Fornecedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Processo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Data_Pagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.Data_Factura = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.NumeroFactura = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.NContribuinte = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.NIBB = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ClassificacaoEconomica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtFormaPagamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.btPesquisa = New Gizmox.WebGUI.Forms.Button
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        CType(Me.DGDocRegFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(154, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Nº Doc."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNDoc
        '
        Me.txtNDoc.AllowDrag = False
        Me.txtNDoc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNDoc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txtNDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNDoc.Location = New System.Drawing.Point(211, 12)
        Me.txtNDoc.Name = "txtNDoc"
        Me.txtNDoc.Size = New System.Drawing.Size(104, 20)
        Me.txtNDoc.TabIndex = 4
        '
        'DGDocRegFacturas
        '
        Me.DGDocRegFacturas.AllowDrag = False
        Me.DGDocRegFacturas.AllowUserToAddRows = False
        Me.DGDocRegFacturas.AllowUserToResizeColumns = False
        Me.DGDocRegFacturas.BackgroundColor = System.Drawing.Color.White
        Me.DGDocRegFacturas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGDocRegFacturas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGDocRegFacturas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocRegFacturas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDocRegFacturas.ColumnHeadersHeight = 26
        Me.DGDocRegFacturas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.Data, Me.Nome, Me.NumeroDocumento, Me.ValorDoc, Me.Tipo, Me.dgtID, Me.ID_Fornecedor, Me.Processo, Me.Data_Pagamento, Me.Data_Factura, Me.NumeroFactura, Me.NContribuinte, Me.NIBB, Me.ClassificacaoEconomica, Me.dgtFormaPagamento})
        Me.DGDocRegFacturas.Location = New System.Drawing.Point(11, 35)
        Me.DGDocRegFacturas.Name = "DGDocRegFacturas"
        Me.DGDocRegFacturas.ReadOnly = True
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocRegFacturas.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDocRegFacturas.RowHeadersVisible = False
        Me.DGDocRegFacturas.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DGDocRegFacturas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGDocRegFacturas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocRegFacturas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDocRegFacturas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGDocRegFacturas.Size = New System.Drawing.Size(506, 305)
        Me.DGDocRegFacturas.TabIndex = 5
        '
        'Data
        '
        Me.Data.DataPropertyName = "Data"
        Me.Data.DefaultCellStyle = DataGridViewCellStyle4
        Me.Data.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Data.Width = 63
        '
        'Nome
        '
        Me.Nome.DataPropertyName = "Nome"
        Me.Nome.DefaultCellStyle = DataGridViewCellStyle5
        Me.Nome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Nome.HeaderText = "Fornecedor"
        Me.Nome.Name = "Nome"
        Me.Nome.ReadOnly = True
        Me.Nome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Nome.Width = 232
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.DataPropertyName = "NumeroDocumento"
        Me.NumeroDocumento.DefaultCellStyle = DataGridViewCellStyle6
        Me.NumeroDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.NumeroDocumento.HeaderText = "Nº Doc"
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.ReadOnly = True
        Me.NumeroDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.NumeroDocumento.Width = 70
        '
        'ValorDoc
        '
        Me.ValorDoc.DataPropertyName = "ValorDoc"
        Me.ValorDoc.DefaultCellStyle = DataGridViewCellStyle7
        Me.ValorDoc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.ValorDoc.HeaderText = "Valor"
        Me.ValorDoc.Name = "ValorDoc"
        Me.ValorDoc.ReadOnly = True
        Me.ValorDoc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.ValorDoc.Width = 70
        '
        'Tipo
        '
        Me.Tipo.DataPropertyName = "Tipo"
        Me.Tipo.DefaultCellStyle = DataGridViewCellStyle8
        Me.Tipo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Tipo.HeaderText = "Tipo"
        Me.Tipo.Name = "Tipo"
        Me.Tipo.ReadOnly = True
        Me.Tipo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Tipo.Width = 70
        '
        'dgtID
        '
        Me.dgtID.DataPropertyName = "ID"
        Me.dgtID.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtID.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtID.Name = "dgtID"
        Me.dgtID.ReadOnly = True
        Me.dgtID.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtID.Visible = False
        '
        'ID_Fornecedor
        '
        Me.ID_Fornecedor.DataPropertyName = "ID_Fornecedor"
        Me.ID_Fornecedor.DefaultCellStyle = DataGridViewCellStyle10
        Me.ID_Fornecedor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.ID_Fornecedor.Name = "ID_Fornecedor"
        Me.ID_Fornecedor.ReadOnly = True
        Me.ID_Fornecedor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.ID_Fornecedor.Visible = False
        '
        'Processo
        '
        Me.Processo.DataPropertyName = "Processo"
        Me.Processo.DefaultCellStyle = DataGridViewCellStyle11
        Me.Processo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Processo.Name = "Processo"
        Me.Processo.ReadOnly = True
        Me.Processo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Processo.Visible = False
        '
        'Data_Pagamento
        '
        Me.Data_Pagamento.DataPropertyName = "Data_Pagamento"
        Me.Data_Pagamento.DefaultCellStyle = DataGridViewCellStyle12
        Me.Data_Pagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Data_Pagamento.Name = "Data_Pagamento"
        Me.Data_Pagamento.ReadOnly = True
        Me.Data_Pagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Data_Pagamento.Visible = False
        '
        'Data_Factura
        '
        Me.Data_Factura.DataPropertyName = "Data_Factura"
        Me.Data_Factura.DefaultCellStyle = DataGridViewCellStyle13
        Me.Data_Factura.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Data_Factura.Name = "Data_Factura"
        Me.Data_Factura.ReadOnly = True
        Me.Data_Factura.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.Data_Factura.Visible = False
        '
        'NumeroFactura
        '
        Me.NumeroFactura.DataPropertyName = "NumeroFactura"
        Me.NumeroFactura.DefaultCellStyle = DataGridViewCellStyle14
        Me.NumeroFactura.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.NumeroFactura.Name = "NumeroFactura"
        Me.NumeroFactura.ReadOnly = True
        Me.NumeroFactura.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.NumeroFactura.Visible = False
        '
        'NContribuinte
        '
        Me.NContribuinte.DataPropertyName = "NContribuinte"
        Me.NContribuinte.DefaultCellStyle = DataGridViewCellStyle15
        Me.NContribuinte.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.NContribuinte.Name = "NContribuinte"
        Me.NContribuinte.ReadOnly = True
        Me.NContribuinte.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.NContribuinte.Visible = False
        '
        'NIBB
        '
        Me.NIBB.DataPropertyName = "NIBB"
        Me.NIBB.DefaultCellStyle = DataGridViewCellStyle16
        Me.NIBB.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.NIBB.Name = "NIBB"
        Me.NIBB.ReadOnly = True
        Me.NIBB.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.NIBB.Visible = False
        '
        'ClassificacaoEconomica
        '
        Me.ClassificacaoEconomica.DataPropertyName = "ClassificacaoEconomica"
        Me.ClassificacaoEconomica.DefaultCellStyle = DataGridViewCellStyle17
        Me.ClassificacaoEconomica.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.ClassificacaoEconomica.Name = "ClassificacaoEconomica"
        Me.ClassificacaoEconomica.ReadOnly = True
        Me.ClassificacaoEconomica.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.ClassificacaoEconomica.Visible = False
        '
        'dgtFormaPagamento
        '
        Me.dgtFormaPagamento.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtFormaPagamento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtFormaPagamento.Name = "dgtFormaPagamento"
        Me.dgtFormaPagamento.ReadOnly = True
        Me.dgtFormaPagamento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtFormaPagamento.Visible = False
        '
        'btPesquisa
        '
        Me.btPesquisa.BackColor = System.Drawing.Color.White
        Me.btPesquisa.CustomStyle = "F"
        Me.btPesquisa.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btPesquisa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btPesquisa.Location = New System.Drawing.Point(329, 7)
        Me.btPesquisa.Name = "btPesquisa"
        Me.btPesquisa.Size = New System.Drawing.Size(73, 26)
        Me.btPesquisa.TabIndex = 0
        Me.btPesquisa.Text = "Pesquisa"
        Me.ToolTip1.SetToolTip(Me.btPesquisa, "Fechar")
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.ForeColor = System.Drawing.Color.DimGray
        Me.cmbAno.Location = New System.Drawing.Point(65, 11)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(83, 21)
        Me.cmbAno.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Ano"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'J_EscolheDocRDF
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btPesquisa)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbAno)
        Me.Controls.Add(Me.DGDocRegFacturas)
        Me.Controls.Add(Me.txtNDoc)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(527, 349)
        Me.Text = "Documentos do registo diário de faturas"
        CType(Me.DGDocRegFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNDoc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGDocRegFacturas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents Data As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValorDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtID As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID_Fornecedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Processo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data_Pagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Data_Factura As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumeroFactura As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NContribuinte As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NIBB As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClassificacaoEconomica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtFormaPagamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btPesquisa As Gizmox.WebGUI.Forms.Button
End Class
