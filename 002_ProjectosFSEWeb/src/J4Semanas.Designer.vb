<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J4Semanas
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbRecebeuOferta = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbProcuraEmprego = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbEstaEstudar = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNivelQualifica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSituacaoFaceEmprego = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbHabilitacoes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmdGravar, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbRecebeuOferta, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbProcuraEmprego, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbEstaEstudar, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbNivelQualifica, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbSituacaoFaceEmprego, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbHabilitacoes, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(529, 225)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(506, 200)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label7, 3)
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(529, 50)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Os campos: 4 Semanas - Morada, 4 Semanas - Código Postal, 4 Semanas - Telefone, 4" & _
            " Semanas - Email, serão preenchidos sempre que houver pelo menos um valor aqui e" & _
            "scolhido."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRecebeuOferta
        '
        Me.cmbRecebeuOferta.AllowDrag = False
        Me.cmbRecebeuOferta.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbRecebeuOferta.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecebeuOferta.FormattingEnabled = True
        Me.cmbRecebeuOferta.Location = New System.Drawing.Point(274, 175)
        Me.cmbRecebeuOferta.Name = "cmbRecebeuOferta"
        Me.cmbRecebeuOferta.Size = New System.Drawing.Size(255, 21)
        Me.cmbRecebeuOferta.TabIndex = 0
        '
        'cmbProcuraEmprego
        '
        Me.cmbProcuraEmprego.AllowDrag = False
        Me.cmbProcuraEmprego.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbProcuraEmprego.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbProcuraEmprego.FormattingEnabled = True
        Me.cmbProcuraEmprego.Location = New System.Drawing.Point(274, 150)
        Me.cmbProcuraEmprego.Name = "cmbProcuraEmprego"
        Me.cmbProcuraEmprego.Size = New System.Drawing.Size(255, 21)
        Me.cmbProcuraEmprego.TabIndex = 0
        '
        'cmbEstaEstudar
        '
        Me.cmbEstaEstudar.AllowDrag = False
        Me.cmbEstaEstudar.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbEstaEstudar.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbEstaEstudar.FormattingEnabled = True
        Me.cmbEstaEstudar.Location = New System.Drawing.Point(274, 125)
        Me.cmbEstaEstudar.Name = "cmbEstaEstudar"
        Me.cmbEstaEstudar.Size = New System.Drawing.Size(255, 21)
        Me.cmbEstaEstudar.TabIndex = 0
        '
        'cmbNivelQualifica
        '
        Me.cmbNivelQualifica.AllowDrag = False
        Me.cmbNivelQualifica.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbNivelQualifica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNivelQualifica.FormattingEnabled = True
        Me.cmbNivelQualifica.Location = New System.Drawing.Point(274, 100)
        Me.cmbNivelQualifica.Name = "cmbNivelQualifica"
        Me.cmbNivelQualifica.Size = New System.Drawing.Size(255, 21)
        Me.cmbNivelQualifica.TabIndex = 0
        '
        'cmbSituacaoFaceEmprego
        '
        Me.cmbSituacaoFaceEmprego.AllowDrag = False
        Me.cmbSituacaoFaceEmprego.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSituacaoFaceEmprego.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSituacaoFaceEmprego.FormattingEnabled = True
        Me.cmbSituacaoFaceEmprego.Location = New System.Drawing.Point(274, 75)
        Me.cmbSituacaoFaceEmprego.Name = "cmbSituacaoFaceEmprego"
        Me.cmbSituacaoFaceEmprego.Size = New System.Drawing.Size(255, 21)
        Me.cmbSituacaoFaceEmprego.TabIndex = 0
        '
        'cmbHabilitacoes
        '
        Me.cmbHabilitacoes.AllowDrag = False
        Me.cmbHabilitacoes.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbHabilitacoes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbHabilitacoes.FormattingEnabled = True
        Me.cmbHabilitacoes.Location = New System.Drawing.Point(274, 50)
        Me.cmbHabilitacoes.Name = "cmbHabilitacoes"
        Me.cmbHabilitacoes.Size = New System.Drawing.Size(255, 21)
        Me.cmbHabilitacoes.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(0, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(254, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Recebeu uma oferta de Emprego"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(0, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(254, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Procura emprego após terminada a participação"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(0, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Está a estudar"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(0, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(254, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nível Qualificação"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(0, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(254, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Situação Face Emprego"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Top) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(0, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(254, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Habilitações"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'J4Semanas
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.All = 10
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New System.Drawing.Size(549, 245)
        Me.Text = "4 semanas"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents cmbProcuraEmprego As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbRecebeuOferta As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbEstaEstudar As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNivelQualifica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSituacaoFaceEmprego As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbHabilitacoes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
End Class
