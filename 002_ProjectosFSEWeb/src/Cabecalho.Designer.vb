<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cabecalho
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the web form designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the web form designer
    'It can be modified using the web form designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PABackground = New Gizmox.WebGUI.Forms.Panel()
        Me.lblVersao = New Gizmox.WebGUI.Forms.Label()
        Me.PAMedida = New Gizmox.WebGUI.Forms.Panel()
        Me.LinkLabel1 = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.lblUtilizador = New Gizmox.WebGUI.Forms.Label()
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label()
        Me.cmbProjeto = New Gizmox.WebGUI.Forms.ComboBox()
        Me.PAImg = New Gizmox.WebGUI.Forms.Panel()
        Me.BarraMenu1 = New ProjectosFSE.Web.BarraMenu()
        Me.PABackground.SuspendLayout()
        Me.PAMedida.SuspendLayout()
        Me.SuspendLayout()
        '
        'PABackground
        '
        Me.PABackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.PABackground.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.PABackground.Controls.Add(Me.lblVersao)
        Me.PABackground.Controls.Add(Me.PAMedida)
        Me.PABackground.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PABackground.Location = New System.Drawing.Point(0, 0)
        Me.PABackground.Name = "PABackground"
        Me.PABackground.Size = New System.Drawing.Size(1000, 100)
        Me.PABackground.TabIndex = 0
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblVersao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersao.ForeColor = System.Drawing.Color.White
        Me.lblVersao.Location = New System.Drawing.Point(791, 0)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.lblVersao.Size = New System.Drawing.Size(208, 24)
        Me.lblVersao.TabIndex = 0
        Me.lblVersao.Text = "Versão - XXXXXXXX"
        Me.lblVersao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAMedida
        '
        Me.PAMedida.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.PAMedida.Controls.Add(Me.LinkLabel1)
        Me.PAMedida.Controls.Add(Me.lblUtilizador)
        Me.PAMedida.Controls.Add(Me.lblEscola)
        Me.PAMedida.Controls.Add(Me.cmbProjeto)
        Me.PAMedida.Controls.Add(Me.PAImg)
        Me.PAMedida.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PAMedida.Location = New System.Drawing.Point(0, 0)
        Me.PAMedida.Name = "PAMedida"
        Me.PAMedida.Size = New System.Drawing.Size(1000, 100)
        Me.PAMedida.TabIndex = 2
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(766, 75)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(56, 13)
        Me.LinkLabel1.TabIndex = 2
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Manual"
        '
        'lblUtilizador
        '
        Me.lblUtilizador.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblUtilizador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUtilizador.ForeColor = System.Drawing.Color.White
        Me.lblUtilizador.Location = New System.Drawing.Point(494, 48)
        Me.lblUtilizador.Name = "lblUtilizador"
        Me.lblUtilizador.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.lblUtilizador.Size = New System.Drawing.Size(505, 21)
        Me.lblUtilizador.TabIndex = 0
        Me.lblUtilizador.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEscola
        '
        Me.lblEscola.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblEscola.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscola.ForeColor = System.Drawing.Color.White
        Me.lblEscola.Location = New System.Drawing.Point(494, 24)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Padding = New Gizmox.WebGUI.Forms.Padding(0, 0, 20, 0)
        Me.lblEscola.Size = New System.Drawing.Size(506, 24)
        Me.lblEscola.TabIndex = 0
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbProjeto
        '
        Me.cmbProjeto.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbProjeto.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbProjeto.FormattingEnabled = True
        Me.cmbProjeto.Location = New System.Drawing.Point(824, 72)
        Me.cmbProjeto.Name = "cmbProjeto"
        Me.cmbProjeto.Size = New System.Drawing.Size(170, 21)
        Me.cmbProjeto.TabIndex = 1
        '
        'PAImg
        '
        Me.PAImg.Location = New System.Drawing.Point(10, 10)
        Me.PAImg.Name = "PAImg"
        Me.PAImg.Size = New System.Drawing.Size(470, 88)
        Me.PAImg.TabIndex = 0
        '
        'BarraMenu1
        '
        Me.BarraMenu1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraMenu1.BackColor = System.Drawing.Color.White
        Me.BarraMenu1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraMenu1.Location = New System.Drawing.Point(0, 100)
        Me.BarraMenu1.Name = "MenuFse"
        Me.BarraMenu1.Size = New System.Drawing.Size(1000, 30)
        Me.BarraMenu1.TabIndex = 0
        '
        'Cabecalho
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.PABackground)
        Me.Controls.Add(Me.BarraMenu1)
        Me.Size = New System.Drawing.Size(1000, 130)
        Me.PABackground.ResumeLayout(False)
        Me.PAMedida.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PABackground As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BarraMenu1 As ProjectosFSE.Web.BarraMenu
    Friend WithEvents lblVersao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PAMedida As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PAImg As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbProjeto As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Private WithEvents lblUtilizador As Gizmox.WebGUI.Forms.Label
    Private WithEvents LinkLabel1 As Gizmox.WebGUI.Forms.LinkLabel

End Class
