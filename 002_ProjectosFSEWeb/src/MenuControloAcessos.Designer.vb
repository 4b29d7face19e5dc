<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuControloAcessos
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
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3_ As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4_ As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6_ As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGControloAcessos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPerfil = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEnderecoIP = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataEntrada = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataSaida = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.cmbUtilizadores = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btCriarUtilizador = New Gizmox.WebGUI.Forms.Button()
        Me.btEx = New Gizmox.WebGUI.Forms.Button()
        Me.dtpData = New Gizmox.WebGUI.Forms.DateTimePicker()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGControloAcessos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.CustomTemplate = "BtSoTexto"
        Label5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Label5.Location = New System.Drawing.Point(10, 10)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(210, 23)
        Label5.TabIndex = 0
        Label5.Text = "Utilizadores que acederam ao programa"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Width = 18
        '
        'Label1
        '
        Label1.CustomTemplate = "BtSoTexto"
        Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Label1.Location = New System.Drawing.Point(725, 10)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(33, 23)
        Label1.TabIndex = 0
        Label1.Text = "Data"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGControloAcessos
        '
        Me.DGControloAcessos.AllowDrag = False
        Me.DGControloAcessos.AllowUserToAddRows = False
        Me.DGControloAcessos.AllowUserToDeleteRows = False
        Me.DGControloAcessos.AllowUserToResizeColumns = False
        Me.DGControloAcessos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGControloAcessos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGControloAcessos.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGControloAcessos.BackgroundColor = System.Drawing.Color.White
        Me.DGControloAcessos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGControloAcessos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGControloAcessos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGControloAcessos.ColumnHeadersHeight = 26
        Me.DGControloAcessos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.dgtPerfil, Me.dgtEnderecoIP, Me.dgtDataEntrada, Me.dgtDataSaida, DataGridViewTextBoxColumn1})
        Me.DGControloAcessos.ItemsPerPage = 30
        Me.DGControloAcessos.Location = New System.Drawing.Point(11, 38)
        Me.DGControloAcessos.Name = "DGControloAcessos"
        Me.DGControloAcessos.ReadOnly = True
        Me.DGControloAcessos.RowHeadersVisible = False
        Me.DGControloAcessos.RowHeadersWidth = 50
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGControloAcessos.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGControloAcessos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGControloAcessos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGControloAcessos.Size = New System.Drawing.Size(979, 342)
        Me.DGControloAcessos.TabIndex = 0
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3_
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nome Utilizador"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'dgtPerfil
        '
        Me.dgtPerfil.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4_.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4_.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4_.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.dgtPerfil.DefaultCellStyle = DataGridViewCellStyle4_
        Me.dgtPerfil.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPerfil.HeaderText = "Perfil"
        Me.dgtPerfil.Name = "dgtPerfil"
        Me.dgtPerfil.ReadOnly = True
        Me.dgtPerfil.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPerfil.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtPerfil.Width = 238
        '
        'dgtEnderecoIP
        '
        Me.dgtEnderecoIP.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtEnderecoIP.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtEnderecoIP.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEnderecoIP.HeaderText = "Endereço IP"
        Me.dgtEnderecoIP.Name = "dgtEnderecoIP"
        Me.dgtEnderecoIP.ReadOnly = True
        Me.dgtEnderecoIP.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEnderecoIP.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtEnderecoIP.Width = 150
        '
        'dgtDataEntrada
        '
        Me.dgtDataEntrada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataEntrada.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtDataEntrada.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataEntrada.HeaderText = "Data de Entrada"
        Me.dgtDataEntrada.Name = "dgtDataEntrada"
        Me.dgtDataEntrada.ReadOnly = True
        Me.dgtDataEntrada.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataEntrada.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataEntrada.Width = 130
        '
        'dgtDataSaida
        '
        Me.dgtDataSaida.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataSaida.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataSaida.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataSaida.HeaderText = "Data de Saída"
        Me.dgtDataSaida.Name = "dgtDataSaida"
        Me.dgtDataSaida.ReadOnly = True
        Me.dgtDataSaida.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataSaida.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataSaida.Width = 130
        '
        'cmbUtilizadores
        '
        Me.cmbUtilizadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbUtilizadores.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbUtilizadores.ForeColor = System.Drawing.Color.DimGray
        Me.cmbUtilizadores.Location = New System.Drawing.Point(230, 11)
        Me.cmbUtilizadores.Name = "cmbUtilizadores"
        Me.cmbUtilizadores.Size = New System.Drawing.Size(480, 21)
        Me.cmbUtilizadores.TabIndex = 0
        '
        'btCriarUtilizador
        '
        Me.btCriarUtilizador.BackColor = System.Drawing.Color.White
        Me.btCriarUtilizador.CustomTemplate = "BtSoTexto"
        Me.btCriarUtilizador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCriarUtilizador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btCriarUtilizador.Location = New System.Drawing.Point(857, 8)
        Me.btCriarUtilizador.Name = "btCriarUtilizador"
        Me.btCriarUtilizador.Size = New System.Drawing.Size(23, 25)
        Me.btCriarUtilizador.TabIndex = 0
        Me.btCriarUtilizador.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btCriarUtilizador, "Filtrar Data")
        '
        'btEx
        '
        Me.btEx.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right)), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btEx.BackColor = System.Drawing.Color.White
        Me.btEx.CustomTemplate = "BtSoTexto"
        Me.btEx.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEx.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btEx.Location = New System.Drawing.Point(897, 7)
        Me.btEx.Name = "btEx"
        Me.btEx.Size = New System.Drawing.Size(93, 25)
        Me.btEx.TabIndex = 0
        Me.btEx.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.btEx, "Exportação para Excel")
        '
        'dtpData
        '
        Me.dtpData.CustomFormat = "dd-MM-yyyy"
        Me.dtpData.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpData.Location = New System.Drawing.Point(764, 10)
        Me.dtpData.Name = "dtpData"
        Me.dtpData.Size = New System.Drawing.Size(88, 21)
        Me.dtpData.TabIndex = 1
        '
        'MenuControloAcessos
        '
        Me.Controls.Add(Me.btEx)
        Me.Controls.Add(Me.btCriarUtilizador)
        Me.Controls.Add(Me.dtpData)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.cmbUtilizadores)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.DGControloAcessos)
        Me.Size = New System.Drawing.Size(1000, 391)
        CType(Me.DGControloAcessos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents DGControloAcessos As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents dgtEnderecoIP As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents dgtDataEntrada As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents dgtPerfil As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Private WithEvents dgtDataSaida As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents cmbUtilizadores As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dtpData As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents btCriarUtilizador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btEx As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

End Class
