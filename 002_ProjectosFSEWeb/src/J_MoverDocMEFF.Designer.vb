<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_MoverDocMEFF
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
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
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtSubRubrica = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNDoc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFornecedor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVImp = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTImputacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCkb = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.cmbFornecedor = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbDataDoc = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNDoc = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSubRub = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMEFFInicial = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.btAlterar = New Gizmox.WebGUI.Forms.Button()
        Me.CheckBox1 = New Gizmox.WebGUI.Forms.CheckBox()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG
        '
        Me.DG.AllowDrag = False
        Me.DG.AllowDragTargetsPropagation = False
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AllowUserToResizeColumns = False
        Me.DG.AllowUserToResizeRows = False
        Me.DG.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtSubRubrica, Me.dgtNDoc, Me.dgtData, Me.dgtFornecedor, Me.dgtVImp, Me.dgtTImputacao, Me.dgtCkb, Me.DataGridViewTextBoxColumn7})
        Me.DG.Location = New System.Drawing.Point(9, 37)
        Me.DG.Name = "DG"
        Me.DG.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DG.Size = New System.Drawing.Size(596, 358)
        Me.DG.TabIndex = 0
        '
        'dgtSubRubrica
        '
        Me.dgtSubRubrica.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtSubRubrica.HeaderText = "Sub. Rubrica"
        Me.dgtSubRubrica.Name = "dgtSubRubrica"
        Me.dgtSubRubrica.ReadOnly = True
        Me.dgtSubRubrica.Width = 143
        '
        'dgtNDoc
        '
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNDoc.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNDoc.HeaderText = "N.º Doc."
        Me.dgtNDoc.Name = "dgtNDoc"
        Me.dgtNDoc.ReadOnly = True
        Me.dgtNDoc.Width = 50
        '
        'dgtData
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtData.HeaderText = "Data Doc."
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Width = 70
        '
        'dgtFornecedor
        '
        Me.dgtFornecedor.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtFornecedor.HeaderText = "Fornecedor"
        Me.dgtFornecedor.Name = "dgtFornecedor"
        Me.dgtFornecedor.ReadOnly = True
        Me.dgtFornecedor.Width = 143
        '
        'dgtVImp
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtVImp.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtVImp.HeaderText = "V. Imp."
        Me.dgtVImp.Name = "dgtVImp"
        Me.dgtVImp.ReadOnly = True
        Me.dgtVImp.Width = 70
        '
        'dgtTImputacao
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTImputacao.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtTImputacao.HeaderText = "T. Imp."
        Me.dgtTImputacao.Name = "dgtTImputacao"
        Me.dgtTImputacao.ReadOnly = True
        Me.dgtTImputacao.Width = 70
        '
        'dgtCkb
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = False
        Me.dgtCkb.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtCkb.HeaderText = " "
        Me.dgtCkb.Name = "dgtCkb"
        Me.dgtCkb.Width = 30
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn7.HeaderText = " "
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 18
        '
        'cmbFornecedor
        '
        Me.cmbFornecedor.AllowDrag = False
        Me.cmbFornecedor.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFornecedor.FormattingEnabled = True
        Me.cmbFornecedor.Location = New System.Drawing.Point(372, 11)
        Me.cmbFornecedor.Name = "cmbFornecedor"
        Me.cmbFornecedor.Size = New System.Drawing.Size(121, 21)
        Me.cmbFornecedor.TabIndex = 1
        '
        'cmbDataDoc
        '
        Me.cmbDataDoc.AllowDrag = False
        Me.cmbDataDoc.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataDoc.FormattingEnabled = True
        Me.cmbDataDoc.Location = New System.Drawing.Point(251, 11)
        Me.cmbDataDoc.Name = "cmbDataDoc"
        Me.cmbDataDoc.Size = New System.Drawing.Size(121, 21)
        Me.cmbDataDoc.TabIndex = 1
        '
        'cmbNDoc
        '
        Me.cmbNDoc.AllowDrag = False
        Me.cmbNDoc.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNDoc.FormattingEnabled = True
        Me.cmbNDoc.Location = New System.Drawing.Point(130, 11)
        Me.cmbNDoc.Name = "cmbNDoc"
        Me.cmbNDoc.Size = New System.Drawing.Size(121, 21)
        Me.cmbNDoc.TabIndex = 1
        '
        'cmbSubRub
        '
        Me.cmbSubRub.AllowDrag = False
        Me.cmbSubRub.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubRub.FormattingEnabled = True
        Me.cmbSubRub.Location = New System.Drawing.Point(9, 11)
        Me.cmbSubRub.Name = "cmbSubRub"
        Me.cmbSubRub.Size = New System.Drawing.Size(121, 21)
        Me.cmbSubRub.TabIndex = 1
        '
        'cmbMEFFInicial
        '
        Me.cmbMEFFInicial.AllowDrag = False
        Me.cmbMEFFInicial.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFFInicial.FormattingEnabled = True
        Me.cmbMEFFInicial.Location = New System.Drawing.Point(399, 407)
        Me.cmbMEFFInicial.Name = "cmbMEFFInicial"
        Me.cmbMEFFInicial.Size = New System.Drawing.Size(121, 21)
        Me.cmbMEFFInicial.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(351, 408)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "MEFF"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btAlterar
        '
        Me.btAlterar.Location = New System.Drawing.Point(530, 405)
        Me.btAlterar.Name = "btAlterar"
        Me.btAlterar.Size = New System.Drawing.Size(75, 23)
        Me.btAlterar.TabIndex = 3
        Me.btAlterar.Text = "Alterar"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(546, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Todos"
        '
        'J_MoverDocMEFF
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btAlterar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMEFFInicial)
        Me.Controls.Add(Me.cmbSubRub)
        Me.Controls.Add(Me.cmbNDoc)
        Me.Controls.Add(Me.cmbDataDoc)
        Me.Controls.Add(Me.cmbFornecedor)
        Me.Controls.Add(Me.DG)
        Me.CustomTemplate = "PopUpMove"
        Me.Size = New System.Drawing.Size(614, 438)
        Me.Text = "Mover documentos"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtSubRubrica As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNDoc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFornecedor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVImp As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTImputacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCkb As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbFornecedor As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbDataDoc As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNDoc As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSubRub As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMEFFInicial As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btAlterar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CheckBox1 As Gizmox.WebGUI.Forms.CheckBox
End Class
