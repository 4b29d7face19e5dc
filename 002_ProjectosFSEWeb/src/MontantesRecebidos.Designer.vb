<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MontantesRecebidos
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
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGMontantesRecebidos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.txttotal = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmdAdicionarRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.CmdRemoverRegisto = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGMontantesRecebidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        DataGridViewTextBoxColumn1.Width = 19
        '
        'DGMontantesRecebidos
        '
        Me.DGMontantesRecebidos.AllowDrag = False
        Me.DGMontantesRecebidos.AllowUserToAddRows = False
        Me.DGMontantesRecebidos.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesRecebidos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMontantesRecebidos.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.[Fill]
        Me.DGMontantesRecebidos.BackgroundColor = System.Drawing.Color.White
        Me.DGMontantesRecebidos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGMontantesRecebidos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGMontantesRecebidos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesRecebidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMontantesRecebidos.ColumnHeadersHeight = 26
        Me.DGMontantesRecebidos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtValor, DataGridViewTextBoxColumn1})
        Me.DGMontantesRecebidos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGMontantesRecebidos.ItemsPerPage = 30
        Me.DGMontantesRecebidos.Location = New System.Drawing.Point(0, 25)
        Me.DGMontantesRecebidos.Name = "DGMontantesRecebidos"
        Me.DGMontantesRecebidos.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMontantesRecebidos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMontantesRecebidos.RowHeadersVisible = False
        Me.DGMontantesRecebidos.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGMontantesRecebidos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGMontantesRecebidos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMontantesRecebidos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMontantesRecebidos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGMontantesRecebidos.Size = New System.Drawing.Size(183, 305)
        Me.DGMontantesRecebidos.TabIndex = 0
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.MinimumWidth = 67
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgtData.Width = 67
        '
        'dgtValor
        '
        Me.dgtValor.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgtValor.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtValor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValor.HeaderText = "Valor"
        Me.dgtValor.MinimumWidth = 106
        Me.dgtValor.Name = "dgtValor"
        Me.dgtValor.ReadOnly = True
        Me.dgtValor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValor.Width = 106
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Montantes Recebidos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txttotal
        '
        Me.txttotal.AllowDrag = False
        Me.txttotal.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txttotal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txttotal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.txttotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txttotal.Location = New System.Drawing.Point(88, 4)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.ReadOnly = True
        Me.txttotal.Size = New System.Drawing.Size(90, 20)
        Me.txttotal.TabIndex = 0
        Me.txttotal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmdAdicionarRegisto
        '
        Me.CmdAdicionarRegisto.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdAdicionarRegisto.BackColor = System.Drawing.Color.White
        Me.CmdAdicionarRegisto.CustomStyle = "F"
        Me.CmdAdicionarRegisto.CustomTemplate = "BtAdicionar_Style"
        Me.CmdAdicionarRegisto.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdAdicionarRegisto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAdicionarRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdAdicionarRegisto.Location = New System.Drawing.Point(145, 26)
        Me.CmdAdicionarRegisto.Name = "CmdAdicionarRegisto"
        Me.CmdAdicionarRegisto.Size = New System.Drawing.Size(19, 25)
        Me.CmdAdicionarRegisto.TabIndex = 2
        Me.CmdAdicionarRegisto.Text = "+"
        Me.ToolTip1.SetToolTip(Me.CmdAdicionarRegisto, "Adicionar Montante Recebido")
        '
        'CmdRemoverRegisto
        '
        Me.CmdRemoverRegisto.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdRemoverRegisto.BackColor = System.Drawing.Color.White
        Me.CmdRemoverRegisto.CustomStyle = "F"
        Me.CmdRemoverRegisto.CustomTemplate = "BtApagar_Style"
        Me.CmdRemoverRegisto.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdRemoverRegisto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRemoverRegisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverRegisto.Location = New System.Drawing.Point(164, 26)
        Me.CmdRemoverRegisto.Name = "CmdRemoverRegisto"
        Me.CmdRemoverRegisto.Size = New System.Drawing.Size(19, 25)
        Me.CmdRemoverRegisto.TabIndex = 1
        Me.CmdRemoverRegisto.Text = "x"
        Me.ToolTip1.SetToolTip(Me.CmdRemoverRegisto, "Apagar Montante Recebido")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txttotal)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 330)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(183, 27)
        Me.Panel1.TabIndex = 3
        '
        'MontantesRecebidos
        '
        Me.Controls.Add(Me.CmdRemoverRegisto)
        Me.Controls.Add(Me.CmdAdicionarRegisto)
        Me.Controls.Add(Me.DGMontantesRecebidos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Size = New System.Drawing.Size(183, 357)
        CType(Me.DGMontantesRecebidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGMontantesRecebidos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txttotal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdAdicionarRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdRemoverRegisto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel

End Class
