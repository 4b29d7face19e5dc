<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoIndividualAlimentacao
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
        Me.lblEscalaoAluno = New Gizmox.WebGUI.Forms.Label()
        Me.lblEscalao = New Gizmox.WebGUI.Forms.Label()
        Me.txtNRefeicoes = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblNRefeicoes = New Gizmox.WebGUI.Forms.Label()
        Me.txtValorUnitario = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblValorUnitario = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalAlimentacao = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblValor = New Gizmox.WebGUI.Forms.Label()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.txtNRefeicoes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValorUnitario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalAlimentacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEscalaoAluno
        '
        Me.lblEscalaoAluno.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscalaoAluno.Location = New System.Drawing.Point(151, 0)
        Me.lblEscalaoAluno.Name = "lblEscalaoAluno"
        Me.lblEscalaoAluno.Size = New System.Drawing.Size(120, 23)
        Me.lblEscalaoAluno.TabIndex = 1
        Me.lblEscalaoAluno.Text = ""
        Me.lblEscalaoAluno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEscalao
        '
        Me.lblEscalao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblEscalao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblEscalao.Location = New System.Drawing.Point(0, 0)
        Me.lblEscalao.Name = "lblEscalao"
        Me.lblEscalao.Size = New System.Drawing.Size(131, 23)
        Me.lblEscalao.TabIndex = 22
        Me.lblEscalao.Text = "Escalão"
        Me.lblEscalao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNRefeicoes
        '
        Me.txtNRefeicoes.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtNRefeicoes.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNRefeicoes.DecimalPlaces = 0
        Me.txtNRefeicoes.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNRefeicoes.HideButtons = True
        Me.txtNRefeicoes.Location = New System.Drawing.Point(151, 25)
        Me.txtNRefeicoes.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtNRefeicoes.Name = "txtNRefeicoes"
        Me.txtNRefeicoes.Size = New System.Drawing.Size(120, 20)
        Me.txtNRefeicoes.TabIndex = 2
        Me.txtNRefeicoes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblNRefeicoes
        '
        Me.lblNRefeicoes.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNRefeicoes.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNRefeicoes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNRefeicoes.Location = New System.Drawing.Point(0, 25)
        Me.lblNRefeicoes.Name = "lblNRefeicoes"
        Me.lblNRefeicoes.Size = New System.Drawing.Size(131, 23)
        Me.lblNRefeicoes.TabIndex = 23
        Me.lblNRefeicoes.Text = "N.º refeições"
        Me.lblNRefeicoes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValorUnitario
        '
        Me.txtValorUnitario.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtValorUnitario.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValorUnitario.DecimalPlaces = 2
        Me.txtValorUnitario.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorUnitario.HideButtons = True
        Me.txtValorUnitario.Location = New System.Drawing.Point(151, 50)
        Me.txtValorUnitario.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtValorUnitario.Name = "txtValorUnitario"
        Me.txtValorUnitario.Size = New System.Drawing.Size(120, 20)
        Me.txtValorUnitario.TabIndex = 3
        Me.txtValorUnitario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblValorUnitario
        '
        Me.lblValorUnitario.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblValorUnitario.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorUnitario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblValorUnitario.Location = New System.Drawing.Point(0, 50)
        Me.lblValorUnitario.Name = "lblValorUnitario"
        Me.lblValorUnitario.Size = New System.Drawing.Size(131, 23)
        Me.lblValorUnitario.TabIndex = 24
        Me.lblValorUnitario.Text = "Valor unitário"
        Me.lblValorUnitario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalAlimentacao
        '
        Me.txtTotalAlimentacao.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtTotalAlimentacao.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTotalAlimentacao.DecimalPlaces = 2
        Me.txtTotalAlimentacao.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalAlimentacao.HideButtons = True
        Me.txtTotalAlimentacao.Location = New System.Drawing.Point(151, 75)
        Me.txtTotalAlimentacao.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtTotalAlimentacao.Name = "txtTotalAlimentacao"
        Me.txtTotalAlimentacao.ReadOnly = True
        Me.txtTotalAlimentacao.Size = New System.Drawing.Size(120, 20)
        Me.txtTotalAlimentacao.TabIndex = 4
        Me.txtTotalAlimentacao.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblValor
        '
        Me.lblValor.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblValor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblValor.Location = New System.Drawing.Point(0, 75)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(131, 23)
        Me.lblValor.TabIndex = 25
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
        Me.btnGuardar.Location = New System.Drawing.Point(260, 100)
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
        Me.TableLayoutPanel1.Controls.Add(Me.lblEscalaoAluno, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblEscalao, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNRefeicoes, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNRefeicoes, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtValorUnitario, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValorUnitario, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTotalAlimentacao, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblValor, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 2, 4)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 35)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(283, 127)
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
        'J_CriaDocumentoIndividualAlimentacao
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(303, 172)
        CType(Me.txtNRefeicoes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValorUnitario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalAlimentacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblEscalaoAluno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblEscalao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNRefeicoes As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblNRefeicoes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtValorUnitario As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblValorUnitario As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalAlimentacao As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblValor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

End Class
