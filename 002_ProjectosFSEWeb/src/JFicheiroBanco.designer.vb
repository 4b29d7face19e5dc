<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFicheiroBanco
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
  
    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGRecibos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtIban = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBIC = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFornecedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUsar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtProc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtTotal = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumero = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodigoDGT = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.txtReferenciaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txtBicSwift = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.DTPData = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.LinkLabel2 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.LinkLabel1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lblFicheiroTxt = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        CType(Me.DGRecibos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkTodos
        '
        Me.chkTodos.Location = New System.Drawing.Point(589, 35)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(14, 17)
        Me.chkTodos.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Selecionar todos")
        '
        'DGRecibos
        '
        Me.DGRecibos.AllowDrag = False
        Me.DGRecibos.AllowUserToAddRows = False
        Me.DGRecibos.AllowUserToDeleteRows = False
        Me.DGRecibos.AllowUserToResizeColumns = False
        Me.DGRecibos.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.DGRecibos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGRecibos.BackgroundColor = System.Drawing.Color.White
        Me.DGRecibos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGRecibos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRecibos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.DGRecibos.ColumnHeadersHeight = 26
        Me.DGRecibos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtIban, Me.dgtBIC, Me.dgtFornecedor, Me.dgtValor, Me.dgtUsar, Me.dgtProc})
        Me.DGRecibos.ItemsPerPage = 50
        Me.DGRecibos.Location = New System.Drawing.Point(4, 30)
        Me.DGRecibos.Name = "DGRecibos"
        Me.DGRecibos.RowHeadersVisible = False
        Me.DGRecibos.RowHeadersWidth = 50
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(40, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRecibos.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGRecibos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRecibos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRecibos.Size = New System.Drawing.Size(624, 318)
        Me.DGRecibos.TabIndex = 0
        '
        'dgtIban
        '
        Me.dgtIban.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIban.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtIban.HeaderText = "IBAN"
        Me.dgtIban.Name = "dgtIban"
        Me.dgtIban.ReadOnly = True
        Me.dgtIban.Width = 180
        '
        'dgtBIC
        '
        Me.dgtBIC.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtBIC.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtBIC.HeaderText = "BIC/SWIFT"
        Me.dgtBIC.Name = "dgtBIC"
        Me.dgtBIC.ReadOnly = True
        Me.dgtBIC.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtBIC.Width = 80
        '
        'dgtFornecedor
        '
        Me.dgtFornecedor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle31.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtFornecedor.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgtFornecedor.HeaderText = "Fornecedor"
        Me.dgtFornecedor.Name = "dgtFornecedor"
        Me.dgtFornecedor.ReadOnly = True
        Me.dgtFornecedor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtFornecedor.Width = 245
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle23.NullValue = Nothing
        DataGridViewCellStyle23.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 3, 0)
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtValor.Width = 80
        '
        'dgtUsar
        '
        Me.dgtUsar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.NullValue = False
        Me.dgtUsar.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgtUsar.HeaderText = " "
        Me.dgtUsar.Name = "dgtUsar"
        Me.dgtUsar.Width = 20
        '
        'dgtProc
        '
        Me.dgtProc.DefaultCellStyle = DataGridViewCellStyle101
        Me.dgtProc.Name = "dgtProc"
        Me.dgtProc.Visible = False
        '
        'txtTotal
        '
        Me.txtTotal.AllowDrag = False
        Me.txtTotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DimGray)
        Me.txtTotal.ForeColor = System.Drawing.Color.DimGray
        Me.txtTotal.Location = New System.Drawing.Point(513, 352)
        Me.txtTotal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(78, 20)
        Me.txtTotal.TabIndex = 0
        Me.txtTotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label9, 5)
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(146, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Número do ficheiro"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumero
        '
        Me.txtNumero.AllowDrag = False
        Me.txtNumero.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumero.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtNumero.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtNumero, 5)
        Me.txtNumero.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumero.Location = New System.Drawing.Point(146, 175)
        Me.txtNumero.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtNumero.MaxLength = 6
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(210, 20)
        Me.txtNumero.TabIndex = 0
        Me.txtNumero.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCodigoDGT
        '
        Me.txtCodigoDGT.AllowDrag = False
        Me.txtCodigoDGT.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtCodigoDGT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtCodigoDGT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtCodigoDGT, 3)
        Me.txtCodigoDGT.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoDGT.Location = New System.Drawing.Point(0, 175)
        Me.txtCodigoDGT.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtCodigoDGT.MaxLength = 5
        Me.txtCodigoDGT.Name = "txtCodigoDGT"
        Me.txtCodigoDGT.Size = New System.Drawing.Size(136, 20)
        Me.txtCodigoDGT.TabIndex = 0
        Me.txtCodigoDGT.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 3)
        Me.Label7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 25)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Código DGT"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.Label6.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label6, 9)
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(356, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "DGT"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReferenciaEscola
        '
        Me.txtReferenciaEscola.AllowDrag = False
        Me.txtReferenciaEscola.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtReferenciaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtReferenciaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtReferenciaEscola, 5)
        Me.txtReferenciaEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtReferenciaEscola.Location = New System.Drawing.Point(0, 75)
        Me.txtReferenciaEscola.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtReferenciaEscola.MaxLength = 70
        Me.txtReferenciaEscola.Name = "txtReferenciaEscola"
        Me.txtReferenciaEscola.Size = New System.Drawing.Size(209, 20)
        Me.txtReferenciaEscola.TabIndex = 0
        Me.txtReferenciaEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label5, 5)
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(209, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Referência Escola"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBicSwift
        '
        Me.txtBicSwift.AllowDrag = False
        Me.txtBicSwift.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtBicSwift.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtBicSwift.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtBicSwift, 3)
        Me.txtBicSwift.ForeColor = System.Drawing.Color.DimGray
        Me.txtBicSwift.Location = New System.Drawing.Point(219, 25)
        Me.txtBicSwift.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtBicSwift.MaxLength = 13
        Me.txtBicSwift.Name = "txtBicSwift"
        Me.txtBicSwift.Size = New System.Drawing.Size(137, 20)
        Me.txtBicSwift.TabIndex = 0
        Me.txtBicSwift.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtIban
        '
        Me.txtIban.AllowDrag = False
        Me.txtIban.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtIban.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.txtIban.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtIban, 5)
        Me.txtIban.ForeColor = System.Drawing.Color.DimGray
        Me.txtIban.Location = New System.Drawing.Point(0, 25)
        Me.txtIban.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.txtIban.MaxLength = 70
        Me.txtIban.Name = "txtIban"
        Me.txtIban.Size = New System.Drawing.Size(209, 20)
        Me.txtIban.TabIndex = 0
        Me.txtIban.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label4, 5)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "IBAN"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 3)
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(219, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data para transferência"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPData
        '
        Me.DTPData.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DTPData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightGray)
        Me.DTPData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.TableLayoutPanel1.SetColumnSpan(Me.DTPData, 3)
        Me.DTPData.CustomFormat = "dd-MM-yyyy"
        Me.DTPData.ForeColor = System.Drawing.Color.DimGray
        Me.DTPData.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.DTPData.Location = New System.Drawing.Point(219, 75)
        Me.DTPData.Name = "DTPData"
        Me.DTPData.Size = New System.Drawing.Size(137, 21)
        Me.DTPData.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Mês"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMes
        '
        Me.cmbMes.AllowDrag = False
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.FormattingEnabled = True
        Me.cmbMes.Location = New System.Drawing.Point(50, 0)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(153, 21)
        Me.cmbMes.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.CustomStyle = "F"
        Me.Button1.CustomTemplate = "BtSoTexto"
        Me.Button1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(213, 0)
        Me.Button1.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Procurar"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbMes)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbRubrica)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1000, 25)
        Me.FlowLayoutPanel1.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(0, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 246)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SEPA"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 9
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel2, 6, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LinkLabel1, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumero, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtIban, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBicSwift, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodigoDGT, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtReferenciaEscola, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.DTPData, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 4, 6)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(356, 227)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.LinkLabel2, 3)
        Me.LinkLabel2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(219, 200)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(137, 27)
        Me.LinkLabel2.TabIndex = 8
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Gerar ficheiro"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(219, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "BICSWIFT"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.LinkLabel1, 3)
        Me.LinkLabel1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(219, 100)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(137, 25)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Gerar ficheiro"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFicheiroTxt
        '
        Me.lblFicheiroTxt.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.lblFicheiroTxt.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFicheiroTxt.LinkColor = System.Drawing.Color.Blue
        Me.lblFicheiroTxt.Location = New System.Drawing.Point(0, 25)
        Me.lblFicheiroTxt.Name = "lblFicheiroTxt"
        Me.lblFicheiroTxt.Size = New System.Drawing.Size(362, 30)
        Me.lblFicheiroTxt.TabIndex = 0
        Me.lblFicheiroTxt.TabStop = True
        Me.lblFicheiroTxt.Text = "Gerar ficheiro no formato txt"
        Me.lblFicheiroTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.lblFicheiroTxt)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(634, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(362, 301)
        Me.Panel2.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[FixedSingle]
        Me.Label11.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.Label11.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label11.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(362, 25)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Formato do ficheiro"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(306, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Size = New System.Drawing.Size(50, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Rubrica"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbRubrica
        '
        Me.cmbRubrica.AllowDrag = False
        Me.cmbRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRubrica.FormattingEnabled = True
        Me.cmbRubrica.Location = New System.Drawing.Point(356, 0)
        Me.cmbRubrica.Name = "cmbRubrica"
        Me.cmbRubrica.Size = New System.Drawing.Size(272, 21)
        Me.cmbRubrica.TabIndex = 3
        '
        'JFicheiroBanco
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DimGray)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.chkTodos)
        Me.Controls.Add(Me.DGRecibos)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.Top = 5
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.Size = New System.Drawing.Size(1000, 379)
        Me.Text = "Gerar ficheiro de transferências bancárias"
        CType(Me.DGRecibos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGRecibos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtBIC As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUsar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFornecedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtIban As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DTPData As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents txtReferenciaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtBicSwift As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtIban As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodigoDGT As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumero As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents dgtProc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents lblFicheiroTxt As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LinkLabel1 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As Gizmox.WebGUI.Forms.LinkLabel
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbRubrica As Gizmox.WebGUI.Forms.ComboBox
End Class
