<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDocGeralNew
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl substitui Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Necessário ao Designer do Windows Form
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.cmdAdicionar = New Gizmox.WebGUI.Forms.Button()
        Me.cmdRemoverDocumento = New Gizmox.WebGUI.Forms.Button()
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDataLancamento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFornecedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtImputado = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMEFF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.pnlReports = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAdicionar)
        Me.Panel1.Controls.Add(Me.cmdRemoverDocumento)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 30)
        Me.Panel1.TabIndex = 0
        '
        'cmdAdicionar
        '
        Me.cmdAdicionar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdAdicionar.BackColor = System.Drawing.Color.White
        Me.cmdAdicionar.CustomStyle = "F"
        Me.cmdAdicionar.CustomTemplate = "BtAdicionar_Style"
        Me.cmdAdicionar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdAdicionar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdicionar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdAdicionar.Location = New System.Drawing.Point(802, 0)
        Me.cmdAdicionar.Name = "cmdAdicionar"
        Me.cmdAdicionar.Size = New System.Drawing.Size(23, 25)
        Me.cmdAdicionar.TabIndex = 0
        Me.cmdAdicionar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.cmdAdicionar, "Adicionar documento")
        '
        'cmdRemoverDocumento
        '
        Me.cmdRemoverDocumento.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdRemoverDocumento.BackColor = System.Drawing.Color.White
        Me.cmdRemoverDocumento.CustomStyle = "F"
        Me.cmdRemoverDocumento.CustomTemplate = "BtApagar_Style"
        Me.cmdRemoverDocumento.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdRemoverDocumento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoverDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdRemoverDocumento.Location = New System.Drawing.Point(825, 0)
        Me.cmdRemoverDocumento.Name = "cmdRemoverDocumento"
        Me.cmdRemoverDocumento.Size = New System.Drawing.Size(23, 25)
        Me.cmdRemoverDocumento.TabIndex = 1
        Me.cmdRemoverDocumento.Text = "X"
        Me.ToolTip1.SetToolTip(Me.cmdRemoverDocumento, "Apagar documento")
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDataLancamento, Me.dgtNDoc, Me.dgtFornecedor, Me.dgtRubrica, Me.dgtValorDoc, Me.dgtImputado, Me.dgtMEFF})
        Me.DG.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DG.ItemsPerPage = 50
        Me.DG.Location = New System.Drawing.Point(0, 30)
        Me.DG.Name = "DG"
        Me.DG.ReadOnly = True
        Me.DG.Size = New System.Drawing.Size(848, 211)
        Me.DG.TabIndex = 0
        '
        'dgtDataLancamento
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        Me.dgtDataLancamento.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtDataLancamento.HeaderText = "Data lançamento"
        Me.dgtDataLancamento.Name = "dgtDataLancamento"
        Me.dgtDataLancamento.ReadOnly = True
        Me.dgtDataLancamento.Width = 110
        '
        'dgtNDoc
        '
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        Me.dgtNDoc.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNDoc.HeaderText = "N.º doc"
        Me.dgtNDoc.Name = "dgtNDoc"
        Me.dgtNDoc.ReadOnly = True
        Me.dgtNDoc.Width = 70
        '
        'dgtFornecedor
        '
        Me.dgtFornecedor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtFornecedor.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtFornecedor.HeaderText = "Fornecedor"
        Me.dgtFornecedor.Name = "dgtFornecedor"
        Me.dgtFornecedor.ReadOnly = True
        '
        'dgtRubrica
        '
        Me.dgtRubrica.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtRubrica.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtRubrica.HeaderText = "Rubrica"
        Me.dgtRubrica.Name = "dgtRubrica"
        Me.dgtRubrica.ReadOnly = True
        '
        'dgtValorDoc
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        DataGridViewCellStyle5.NullValue = Nothing
        Me.dgtValorDoc.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtValorDoc.HeaderText = "Valor documento"
        Me.dgtValorDoc.Name = "dgtValorDoc"
        Me.dgtValorDoc.ReadOnly = True
        Me.dgtValorDoc.Width = 120
        '
        'dgtImputado
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgtImputado.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtImputado.HeaderText = "Imputado"
        Me.dgtImputado.Name = "dgtImputado"
        Me.dgtImputado.ReadOnly = True
        '
        'dgtMEFF
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        Me.dgtMEFF.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtMEFF.HeaderText = "MEFF"
        Me.dgtMEFF.Name = "dgtMEFF"
        Me.dgtMEFF.ReadOnly = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DG, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlReports, 0, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(848, 274)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'pnlReports
        '
        Me.pnlReports.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.pnlReports.Location = New System.Drawing.Point(0, 251)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(848, 23)
        Me.pnlReports.TabIndex = 9
        '
        'MenuDocGeralNew
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DockPadding.All = 5
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(858, 284)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmdAdicionar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmdRemoverDocumento As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataLancamento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFornecedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtImputado As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMEFF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents pnlReports As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
