<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CriaDocumentoTurma
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Forms Designer
    'It can be modified using the Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbMeses = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.ckbEspecie = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbRubrica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbRubrica5 = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PAControls = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.ckbNaoFinanciados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel3.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel3.DockPadding.All = 10
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Panel3.Size = New System.Drawing.Size(610, 145)
        Me.Panel3.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 33.33332!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbTurma, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbMeses, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbEspecie, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbRubrica, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbRubrica5, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbNaoFinanciados, 0, 4)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(590, 120)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sub Rubrica"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTurma
        '
        Me.cmbTurma.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbTurma.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbTurma.Location = New System.Drawing.Point(169, 75)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(160, 25)
        Me.cmbTurma.TabIndex = 1
        '
        'cmbMeses
        '
        Me.cmbMeses.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMeses.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbMeses.Location = New System.Drawing.Point(0, 75)
        Me.cmbMeses.Name = "cmbMeses"
        Me.cmbMeses.Size = New System.Drawing.Size(159, 25)
        Me.cmbMeses.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(169, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 25)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Turma"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckbEspecie
        '
        Me.ckbEspecie.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbEspecie.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEspecie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbEspecie.Location = New System.Drawing.Point(509, 25)
        Me.ckbEspecie.Name = "ckbEspecie"
        Me.ckbEspecie.Size = New System.Drawing.Size(81, 25)
        Me.ckbEspecie.TabIndex = 2
        Me.ckbEspecie.Text = "Espécie"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(0, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(159, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Meses"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRubrica
        '
        Me.cmbRubrica.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbRubrica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbRubrica, 5)
        Me.cmbRubrica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRubrica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmbRubrica.Location = New System.Drawing.Point(0, 25)
        Me.cmbRubrica.Name = "cmbRubrica"
        Me.cmbRubrica.Size = New System.Drawing.Size(499, 25)
        Me.cmbRubrica.TabIndex = 1
        '
        'ckbRubrica5
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ckbRubrica5, 3)
        Me.ckbRubrica5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbRubrica5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbRubrica5.Location = New System.Drawing.Point(339, 75)
        Me.ckbRubrica5.Name = "ckbRubrica5"
        Me.ckbRubrica5.Size = New System.Drawing.Size(251, 24)
        Me.ckbRubrica5.TabIndex = 19
        Me.ckbRubrica5.Text = "Criar documento na rubrica 5"
        Me.ToolTip1.SetToolTip(Me.ckbRubrica5, "Encargos directos com preparação, desenvolvimento, acompanhamento e avaliação")
        '
        'PAControls
        '
        Me.PAControls.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PAControls.Location = New System.Drawing.Point(0, 120)
        Me.PAControls.Name = "PAControls"
        Me.PAControls.Size = New System.Drawing.Size(610, 392)
        Me.PAControls.TabIndex = 2
        '
        'ckbNaoFinanciados
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.ckbNaoFinanciados, 8)
        Me.ckbNaoFinanciados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ckbNaoFinanciados.Font = New System.Drawing.Font("Trebuchet MS", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbNaoFinanciados.ForeColor = System.Drawing.Color.DarkRed
        Me.ckbNaoFinanciados.Location = New System.Drawing.Point(0, 100)
        Me.ckbNaoFinanciados.Name = "ckbNaoFinanciados"
        Me.ckbNaoFinanciados.Size = New System.Drawing.Size(590, 25)
        Me.ckbNaoFinanciados.TabIndex = 0
        Me.ckbNaoFinanciados.Text = "Incluir alunos não financiados"
        '
        'J_CriaDocumentoTurma
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.PAControls)
        Me.Controls.Add(Me.Panel3)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(610, 512)
        Me.Text = "Adicionar novo documento turma"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ckbEspecie As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbRubrica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMeses As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PAControls As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbRubrica5 As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents ckbNaoFinanciados As Gizmox.WebGUI.Forms.CheckBox
End Class
