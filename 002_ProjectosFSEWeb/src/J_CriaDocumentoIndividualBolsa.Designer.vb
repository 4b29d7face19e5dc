<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoIndividualBolsa
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHorasDia = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblHorasDia = New Gizmox.WebGUI.Forms.Label()
        Me.txtHorasFormacao = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblHorasFormacao = New Gizmox.WebGUI.Forms.Label()
        Me.lblValorIAS = New Gizmox.WebGUI.Forms.Label()
        Me.lblIAS = New Gizmox.WebGUI.Forms.Label()
        Me.lblValorHoraCalc = New Gizmox.WebGUI.Forms.Label()
        Me.lblValorHora = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalBolsa = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblValor = New Gizmox.WebGUI.Forms.Label()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.txtHorasDia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHorasFormacao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalBolsa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtHorasDia
        '
        Me.txtHorasDia.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtHorasDia.CurrentValue = New Decimal(New Integer() {7, 0, 0, 0})
        Me.txtHorasDia.DecimalPlaces = 2
        Me.txtHorasDia.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorasDia.HideButtons = True
        Me.txtHorasDia.Location = New System.Drawing.Point(151, 0)
        Me.txtHorasDia.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtHorasDia.Name = "txtHorasDia"
        Me.txtHorasDia.Size = New System.Drawing.Size(120, 20)
        Me.txtHorasDia.TabIndex = 1
        Me.txtHorasDia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblHorasDia
        '
        Me.lblHorasDia.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblHorasDia.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorasDia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblHorasDia.Location = New System.Drawing.Point(0, 0)
        Me.lblHorasDia.Name = "lblHorasDia"
        Me.lblHorasDia.Size = New System.Drawing.Size(131, 23)
        Me.lblHorasDia.TabIndex = 22
        Me.lblHorasDia.Text = "Horas por dia"
        Me.lblHorasDia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHorasFormacao
        '
        Me.txtHorasFormacao.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtHorasFormacao.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHorasFormacao.DecimalPlaces = 2
        Me.txtHorasFormacao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorasFormacao.HideButtons = True
        Me.txtHorasFormacao.Location = New System.Drawing.Point(151, 25)
        Me.txtHorasFormacao.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtHorasFormacao.Name = "txtHorasFormacao"
        Me.txtHorasFormacao.Size = New System.Drawing.Size(120, 20)
        Me.txtHorasFormacao.TabIndex = 2
        Me.txtHorasFormacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblHorasFormacao
        '
        Me.lblHorasFormacao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblHorasFormacao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHorasFormacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblHorasFormacao.Location = New System.Drawing.Point(0, 25)
        Me.lblHorasFormacao.Name = "lblHorasFormacao"
        Me.lblHorasFormacao.Size = New System.Drawing.Size(131, 23)
        Me.lblHorasFormacao.TabIndex = 23
        Me.lblHorasFormacao.Text = "Horas de formação"
        Me.lblHorasFormacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorIAS
        '
        Me.lblValorIAS.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorIAS.Location = New System.Drawing.Point(151, 50)
        Me.lblValorIAS.Name = "lblValorIAS"
        Me.lblValorIAS.Size = New System.Drawing.Size(120, 23)
        Me.lblValorIAS.TabIndex = 3
        Me.lblValorIAS.Text = ""
        Me.lblValorIAS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIAS
        '
        Me.lblIAS.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblIAS.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIAS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblIAS.Location = New System.Drawing.Point(0, 50)
        Me.lblIAS.Name = "lblIAS"
        Me.lblIAS.Size = New System.Drawing.Size(131, 23)
        Me.lblIAS.TabIndex = 24
        Me.lblIAS.Text = "IAS"
        Me.lblIAS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorHoraCalc
        '
        Me.lblValorHoraCalc.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorHoraCalc.Location = New System.Drawing.Point(151, 75)
        Me.lblValorHoraCalc.Name = "lblValorHoraCalc"
        Me.lblValorHoraCalc.Size = New System.Drawing.Size(120, 23)
        Me.lblValorHoraCalc.TabIndex = 4
        Me.lblValorHoraCalc.Text = ""
        Me.lblValorHoraCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorHora
        '
        Me.lblValorHora.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblValorHora.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorHora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblValorHora.Location = New System.Drawing.Point(0, 75)
        Me.lblValorHora.Name = "lblValorHora"
        Me.lblValorHora.Size = New System.Drawing.Size(131, 23)
        Me.lblValorHora.TabIndex = 25
        Me.lblValorHora.Text = "Valor hora"
        Me.lblValorHora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalBolsa
        '
        Me.txtTotalBolsa.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtTotalBolsa.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTotalBolsa.DecimalPlaces = 2
        Me.txtTotalBolsa.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalBolsa.HideButtons = True
        Me.txtTotalBolsa.Location = New System.Drawing.Point(151, 100)
        Me.txtTotalBolsa.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtTotalBolsa.Name = "txtTotalBolsa"
        Me.txtTotalBolsa.ReadOnly = True
        Me.txtTotalBolsa.Size = New System.Drawing.Size(120, 20)
        Me.txtTotalBolsa.TabIndex = 5
        Me.txtTotalBolsa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblValor
        '
        Me.lblValor.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblValor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblValor.Location = New System.Drawing.Point(0, 100)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(131, 23)
        Me.lblValor.TabIndex = 26
        Me.lblValor.Text = "Valor"
        Me.lblValor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(260, 125)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtHorasDia, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblHorasDia, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtHorasFormacao, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblHorasFormacao, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValorIAS, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIAS, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValorHoraCalc, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValorHora, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTotalBolsa, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValor, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 2, 5)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(283, 152)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Black)
        Me.Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Detalhe"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(283, 25)
        Me.Panel2.TabIndex = 12
        '
        'J_CriaDocumentoIndividualBolsa
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(303, 197)
        CType(Me.txtHorasDia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHorasFormacao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalBolsa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtHorasDia As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblHorasDia As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtHorasFormacao As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblHorasFormacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblValorIAS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblIAS As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblValorHoraCalc As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblValorHora As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalBolsa As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblValor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

End Class
