<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurmaAlimentacao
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
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.PASemGestRec = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNDoc = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btnRecalcular = New Gizmox.WebGUI.Forms.Button()
        Me.lbltotal = New Gizmox.WebGUI.Forms.Label()
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtP = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNRefeicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVUni = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtVTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.PASemGestRec.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.[Default]
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(567, 354)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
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
        Me.PASemGestRec.Size = New System.Drawing.Size(270, 30)
        Me.PASemGestRec.TabIndex = 13
        Me.PASemGestRec.Visible = False
        '
        'txtNDoc
        '
        Me.txtNDoc.AllowDrag = False
        Me.txtNDoc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNDoc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNDoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNDoc.Location = New System.Drawing.Point(58, 3)
        Me.txtNDoc.Name = "txtNDoc"
        Me.txtNDoc.Size = New System.Drawing.Size(100, 20)
        Me.txtNDoc.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nº Doc."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRecalcular
        '
        Me.btnRecalcular.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnRecalcular.BackColor = System.Drawing.Color.White
        Me.btnRecalcular.CustomStyle = "F"
        Me.btnRecalcular.CustomTemplate = "BtRefresh_Style"
        Me.btnRecalcular.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.[Default]
        Me.btnRecalcular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecalcular.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnRecalcular.Location = New System.Drawing.Point(567, 0)
        Me.btnRecalcular.Name = "btnRecalcular"
        Me.btnRecalcular.Size = New System.Drawing.Size(23, 24)
        Me.btnRecalcular.TabIndex = 0
        Me.btnRecalcular.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btnRecalcular, "Recalcular")
        Me.btnRecalcular.Visible = False
        '
        'lbltotal
        '
        Me.lbltotal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lbltotal.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lbltotal.Location = New System.Drawing.Point(290, 349)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.lbltotal.Size = New System.Drawing.Size(270, 30)
        Me.lbltotal.TabIndex = 3
        Me.lbltotal.Text = "Total: "
        Me.lbltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DG
        '
        Me.DG.AllowDrag = False
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AllowUserToResizeColumns = False
        Me.DG.AllowUserToResizeRows = False
        Me.DG.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtP, Me.dgtNome, Me.dgtEscalao, Me.dgtNRefeicao, Me.dgtVUni, Me.dgtVTotal, Me.DataGridViewTextBoxColumn2})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DG, 4)
        Me.DG.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DG.Location = New System.Drawing.Point(0, 25)
        Me.DG.Name = "DG"
        Me.TableLayoutPanel1.SetRowSpan(Me.DG, 2)
        Me.DG.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DG.Size = New System.Drawing.Size(590, 324)
        Me.DG.TabIndex = 14
        Me.DG.UseInternalPaging = False
        '
        'dgtP
        '
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtP.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtP.HeaderText = "N.º Proc"
        Me.dgtP.Name = "dgtP"
        Me.dgtP.ReadOnly = True
        Me.dgtP.Width = 70
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        '
        'dgtEscalao
        '
        Me.dgtEscalao.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtEscalao.HeaderText = "Escalão"
        Me.dgtEscalao.Name = "dgtEscalao"
        Me.dgtEscalao.ReadOnly = True
        Me.dgtEscalao.Width = 50
        '
        'dgtNRefeicao
        '
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dgtNRefeicao.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNRefeicao.HeaderText = "N.º Ref"
        Me.dgtNRefeicao.Name = "dgtNRefeicao"
        Me.dgtNRefeicao.Width = 60
        '
        'dgtVUni
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.NullValue = Nothing
        Me.dgtVUni.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtVUni.HeaderText = "Valor uni."
        Me.dgtVUni.Name = "dgtVUni"
        Me.dgtVUni.Width = 80
        '
        'dgtVTotal
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.NullValue = Nothing
        Me.dgtVTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtVTotal.HeaderText = "Valor total"
        Me.dgtVTotal.Name = "dgtVTotal"
        Me.dgtVTotal.ReadOnly = True
        Me.dgtVTotal.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 20
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnRecalcular, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbltotal, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PASemGestRec, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.DG, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGuardar, 3, 3)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 59)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 355)
        Me.TableLayoutPanel1.TabIndex = 15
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
        'J_CriaDocumentoTurmaAlimentacao
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Name = "J_CriaDocumentoTurmaAlimentacao"
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(610, 424)
        Me.PASemGestRec.ResumeLayout(False)
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PASemGestRec As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtNDoc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnRecalcular As Gizmox.WebGUI.Forms.Button

    Friend WithEvents lbltotal As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView

    Friend WithEvents dgtP As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEscalao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNRefeicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVUni As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtVTotal As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
End Class
