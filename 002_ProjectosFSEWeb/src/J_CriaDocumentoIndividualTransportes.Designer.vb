<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoIndividualTransportes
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
        Me.txtPercurso = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblPercurso = New Gizmox.WebGUI.Forms.Label()
        Me.txtSubsidio = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblSubsidio = New Gizmox.WebGUI.Forms.Label()
        Me.txtBilhetes = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblBilhetes = New Gizmox.WebGUI.Forms.Label()
        Me.txtPasse = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblPasse = New Gizmox.WebGUI.Forms.Label()
        Me.txtTotalTransportes = New Gizmox.WebGUI.Forms.NumericUpDown()
        Me.lblValor = New Gizmox.WebGUI.Forms.Label()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.txtSubsidio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBilhetes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPasse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTransportes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPercurso
        '
        Me.txtPercurso.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPercurso.Location = New System.Drawing.Point(151, 0)
        Me.txtPercurso.Name = "txtPercurso"
        Me.txtPercurso.Size = New System.Drawing.Size(120, 20)
        Me.txtPercurso.TabIndex = 1
        '
        'lblPercurso
        '
        Me.lblPercurso.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblPercurso.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercurso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblPercurso.Location = New System.Drawing.Point(0, 0)
        Me.lblPercurso.Name = "lblPercurso"
        Me.lblPercurso.Size = New System.Drawing.Size(131, 23)
        Me.lblPercurso.TabIndex = 22
        Me.lblPercurso.Text = "Percurso"
        Me.lblPercurso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubsidio
        '
        Me.txtSubsidio.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtSubsidio.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSubsidio.DecimalPlaces = 2
        Me.txtSubsidio.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubsidio.HideButtons = True
        Me.txtSubsidio.Location = New System.Drawing.Point(151, 25)
        Me.txtSubsidio.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtSubsidio.Name = "txtSubsidio"
        Me.txtSubsidio.Size = New System.Drawing.Size(120, 20)
        Me.txtSubsidio.TabIndex = 2
        Me.txtSubsidio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblSubsidio
        '
        Me.lblSubsidio.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblSubsidio.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsidio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblSubsidio.Location = New System.Drawing.Point(0, 25)
        Me.lblSubsidio.Name = "lblSubsidio"
        Me.lblSubsidio.Size = New System.Drawing.Size(131, 23)
        Me.lblSubsidio.TabIndex = 23
        Me.lblSubsidio.Text = "Subsídio"
        Me.lblSubsidio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBilhetes
        '
        Me.txtBilhetes.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtBilhetes.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBilhetes.DecimalPlaces = 2
        Me.txtBilhetes.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilhetes.HideButtons = True
        Me.txtBilhetes.Location = New System.Drawing.Point(151, 50)
        Me.txtBilhetes.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtBilhetes.Name = "txtBilhetes"
        Me.txtBilhetes.Size = New System.Drawing.Size(120, 20)
        Me.txtBilhetes.TabIndex = 3
        Me.txtBilhetes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblBilhetes
        '
        Me.lblBilhetes.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblBilhetes.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBilhetes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblBilhetes.Location = New System.Drawing.Point(0, 50)
        Me.lblBilhetes.Name = "lblBilhetes"
        Me.lblBilhetes.Size = New System.Drawing.Size(131, 23)
        Me.lblBilhetes.TabIndex = 24
        Me.lblBilhetes.Text = "Bilhetes"
        Me.lblBilhetes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPasse
        '
        Me.txtPasse.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtPasse.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPasse.DecimalPlaces = 2
        Me.txtPasse.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPasse.HideButtons = True
        Me.txtPasse.Location = New System.Drawing.Point(151, 75)
        Me.txtPasse.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtPasse.Name = "txtPasse"
        Me.txtPasse.Size = New System.Drawing.Size(120, 20)
        Me.txtPasse.TabIndex = 4
        Me.txtPasse.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
        '
        'lblPasse
        '
        Me.lblPasse.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblPasse.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPasse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblPasse.Location = New System.Drawing.Point(0, 75)
        Me.lblPasse.Name = "lblPasse"
        Me.lblPasse.Size = New System.Drawing.Size(131, 23)
        Me.lblPasse.TabIndex = 25
        Me.lblPasse.Text = "Passe"
        Me.lblPasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotalTransportes
        '
        Me.txtTotalTransportes.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.txtTotalTransportes.CurrentValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTotalTransportes.DecimalPlaces = 2
        Me.txtTotalTransportes.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTransportes.HideButtons = True
        Me.txtTotalTransportes.Location = New System.Drawing.Point(151, 100)
        Me.txtTotalTransportes.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtTotalTransportes.Name = "txtTotalTransportes"
        Me.txtTotalTransportes.ReadOnly = True
        Me.txtTotalTransportes.Size = New System.Drawing.Size(120, 20)
        Me.txtTotalTransportes.TabIndex = 5
        Me.txtTotalTransportes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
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
        Me.TableLayoutPanel1.Controls.Add(Me.txtPercurso, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPercurso, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSubsidio, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSubsidio, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBilhetes, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBilhetes, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPasse, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPasse, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTotalTransportes, 2, 4)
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
        'J_CriaDocumentoIndividualTransportes
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Panel2)
        Me.DockPadding.All = 10
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(303, 197)
        CType(Me.txtSubsidio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBilhetes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPasse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTransportes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtPercurso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblPercurso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtSubsidio As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblSubsidio As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtBilhetes As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblBilhetes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPasse As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblPasse As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTotalTransportes As Gizmox.WebGUI.Forms.NumericUpDown
    Friend WithEvents lblValor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel

End Class
