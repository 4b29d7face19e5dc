<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurmaAlojamento
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.PASemGestRec = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNDoc = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.DGTurmaAlojamento = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtalojamentoNProc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAlojamentoNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAlojamentoTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.lbltotal = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.PASemGestRec.SuspendLayout()
        CType(Me.DGTurmaAlojamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnGuardar.Location = New System.Drawing.Point(567, 353)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'PASemGestRec
        '
        Me.PASemGestRec.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.PASemGestRec.Controls.Add(Me.txtNDoc)
        Me.PASemGestRec.Controls.Add(Me.Label1)
        Me.PASemGestRec.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PASemGestRec.Location = New System.Drawing.Point(0, 349)
        Me.PASemGestRec.Name = "PASemGestRec"
        Me.PASemGestRec.Size = New System.Drawing.Size(280, 30)
        Me.PASemGestRec.TabIndex = 13
        Me.PASemGestRec.Visible = False
        '
        'txtNDoc
        '
        Me.txtNDoc.AllowDrag = False
        Me.txtNDoc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNDoc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNDoc.Location = New System.Drawing.Point(58, 2)
        Me.txtNDoc.Name = "txtNDoc"
        Me.txtNDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtNDoc.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Doc."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGTurmaAlojamento
        '
        Me.DGTurmaAlojamento.AllowDrag = False
        Me.DGTurmaAlojamento.AllowUserToAddRows = False
        Me.DGTurmaAlojamento.AllowUserToDeleteRows = False
        Me.DGTurmaAlojamento.AllowUserToResizeColumns = False
        Me.DGTurmaAlojamento.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTurmaAlojamento.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGTurmaAlojamento.BackgroundColor = System.Drawing.Color.White
        Me.DGTurmaAlojamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGTurmaAlojamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedDouble
        Me.DGTurmaAlojamento.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTurmaAlojamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGTurmaAlojamento.ColumnHeadersHeight = 26
        Me.DGTurmaAlojamento.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtalojamentoNProc, Me.dgtAlojamentoNome, Me.dgtAlojamentoTotal, Me.DataGridViewTextBoxColumn21})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DGTurmaAlojamento, 3)
        Me.DGTurmaAlojamento.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGTurmaAlojamento.Location = New System.Drawing.Point(0, 0)
        Me.DGTurmaAlojamento.Name = "DGTurmaAlojamento"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTurmaAlojamento.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGTurmaAlojamento.RowHeadersVisible = False
        Me.DGTurmaAlojamento.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGTurmaAlojamento.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGTurmaAlojamento.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTurmaAlojamento.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTurmaAlojamento.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGTurmaAlojamento.Size = New System.Drawing.Size(590, 349)
        Me.DGTurmaAlojamento.TabIndex = 1
        Me.DGTurmaAlojamento.UseInternalPaging = False
        '
        'dgtalojamentoNProc
        '
        Me.dgtalojamentoNProc.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtalojamentoNProc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtalojamentoNProc.HeaderText = "Nº Proc"
        Me.dgtalojamentoNProc.Name = "dgtalojamentoNProc"
        Me.dgtalojamentoNProc.ReadOnly = True
        Me.dgtalojamentoNProc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtalojamentoNProc.Width = 65
        '
        'dgtAlojamentoNome
        '
        Me.dgtAlojamentoNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtAlojamentoNome.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtAlojamentoNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAlojamentoNome.HeaderText = "Nome"
        Me.dgtAlojamentoNome.MinimumWidth = 383
        Me.dgtAlojamentoNome.Name = "dgtAlojamentoNome"
        Me.dgtAlojamentoNome.ReadOnly = True
        Me.dgtAlojamentoNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtAlojamentoTotal
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.dgtAlojamentoTotal.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtAlojamentoTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAlojamentoTotal.HeaderText = "Total"
        Me.dgtAlojamentoTotal.MinimumWidth = 95
        Me.dgtAlojamentoTotal.Name = "dgtAlojamentoTotal"
        Me.dgtAlojamentoTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtAlojamentoTotal.Width = 95
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn21.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn21.HeaderText = " "
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.Width = 18
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbltotal, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGTurmaAlojamento, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PASemGestRec, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 2, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 379)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'lbltotal
        '
        Me.lbltotal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lbltotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lbltotal.Location = New System.Drawing.Point(280, 349)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbltotal.Size = New System.Drawing.Size(280, 30)
        Me.lbltotal.TabIndex = 3
        Me.lbltotal.Text = "Total: "
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label2.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(590, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Detalhe"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(590, 25)
        Me.Panel2.TabIndex = 12
        '
        'J_CriaDocumentoTurmaAlojamento
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(610, 424)
        Me.PASemGestRec.ResumeLayout(False)
        CType(Me.DGTurmaAlojamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGTurmaAlojamento As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtalojamentoNProc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAlojamentoNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAlojamentoTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PASemGestRec As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtNDoc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents lbltotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
End Class
