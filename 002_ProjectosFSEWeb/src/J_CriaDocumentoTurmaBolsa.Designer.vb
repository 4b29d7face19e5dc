<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurmaBolsa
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
        Me.DGBolsa = New Gizmox.WebGUI.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeBolsa = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtMedia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHForm = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtValorHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.btCarregarHoras = New Gizmox.WebGUI.Forms.Button()
        Me.lbltotal = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGBolsa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGBolsa
        '
        Me.DGBolsa.AllowDrag = False
        Me.DGBolsa.AllowUserToAddRows = False
        Me.DGBolsa.AllowUserToDeleteRows = False
        Me.DGBolsa.AllowUserToResizeColumns = False
        Me.DGBolsa.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBolsa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGBolsa.BackgroundColor = System.Drawing.Color.White
        Me.DGBolsa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGBolsa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGBolsa.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.Horizontal
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBolsa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGBolsa.ColumnHeadersHeight = 26
        Me.DGBolsa.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.dgtNomeBolsa, Me.dgtMedia, Me.dgtHForm, Me.dgtValorHora, Me.dgtTotal, Me.DataGridViewTextBoxColumn7})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DGBolsa, 5)
        Me.DGBolsa.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGBolsa.Location = New System.Drawing.Point(0, 0)
        Me.DGBolsa.Name = "DGBolsa"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGBolsa.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGBolsa.RowHeadersVisible = False
        Me.DGBolsa.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGBolsa.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGBolsa.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGBolsa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGBolsa.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGBolsa.Size = New System.Drawing.Size(590, 349)
        Me.DGBolsa.TabIndex = 1
        Me.DGBolsa.UseInternalPaging = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn10.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn10.HeaderText = "Nº Proc"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.Width = 65
        '
        'dgtNomeBolsa
        '
        Me.dgtNomeBolsa.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtNomeBolsa.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNomeBolsa.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeBolsa.HeaderText = "Nome"
        Me.dgtNomeBolsa.MinimumWidth = 163
        Me.dgtNomeBolsa.Name = "dgtNomeBolsa"
        Me.dgtNomeBolsa.ReadOnly = True
        Me.dgtNomeBolsa.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtMedia
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = Nothing
        Me.dgtMedia.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtMedia.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtMedia.HeaderText = "Méd. Horas/Dia"
        Me.dgtMedia.MinimumWidth = 100
        Me.dgtMedia.Name = "dgtMedia"
        Me.dgtMedia.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        '
        'dgtHForm
        '
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.NullValue = Nothing
        Me.dgtHForm.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtHForm.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHForm.HeaderText = "Nº Horas Form"
        Me.dgtHForm.MinimumWidth = 95
        Me.dgtHForm.Name = "dgtHForm"
        Me.dgtHForm.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtHForm.Width = 95
        '
        'dgtValorHora
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.NullValue = Nothing
        Me.dgtValorHora.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtValorHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtValorHora.HeaderText = "Valor Hora"
        Me.dgtValorHora.MinimumWidth = 75
        Me.dgtValorHora.Name = "dgtValorHora"
        Me.dgtValorHora.ReadOnly = True
        Me.dgtValorHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtValorHora.Width = 75
        '
        'dgtTotal
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.MinimumWidth = 45
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.ReadOnly = True
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotal.Width = 45
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn7.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn7.HeaderText = " "
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.Width = 18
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btCarregarHoras, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGBolsa, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbltotal, 3, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 379)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'btCarregarHoras
        '
        Me.btCarregarHoras.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btCarregarHoras.CustomTemplate = "BtSoTexto"
        Me.btCarregarHoras.Location = New System.Drawing.Point(0, 356)
        Me.btCarregarHoras.Name = "btCarregarHoras"
        Me.btCarregarHoras.Size = New System.Drawing.Size(140, 23)
        Me.btCarregarHoras.TabIndex = 0
        Me.btCarregarHoras.Text = "Carregar horas FCT"
        '
        'lbltotal
        '
        Me.lbltotal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lbltotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lbltotal.Location = New System.Drawing.Point(420, 349)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbltotal.Size = New System.Drawing.Size(140, 30)
        Me.lbltotal.TabIndex = 3
        Me.lbltotal.Text = "Total: "
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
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
        'J_CriaDocumentoTurmaBolsa
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(610, 424)
        CType(Me.DGBolsa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGBolsa As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeBolsa As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtMedia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHForm As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtValorHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbltotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btCarregarHoras As Gizmox.WebGUI.Forms.Button
End Class
