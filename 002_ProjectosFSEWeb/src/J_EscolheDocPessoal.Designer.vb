<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_EscolheDocPessoal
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
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNDoc = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGDocRegFacturas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.rbtPessoalActivo = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtPessoalActivoNActivo = New Gizmox.WebGUI.Forms.RadioButton()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGDocRegFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Nº Proc"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNDoc
        '
        Me.txtNDoc.AllowDrag = False
        Me.txtNDoc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNDoc.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.txtNDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNDoc.Location = New System.Drawing.Point(63, 7)
        Me.txtNDoc.Name = "txtNDoc"
        Me.txtNDoc.Size = New System.Drawing.Size(104, 20)
        Me.txtNDoc.TabIndex = 4
        '
        'DGDocRegFacturas
        '
        Me.DGDocRegFacturas.AllowDrag = False
        Me.DGDocRegFacturas.BackgroundColor = System.Drawing.Color.White
        Me.DGDocRegFacturas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGDocRegFacturas.BorderStyle = CType(2, Gizmox.WebGUI.Forms.BorderStyle)
        Me.DGDocRegFacturas.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocRegFacturas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGDocRegFacturas.ColumnHeadersHeight = 26
        Me.DGDocRegFacturas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome})
        Me.DGDocRegFacturas.Location = New System.Drawing.Point(9, 38)
        Me.DGDocRegFacturas.Name = "DGDocRegFacturas"
        Me.DGDocRegFacturas.ReadOnly = True
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDocRegFacturas.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGDocRegFacturas.RowHeadersVisible = False
        Me.DGDocRegFacturas.RowHeadersWidth = 50
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.DGDocRegFacturas.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGDocRegFacturas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDocRegFacturas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDocRegFacturas.SelectionMode = CType(2, Gizmox.WebGUI.Forms.DataGridViewSelectionMode)
        Me.DGDocRegFacturas.Size = New System.Drawing.Size(506, 300)
        Me.DGDocRegFacturas.TabIndex = 5
        '
        'dgtProcesso
        '
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 404
        '
        'rbtPessoalActivo
        '
        Me.rbtPessoalActivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtPessoalActivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rbtPessoalActivo.Location = New System.Drawing.Point(225, 7)
        Me.rbtPessoalActivo.Name = "rbtPessoalActivo"
        Me.rbtPessoalActivo.Size = New System.Drawing.Size(108, 24)
        Me.rbtPessoalActivo.TabIndex = 6
        Me.rbtPessoalActivo.Text = "Pessoal Ativo"
        '
        'rbtPessoalActivoNActivo
        '
        Me.rbtPessoalActivoNActivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtPessoalActivoNActivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.rbtPessoalActivoNActivo.Location = New System.Drawing.Point(339, 7)
        Me.rbtPessoalActivoNActivo.Name = "rbtPessoalActivoNActivo"
        Me.rbtPessoalActivoNActivo.Size = New System.Drawing.Size(176, 24)
        Me.rbtPessoalActivoNActivo.TabIndex = 7
        Me.rbtPessoalActivoNActivo.Text = "Pessoal Ativo/ Não Ativo"
        '
        'J_EscolheDocPessoal
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = CType(1, Gizmox.WebGUI.Forms.BorderStyle)
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.rbtPessoalActivoNActivo)
        Me.Controls.Add(Me.rbtPessoalActivo)
        Me.Controls.Add(Me.DGDocRegFacturas)
        Me.Controls.Add(Me.txtNDoc)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(525, 348)
        Me.Text = "Listagem de funcionários/docentes"
        CType(Me.DGDocRegFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNDoc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGDocRegFacturas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents rbtPessoalActivo As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtPessoalActivoNActivo As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
