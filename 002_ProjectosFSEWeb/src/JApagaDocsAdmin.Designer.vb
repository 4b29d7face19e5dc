<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JApagaDocsAdmin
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.DGListaImputacoes = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVencimentoMensal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalImp = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCkbApagar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGListaImputacoes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomStyle = "F"
        Me.btApagar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btApagar.Location = New System.Drawing.Point(447, 521)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(91, 26)
        Me.btApagar.TabIndex = 0
        Me.btApagar.Text = "APAGAR"
        '
        'DGListaImputacoes
        '
        Me.DGListaImputacoes.AllowDrag = False
        Me.DGListaImputacoes.AllowUserToAddRows = False
        Me.DGListaImputacoes.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaImputacoes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGListaImputacoes.AutoSizeColumnsMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGListaImputacoes.BackgroundColor = System.Drawing.Color.White
        Me.DGListaImputacoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGListaImputacoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListaImputacoes.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[None]
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaImputacoes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGListaImputacoes.ColumnHeadersHeight = 26
        Me.DGListaImputacoes.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNome, Me.dgtVencimentoMensal, Me.dgtTotalImp, Me.dgtCkbApagar, Me.DataGridViewTextBoxColumn1})
        Me.DGListaImputacoes.ItemsPerPage = 30
        Me.DGListaImputacoes.Location = New System.Drawing.Point(10, 9)
        Me.DGListaImputacoes.Name = "DGListaImputacoes"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaImputacoes.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGListaImputacoes.RowHeadersVisible = False
        Me.DGListaImputacoes.RowHeadersWidth = 50
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGListaImputacoes.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListaImputacoes.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaImputacoes.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaImputacoes.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGListaImputacoes.Size = New System.Drawing.Size(528, 507)
        Me.DGListaImputacoes.TabIndex = 0
        Me.DGListaImputacoes.UseInternalPaging = False
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 300
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgtNome.Width = 300
        '
        'dgtVencimentoMensal
        '
        Me.dgtVencimentoMensal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.NullValue = Nothing
        Me.dgtVencimentoMensal.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtVencimentoMensal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtVencimentoMensal.HeaderText = "Vencimento"
        Me.dgtVencimentoMensal.MinimumWidth = 80
        Me.dgtVencimentoMensal.Name = "dgtVencimentoMensal"
        Me.dgtVencimentoMensal.ReadOnly = True
        Me.dgtVencimentoMensal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtVencimentoMensal.Width = 80
        '
        'dgtTotalImp
        '
        Me.dgtTotalImp.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.dgtTotalImp.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTotalImp.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalImp.HeaderText = "Total Imp."
        Me.dgtTotalImp.MinimumWidth = 80
        Me.dgtTotalImp.Name = "dgtTotalImp"
        Me.dgtTotalImp.ReadOnly = True
        Me.dgtTotalImp.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotalImp.Width = 80
        '
        'dgtCkbApagar
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = False
        Me.dgtCkbApagar.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtCkbApagar.HeaderText = "Apagar"
        Me.dgtCkbApagar.MinimumWidth = 50
        Me.dgtCkbApagar.Name = "dgtCkbApagar"
        Me.dgtCkbApagar.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.[None]
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 18
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.Width = 18
        '
        'JApagaDocsAdmin
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btApagar)
        Me.Controls.Add(Me.DGListaImputacoes)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(548, 557)
        Me.Text = "Apagar documento (ADMIN)"
        CType(Me.DGListaImputacoes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListaImputacoes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVencimentoMensal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalImp As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCkbApagar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
