<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurmaMaterial
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGMaterialEstudo = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNProc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.lbltotal = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGMaterialEstudo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGMaterialEstudo
        '
        Me.DGMaterialEstudo.AllowDrag = False
        Me.DGMaterialEstudo.AllowUserToAddRows = False
        Me.DGMaterialEstudo.AllowUserToDeleteRows = False
        Me.DGMaterialEstudo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMaterialEstudo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMaterialEstudo.BackgroundColor = System.Drawing.Color.White
        Me.DGMaterialEstudo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGMaterialEstudo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGMaterialEstudo.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMaterialEstudo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGMaterialEstudo.ColumnHeadersHeight = 26
        Me.DGMaterialEstudo.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNProc, Me.dgtNome, Me.dgtEscalao, Me.dgtTotal, Me.DataGridViewTextBoxColumn17})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DGMaterialEstudo, 2)
        Me.DGMaterialEstudo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGMaterialEstudo.Location = New System.Drawing.Point(0, 0)
        Me.DGMaterialEstudo.Name = "DGMaterialEstudo"
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMaterialEstudo.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DGMaterialEstudo.RowHeadersVisible = False
        Me.DGMaterialEstudo.RowHeadersWidth = 50
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DGMaterialEstudo.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGMaterialEstudo.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMaterialEstudo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMaterialEstudo.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGMaterialEstudo.Size = New System.Drawing.Size(590, 349)
        Me.DGMaterialEstudo.TabIndex = 1
        Me.DGMaterialEstudo.UseInternalPaging = False
        '
        'dgtNProc
        '
        Me.dgtNProc.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtNProc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNProc.HeaderText = "Nº Proc"
        Me.dgtNProc.Name = "dgtNProc"
        Me.dgtNProc.ReadOnly = True
        Me.dgtNProc.Width = 65
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        '
        'dgtEscalao
        '
        DataGridViewCellStyle23.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("en-GB")
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgtEscalao.HeaderText = "Escalão"
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.Width = 70
        '
        'dgtTotal
        '
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.NullValue = Nothing
        Me.dgtTotal.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtTotal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotal.HeaderText = "Total"
        Me.dgtTotal.Name = "dgtTotal"
        Me.dgtTotal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTotal.Width = 45
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn17.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn17.HeaderText = " "
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.Width = 18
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGMaterialEstudo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbltotal)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 379)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'lbltotal
        '
        Me.lbltotal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lbltotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lbltotal.Location = New System.Drawing.Point(0, 349)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbltotal.Size = New System.Drawing.Size(560, 30)
        Me.lbltotal.TabIndex = 3
        Me.lbltotal.Text = "Total: "
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'J_CriaDocumentoTurmaMaterial
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(610, 424)
        CType(Me.DGMaterialEstudo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGMaterialEstudo As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNProc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lbltotal As Gizmox.WebGUI.Forms.Label
End Class
