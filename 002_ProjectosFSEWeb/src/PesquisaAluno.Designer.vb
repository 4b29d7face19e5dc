<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PesquisaAluno
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtPesquisa = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.DGAlunos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGAlunos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPesquisa
        '
        Me.txtPesquisa.AllowDrag = False
        Me.txtPesquisa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPesquisa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPesquisa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtPesquisa.Location = New System.Drawing.Point(84, 13)
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Size = New System.Drawing.Size(299, 20)
        Me.txtPesquisa.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Pesquisa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGAlunos
        '
        Me.DGAlunos.AllowDrag = False
        Me.DGAlunos.AllowUserToAddRows = False
        Me.DGAlunos.AllowUserToDeleteRows = False
        Me.DGAlunos.AllowUserToResizeColumns = False
        Me.DGAlunos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAlunos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGAlunos.BackgroundColor = System.Drawing.Color.White
        Me.DGAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAlunos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAlunos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGAlunos.ColumnHeadersHeight = 26
        Me.DGAlunos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome})
        Me.DGAlunos.Location = New System.Drawing.Point(12, 39)
        Me.DGAlunos.Name = "DGAlunos"
        Me.DGAlunos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAlunos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAlunos.RowHeadersVisible = False
        Me.DGAlunos.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGAlunos.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAlunos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAlunos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAlunos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAlunos.Size = New System.Drawing.Size(371, 289)
        Me.DGAlunos.TabIndex = 5
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Processo"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtProcesso.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.MinimumWidth = 300
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNome.Width = 300
        '
        'PesquisaAluno
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.DGAlunos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPesquisa)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(394, 339)
        Me.Text = "Procurar aluno"
        CType(Me.DGAlunos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtPesquisa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DGAlunos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
