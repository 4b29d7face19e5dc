<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewLogin
    Inherits Gizmox.WebGUI.Forms.Authentication.LogonForm

    'Gizmox.WebGUI.Forms.Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox.WebGUI.Forms Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox.WebGUI.Forms Form Designer
    'It can be modified using the Gizmox.WebGUI.Forms Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.VisualizarLoginDefault1 = New ProjectosFSE.Web.VisualizarLoginDefault()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtSenha = New Gizmox.WebGUI.Forms.WatermarkTextBox()
        Me.txtLogin = New Gizmox.WebGUI.Forms.WatermarkTextBox()
        Me.pb_imagemlogin = New Gizmox.WebGUI.Forms.PictureBox()
        Me.LblNomeEscola = New Gizmox.WebGUI.Forms.Label()
        Me.LblVersao = New Gizmox.WebGUI.Forms.Label()
        Me.cmdOK = New Gizmox.WebGUI.Forms.Button()
        Me.pb_tituloaplicacao = New Gizmox.WebGUI.Forms.PictureBox()
        Me.LblDestaques = New ProjectosFSE.Web.VisualizarLoginDefault()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Dim pnl_dadosInovar As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        pnl_dadosInovar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.pb_imagemlogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_tituloaplicacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_dadosInovar
        '
        pnl_dadosInovar.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(149, Byte), Integer))
        pnl_dadosInovar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        pnl_dadosInovar.Controls.Add(Me.VisualizarLoginDefault1)
        pnl_dadosInovar.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        pnl_dadosInovar.Location = New System.Drawing.Point(0, 350)
        pnl_dadosInovar.Name = "pnl_dadosInovar"
        pnl_dadosInovar.Size = New System.Drawing.Size(700, 200)
        pnl_dadosInovar.TabIndex = 3
        pnl_dadosInovar.Text = "fbvsebfaba"
        '
        'VisualizarLoginDefault1
        '
        Me.VisualizarLoginDefault1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.VisualizarLoginDefault1.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.VisualizarLoginDefault1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.VisualizarLoginDefault1.Location = New System.Drawing.Point(0, 0)
        Me.VisualizarLoginDefault1.Name = "VisualizarLoginDefault1"
        Me.VisualizarLoginDefault1.Size = New System.Drawing.Size(700, 200)
        Me.VisualizarLoginDefault1.TabIndex = 0
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(149, Byte), Integer))
        Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Label2.Location = New System.Drawing.Point(0, 419)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(697, 170)
        Label2.TabIndex = 6
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 700.0!))
        Me.TableLayoutPanel1.Controls.Add(pnl_dadosInovar, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(689, 550)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtSenha)
        Me.Panel2.Controls.Add(Me.txtLogin)
        Me.Panel2.Controls.Add(Me.pb_imagemlogin)
        Me.Panel2.Controls.Add(Me.LblNomeEscola)
        Me.Panel2.Controls.Add(Me.LblVersao)
        Me.Panel2.Controls.Add(Me.cmdOK)
        Me.Panel2.Controls.Add(Me.pb_tituloaplicacao)
        Me.Panel2.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 340)
        Me.Panel2.TabIndex = 0
        '
        'txtSenha
        '
        Me.txtSenha.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtSenha.CustomStyle = "Watermark"
        Me.txtSenha.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(22, 204)
        Me.txtSenha.Message = "Senha"
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenha.Size = New System.Drawing.Size(383, 43)
        Me.txtSenha.TabIndex = 8
        '
        'txtLogin
        '
        Me.txtLogin.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtLogin.CustomStyle = "Watermark"
        Me.txtLogin.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(22, 149)
        Me.txtLogin.Message = "Login"
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(383, 43)
        Me.txtLogin.TabIndex = 8
        '
        'pb_imagemlogin
        '
        Me.pb_imagemlogin.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Left
        Me.pb_imagemlogin.BackColor = System.Drawing.Color.White
        Me.pb_imagemlogin.Location = New System.Drawing.Point(447, 173)
        Me.pb_imagemlogin.Name = "pb_imagemlogin"
        Me.pb_imagemlogin.Size = New System.Drawing.Size(242, 167)
        Me.pb_imagemlogin.SizeMode = Gizmox.WebGUI.Forms.PictureBoxSizeMode.Zoom
        Me.pb_imagemlogin.TabIndex = 3
        Me.pb_imagemlogin.TabStop = False
        '
        'LblNomeEscola
        '
        Me.LblNomeEscola.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.LblNomeEscola.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeEscola.Location = New System.Drawing.Point(23, 115)
        Me.LblNomeEscola.Name = "LblNomeEscola"
        Me.LblNomeEscola.Size = New System.Drawing.Size(410, 32)
        Me.LblNomeEscola.TabIndex = 7
        Me.LblNomeEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVersao
        '
        Me.LblVersao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.LblVersao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVersao.ForeColor = System.Drawing.Color.DarkGray
        Me.LblVersao.Location = New System.Drawing.Point(23, 101)
        Me.LblVersao.Name = "LblVersao"
        Me.LblVersao.Size = New System.Drawing.Size(410, 14)
        Me.LblVersao.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmdOK.CustomStyle = "F"
        Me.cmdOK.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Blue
        Me.cmdOK.Location = New System.Drawing.Point(22, 262)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(105, 50)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = " "
        '
        'pb_tituloaplicacao
        '
        Me.pb_tituloaplicacao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.pb_tituloaplicacao.BackColor = System.Drawing.Color.White
        Me.pb_tituloaplicacao.Location = New System.Drawing.Point(22, 32)
        Me.pb_tituloaplicacao.Name = "pb_tituloaplicacao"
        Me.pb_tituloaplicacao.Size = New System.Drawing.Size(520, 69)
        Me.pb_tituloaplicacao.SizeMode = Gizmox.WebGUI.Forms.PictureBoxSizeMode.Zoom
        Me.pb_tituloaplicacao.TabIndex = 4
        Me.pb_tituloaplicacao.TabStop = False
        '
        'LblDestaques
        '
        Me.LblDestaques.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.LblDestaques.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.LblDestaques.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.LblDestaques.Location = New System.Drawing.Point(0, 352)
        Me.LblDestaques.Name = "LblDestaques"
        Me.LblDestaques.Size = New System.Drawing.Size(697, 200)
        Me.LblDestaques.TabIndex = 5
        Me.LblDestaques.Text = " "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 520)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 30)
        Me.Label1.TabIndex = 5
        '
        'NewLogin
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.MDI
        Me.Size = New System.Drawing.Size(697, 550)
        Me.Text = "Inovar FSE - Login"
        pnl_dadosInovar.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.pb_imagemlogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_tituloaplicacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents pb_imagemlogin As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents pb_tituloaplicacao As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents LblDestaques As VisualizarLoginDefault
    Private WithEvents cmdOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents LblVersao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblNomeEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents VisualizarLoginDefault1 As VisualizarLoginDefault
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtSenha As Gizmox.WebGUI.Forms.WatermarkTextBox
    Friend WithEvents txtLogin As Gizmox.WebGUI.Forms.WatermarkTextBox
End Class
