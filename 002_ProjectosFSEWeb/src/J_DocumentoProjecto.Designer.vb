Imports system.Drawing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_DocumentoProjecto
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Web Form Designer
    Private components As System.ComponentModel.IContainer



    Friend WithEvents TableLayoutPanel3 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents TextBox9 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label37 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox10 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ComboBox10 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ComboBox11 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label38 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label39 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComboBox12 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TextBox11 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ComboBox13 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label40 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label41 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox12 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label42 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComboBox14 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label43 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label44 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label45 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox13 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TextBox14 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ComboBox15 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label46 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComboBox16 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label47 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComboBox17 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label48 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label49 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox15 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label50 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox16 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label51 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label52 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label53 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ComboBox18 As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtLocalizacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel3 = New Gizmox.WebGUI.Forms.TableLayoutPanel
        Me.TextBox9 = New Gizmox.WebGUI.Forms.TextBox
        Me.Label37 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox10 = New Gizmox.WebGUI.Forms.TextBox
        Me.ComboBox10 = New Gizmox.WebGUI.Forms.ComboBox
        Me.ComboBox11 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label38 = New Gizmox.WebGUI.Forms.Label
        Me.Label39 = New Gizmox.WebGUI.Forms.Label
        Me.ComboBox12 = New Gizmox.WebGUI.Forms.ComboBox
        Me.TextBox11 = New Gizmox.WebGUI.Forms.TextBox
        Me.ComboBox13 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label40 = New Gizmox.WebGUI.Forms.Label
        Me.Label41 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox12 = New Gizmox.WebGUI.Forms.TextBox
        Me.Label42 = New Gizmox.WebGUI.Forms.Label
        Me.ComboBox14 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label43 = New Gizmox.WebGUI.Forms.Label
        Me.Label44 = New Gizmox.WebGUI.Forms.Label
        Me.Label45 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox13 = New Gizmox.WebGUI.Forms.TextBox
        Me.TextBox14 = New Gizmox.WebGUI.Forms.TextBox
        Me.ComboBox15 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label46 = New Gizmox.WebGUI.Forms.Label
        Me.ComboBox16 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label47 = New Gizmox.WebGUI.Forms.Label
        Me.ComboBox17 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label48 = New Gizmox.WebGUI.Forms.Label
        Me.Label49 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox15 = New Gizmox.WebGUI.Forms.TextBox
        Me.Label50 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox16 = New Gizmox.WebGUI.Forms.TextBox
        Me.Label51 = New Gizmox.WebGUI.Forms.Label
        Me.Label52 = New Gizmox.WebGUI.Forms.Label
        Me.Label53 = New Gizmox.WebGUI.Forms.Label
        Me.ComboBox18 = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label6 = New Gizmox.WebGUI.Forms.Label
        Me.txtLocalizacao = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox
        Me.Button1 = New Gizmox.WebGUI.Forms.Button
        Me.Label5 = New Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox9, 1, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.Label37, 0, 10)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox10)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox10, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox11, 3, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label38, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label39, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox12, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox11, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox13, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label41, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox12, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label42, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox14, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label43, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox13, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox14, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox15, 3, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 2, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox16, 1, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.Label47, 0, 12)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox17, 1, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label48, 0, 11)
        Me.TableLayoutPanel3.Controls.Add(Me.Label49, 0, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox15, 1, 9)
        Me.TableLayoutPanel3.Controls.Add(Me.Label50, 0, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox16, 1, 7)
        Me.TableLayoutPanel3.Controls.Add(Me.Label51, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label52, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label53, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.ComboBox18, 1, 5)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(10, 33)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 13
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(500, 365)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'TextBox9
        '
        Me.TextBox9.AllowDrag = False
        Me.TextBox9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TextBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox9.Location = New System.Drawing.Point(136, 283)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(84, 20)
        Me.TextBox9.TabIndex = 0
        Me.TextBox9.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DarkGray
        Me.Label37.Location = New System.Drawing.Point(0, 280)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(94, 23)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Telefone:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.AllowDrag = False
        Me.TextBox10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TableLayoutPanel3.SetColumnSpan(Me.TextBox10, 3)
        Me.TextBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox10.Location = New System.Drawing.Point(136, 3)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(361, 20)
        Me.TextBox10.TabIndex = 0
        Me.TextBox10.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ComboBox10
        '
        Me.ComboBox10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox10.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox10.Location = New System.Drawing.Point(133, 168)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox10.TabIndex = 0
        '
        'ComboBox11
        '
        Me.ComboBox11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox11.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox11.Location = New System.Drawing.Point(366, 168)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(49, 23)
        Me.ComboBox11.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DarkGray
        Me.Label38.Location = New System.Drawing.Point(266, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(94, 23)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Abrangido ASE:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DarkGray
        Me.Label39.Location = New System.Drawing.Point(0, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 23)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Escalão Rend.:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox12
        '
        Me.ComboBox12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox12.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox12.Location = New System.Drawing.Point(366, 112)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(49, 23)
        Me.ComboBox12.TabIndex = 0
        '
        'TextBox11
        '
        Me.TextBox11.AllowDrag = False
        Me.TextBox11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TextBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox11.Location = New System.Drawing.Point(369, 87)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(128, 20)
        Me.TextBox11.TabIndex = 0
        Me.TextBox11.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ComboBox13
        '
        Me.ComboBox13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox13.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox13.Location = New System.Drawing.Point(133, 84)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox13.TabIndex = 0
        '
        'Label40
        '
        Me.Label40.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DarkGray
        Me.Label40.Location = New System.Drawing.Point(0, 84)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(94, 23)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Doc. Id.:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DarkGray
        Me.Label41.Location = New System.Drawing.Point(0, 28)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(94, 23)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Turma:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox12
        '
        Me.TextBox12.AllowDrag = False
        Me.TextBox12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TextBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox12.Location = New System.Drawing.Point(136, 59)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(49, 20)
        Me.TextBox12.TabIndex = 0
        Me.TextBox12.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DarkGray
        Me.Label42.Location = New System.Drawing.Point(0, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(94, 23)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Nome:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox14
        '
        Me.ComboBox14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TableLayoutPanel3.SetColumnSpan(Me.ComboBox14, 3)
        Me.ComboBox14.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox14.Location = New System.Drawing.Point(133, 28)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(100, 23)
        Me.ComboBox14.TabIndex = 0
        '
        'Label43
        '
        Me.Label43.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DarkGray
        Me.Label43.Location = New System.Drawing.Point(0, 56)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(94, 23)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Curso:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.DarkGray
        Me.Label44.Location = New System.Drawing.Point(266, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(94, 23)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Acção:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DarkGray
        Me.Label45.Location = New System.Drawing.Point(266, 84)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 23)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "N.º Doc. Id.:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.AllowDrag = False
        Me.TextBox13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TextBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox13.Location = New System.Drawing.Point(369, 59)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(49, 20)
        Me.TextBox13.TabIndex = 0
        Me.TextBox13.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TextBox14
        '
        Me.TextBox14.AllowDrag = False
        Me.TextBox14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox14.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TextBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox14.Location = New System.Drawing.Point(136, 115)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(84, 20)
        Me.TextBox14.TabIndex = 0
        Me.TextBox14.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ComboBox15
        '
        Me.ComboBox15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox15.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox15.Location = New System.Drawing.Point(366, 336)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(128, 23)
        Me.ComboBox15.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.DarkGray
        Me.Label46.Location = New System.Drawing.Point(266, 336)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 23)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Sit. Formando:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox16
        '
        Me.ComboBox16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox16.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox16.Location = New System.Drawing.Point(133, 336)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(100, 23)
        Me.ComboBox16.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkGray
        Me.Label47.Location = New System.Drawing.Point(0, 336)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(94, 23)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Sit. Emprego:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox17
        '
        Me.ComboBox17.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ComboBox17.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox17.Location = New System.Drawing.Point(133, 308)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(127, 23)
        Me.ComboBox17.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DarkGray
        Me.Label48.Location = New System.Drawing.Point(0, 308)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(94, 23)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Habilitações:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.DarkGray
        Me.Label49.Location = New System.Drawing.Point(0, 252)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(94, 23)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Cód. Postal:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox15
        '
        Me.TextBox15.AllowDrag = False
        Me.TextBox15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox15.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TableLayoutPanel3.SetColumnSpan(Me.TextBox15, 2)
        Me.TextBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox15.Location = New System.Drawing.Point(136, 255)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(227, 20)
        Me.TextBox15.TabIndex = 0
        Me.TextBox15.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.DarkGray
        Me.Label50.Location = New System.Drawing.Point(3, 196)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 23)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Morada:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox16
        '
        Me.TextBox16.AllowDrag = False
        Me.TextBox16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TextBox16.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.TableLayoutPanel3.SetColumnSpan(Me.TextBox16, 2)
        Me.TextBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.TextBox16.Location = New System.Drawing.Point(103, 199)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TableLayoutPanel3.SetRowSpan(Me.TextBox16, 2)
        Me.TextBox16.Size = New System.Drawing.Size(227, 50)
        Me.TextBox16.TabIndex = 0
        Me.TextBox16.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.DarkGray
        Me.Label51.Location = New System.Drawing.Point(266, 112)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(94, 23)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Sexo:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.DarkGray
        Me.Label52.Location = New System.Drawing.Point(0, 112)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(94, 23)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Nascimento:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.DarkGray
        Me.Label53.Location = New System.Drawing.Point(0, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(94, 23)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Nacionalidade:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox18
        '
        Me.ComboBox18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.TableLayoutPanel3.SetColumnSpan(Me.ComboBox18, 3)
        Me.ComboBox18.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ComboBox18.Location = New System.Drawing.Point(133, 140)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(133, 23)
        Me.ComboBox18.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(4, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 22)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Localização"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocalizacao
        '
        Me.txtLocalizacao.AllowDrag = False
        Me.txtLocalizacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtLocalizacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtLocalizacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtLocalizacao.Location = New System.Drawing.Point(96, 12)
        Me.txtLocalizacao.Name = "txtLocalizacao"
        Me.txtLocalizacao.Size = New System.Drawing.Size(244, 19)
        Me.txtLocalizacao.TabIndex = 0
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDescricao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDescricao.Location = New System.Drawing.Point(96, 37)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(150, 19)
        Me.txtDescricao.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.CustomStyle = "F"
        Me.Button1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 6.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(342, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 20)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.Button1, "Localização do Ficheiro")
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(4, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Descrição"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.Panel1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel1.Controls.Add(Me.CmdGravar)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtLocalizacao)
        Me.Panel1.Controls.Add(Me.txtDescricao)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 69)
        Me.Panel1.TabIndex = 4
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(342, 32)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'J_DocumentoProjecto
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(376, 69)
        Me.Text = "Inserir documento projeto"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
