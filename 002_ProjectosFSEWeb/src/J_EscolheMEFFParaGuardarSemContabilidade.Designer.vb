<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_EscolheMEFFParaGuardarSemContabilidade
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox Designer
    'It can be modified using the Gizmox Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.Label36 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMEFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtRDF = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataDocumentoDespesa = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoDespesa = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroDocumentoPagamento = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTipoDocumentoPagamento = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.txtDataLancamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataDocumentoPagamento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.GroupBox1.SuspendLayout()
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
        Me.btnGuardar.Location = New System.Drawing.Point(274, 262)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'Label36
        '
        Me.Label36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(11, 7)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(38, 22)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "MEFF"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMEFF
        '
        Me.cmbMEFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMEFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFF.ForeColor = System.Drawing.Color.DarkGray
        Me.cmbMEFF.Location = New System.Drawing.Point(55, 9)
        Me.cmbMEFF.Name = "cmbMEFF"
        Me.cmbMEFF.Size = New System.Drawing.Size(126, 21)
        Me.cmbMEFF.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtRDF)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDataDocumentoDespesa)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtNumeroDocumentoDespesa)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtNumeroDocumentoPagamento)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbTipoDocumentoPagamento)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtDataLancamento)
        Me.GroupBox1.Controls.Add(Me.txtDataDocumentoPagamento)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(9, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 217)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Completar informação do documento"
        '
        'txtRDF
        '
        Me.txtRDF.AllowDrag = False
        Me.txtRDF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtRDF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtRDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtRDF.Location = New System.Drawing.Point(175, 25)
        Me.txtRDF.Name = "txtRDF"
        Me.txtRDF.Size = New System.Drawing.Size(102, 20)
        Me.txtRDF.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(51, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Doc. RDF"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(48, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Data Lançamento"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(51, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nº Doc. Despesa"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataDocumentoDespesa
        '
        Me.txtDataDocumentoDespesa.AllowDrag = False
        Me.txtDataDocumentoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataDocumentoDespesa.CustomStyle = "Masked"
        Me.txtDataDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoDespesa.Location = New System.Drawing.Point(175, 158)
        Me.txtDataDocumentoDespesa.Mask = "##-##-####"
        Me.txtDataDocumentoDespesa.Name = "txtDataDocumentoDespesa"
        Me.txtDataDocumentoDespesa.Size = New System.Drawing.Size(102, 20)
        Me.txtDataDocumentoDespesa.TabIndex = 0
        Me.txtDataDocumentoDespesa.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(16, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Data Doc. Despesa"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoDespesa
        '
        Me.txtNumeroDocumentoDespesa.AllowDrag = False
        Me.txtNumeroDocumentoDespesa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoDespesa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDocumentoDespesa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoDespesa.Location = New System.Drawing.Point(175, 77)
        Me.txtNumeroDocumentoDespesa.Name = "txtNumeroDocumentoDespesa"
        Me.txtNumeroDocumentoDespesa.Size = New System.Drawing.Size(102, 20)
        Me.txtNumeroDocumentoDespesa.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(48, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Nº Doc. Pagamento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroDocumentoPagamento
        '
        Me.txtNumeroDocumentoPagamento.AllowDrag = False
        Me.txtNumeroDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroDocumentoPagamento.Location = New System.Drawing.Point(175, 104)
        Me.txtNumeroDocumentoPagamento.Name = "txtNumeroDocumentoPagamento"
        Me.txtNumeroDocumentoPagamento.Size = New System.Drawing.Size(102, 20)
        Me.txtNumeroDocumentoPagamento.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(29, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Tipo Doc. Pagamento"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTipoDocumentoPagamento
        '
        Me.cmbTipoDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTipoDocumentoPagamento.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDocumentoPagamento.DropDownWidth = 150
        Me.cmbTipoDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTipoDocumentoPagamento.Location = New System.Drawing.Point(175, 131)
        Me.cmbTipoDocumentoPagamento.Name = "cmbTipoDocumentoPagamento"
        Me.cmbTipoDocumentoPagamento.Size = New System.Drawing.Size(102, 21)
        Me.cmbTipoDocumentoPagamento.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(13, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(153, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Data Doc. Pagamento"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataLancamento
        '
        Me.txtDataLancamento.AllowDrag = False
        Me.txtDataLancamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataLancamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataLancamento.CustomStyle = "Masked"
        Me.txtDataLancamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataLancamento.Location = New System.Drawing.Point(175, 51)
        Me.txtDataLancamento.Mask = "##-##-####"
        Me.txtDataLancamento.Name = "txtDataLancamento"
        Me.txtDataLancamento.Size = New System.Drawing.Size(102, 20)
        Me.txtDataLancamento.TabIndex = 0
        Me.txtDataLancamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataDocumentoPagamento
        '
        Me.txtDataDocumentoPagamento.AllowDrag = False
        Me.txtDataDocumentoPagamento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataDocumentoPagamento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataDocumentoPagamento.CustomStyle = "Masked"
        Me.txtDataDocumentoPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataDocumentoPagamento.Location = New System.Drawing.Point(175, 185)
        Me.txtDataDocumentoPagamento.Mask = "##-##-####"
        Me.txtDataDocumentoPagamento.Name = "txtDataDocumentoPagamento"
        Me.txtDataDocumentoPagamento.Size = New System.Drawing.Size(102, 20)
        Me.txtDataDocumentoPagamento.TabIndex = 0
        Me.txtDataDocumentoPagamento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'J_EscolheMEFFParaGuardarSemContabilidade
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.cmbMEFF)
        Me.Controls.Add(Me.Label36)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(306, 298)
        Me.Text = "MEFF do documento"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label36 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMEFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataDocumentoDespesa As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoDespesa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroDocumentoPagamento As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTipoDocumentoPagamento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDataLancamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataDocumentoPagamento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtRDF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
End Class
