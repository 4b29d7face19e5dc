<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JProjectoPT2020
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.txtPercentagemFSE = New Gizmox.WebGUI.Forms.TextBox
        Me.chkProjectoActivo = New Gizmox.WebGUI.Forms.CheckBox
        Me.Label10 = New Gizmox.WebGUI.Forms.Label
        Me.Label9 = New Gizmox.WebGUI.Forms.Label
        Me.Label8 = New Gizmox.WebGUI.Forms.Label
        Me.Label7 = New Gizmox.WebGUI.Forms.Label
        Me.CmdEstruturaCustos = New Gizmox.WebGUI.Forms.Button
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.txtDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.Panel7 = New Gizmox.WebGUI.Forms.Panel
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button
        Me.Label11 = New Gizmox.WebGUI.Forms.Label
        Me.Label14 = New Gizmox.WebGUI.Forms.Label
        Me.Label6 = New Gizmox.WebGUI.Forms.Label
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox
        Me.txtNumMin = New Gizmox.WebGUI.Forms.TextBox
        Me.Label18 = New Gizmox.WebGUI.Forms.Label
        Me.grpEscalao = New Gizmox.WebGUI.Forms.GroupBox
        Me.Label12 = New Gizmox.WebGUI.Forms.Label
        Me.txtEscalaoC = New Gizmox.WebGUI.Forms.TextBox
        Me.txtEscalaoB = New Gizmox.WebGUI.Forms.TextBox
        Me.txtEscalaoA = New Gizmox.WebGUI.Forms.TextBox
        Me.Label17 = New Gizmox.WebGUI.Forms.Label
        Me.Label16 = New Gizmox.WebGUI.Forms.Label
        Me.txtNumeroProjecto = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNMeses = New Gizmox.WebGUI.Forms.TextBox
        Me.Label4 = New Gizmox.WebGUI.Forms.Label
        Me.ckbTransportesEmEspecie = New Gizmox.WebGUI.Forms.CheckBox
        Me.ckbAlojamentoEmEspecie = New Gizmox.WebGUI.Forms.CheckBox
        Me.ckbAlimentacaoEmEspecie = New Gizmox.WebGUI.Forms.CheckBox
        Me.btValorEsc = New Gizmox.WebGUI.Forms.Button
        Me.txtResultadoTurmas = New Gizmox.WebGUI.Forms.TextBox
        Me.Label13 = New Gizmox.WebGUI.Forms.Label
        Me.txtResultadoAlunos = New Gizmox.WebGUI.Forms.TextBox
        Me.txtTaxaImputacao = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNTotalTurmas = New Gizmox.WebGUI.Forms.TextBox
        Me.Label15 = New Gizmox.WebGUI.Forms.Label
        Me.txtNTotalAlunos = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNTurmaProj = New Gizmox.WebGUI.Forms.TextBox
        Me.txtNAlunosProj = New Gizmox.WebGUI.Forms.TextBox
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        Me.lblNTotalAlunos = New Gizmox.WebGUI.Forms.Label
        Me.Label5 = New Gizmox.WebGUI.Forms.Label
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpEscalao.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(348, 13)
        Me.Label1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ativo:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPercentagemFSE
        '
        Me.txtPercentagemFSE.AllowDrag = False
        Me.txtPercentagemFSE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtPercentagemFSE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercentagemFSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtPercentagemFSE.Location = New System.Drawing.Point(87, 121)
        Me.txtPercentagemFSE.Name = "txtPercentagemFSE"
        Me.txtPercentagemFSE.Size = New System.Drawing.Size(41, 20)
        Me.txtPercentagemFSE.TabIndex = 0
        '
        'chkProjectoActivo
        '
        Me.chkProjectoActivo.Location = New System.Drawing.Point(398, 15)
        Me.chkProjectoActivo.Name = "chkProjectoActivo"
        Me.chkProjectoActivo.Size = New System.Drawing.Size(20, 23)
        Me.chkProjectoActivo.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(6, 118)
        Me.Label10.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "% FSE: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 13)
        Me.Label9.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Nº Projecto: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(6, 66)
        Me.Label8.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 23)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Início: "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(6, 92)
        Me.Label7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Fim: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdEstruturaCustos
        '
        Me.CmdEstruturaCustos.BackColor = System.Drawing.Color.White
        Me.CmdEstruturaCustos.CustomStyle = "F"
        Me.CmdEstruturaCustos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdEstruturaCustos.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.CmdEstruturaCustos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdEstruturaCustos.Location = New System.Drawing.Point(300, 16)
        Me.CmdEstruturaCustos.Name = "CmdEstruturaCustos"
        Me.CmdEstruturaCustos.Size = New System.Drawing.Size(20, 20)
        Me.CmdEstruturaCustos.TabIndex = 0
        Me.CmdEstruturaCustos.Text = "EC"
        Me.ToolTip1.SetToolTip(Me.CmdEstruturaCustos, "Estrutura de Custos")
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataInicio.Location = New System.Drawing.Point(87, 69)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(100, 20)
        Me.txtDataInicio.TabIndex = 0
        Me.txtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataFim
        '
        Me.txtDataFim.AllowDrag = False
        Me.txtDataFim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtDataFim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataFim.CustomStyle = "Masked"
        Me.txtDataFim.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtDataFim.Location = New System.Drawing.Point(87, 95)
        Me.txtDataFim.Mask = "##-##-####"
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New System.Drawing.Size(100, 20)
        Me.txtDataFim.TabIndex = 0
        Me.txtDataFim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.Panel7.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Me.Panel7.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.Panel7.Controls.Add(Me.CmdGravar)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.txtResultadoTurmas)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Controls.Add(Me.txtResultadoAlunos)
        Me.Panel7.Controls.Add(Me.txtTaxaImputacao)
        Me.Panel7.Controls.Add(Me.txtNTotalTurmas)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.txtNTotalAlunos)
        Me.Panel7.Controls.Add(Me.txtNTurmaProj)
        Me.Panel7.Controls.Add(Me.txtNAlunosProj)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.lblNTotalAlunos)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(559, 336)
        Me.Panel7.TabIndex = 4
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(521, 299)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'Label11
        '
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(406, 262)
        Me.Label11.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 19)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "="
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(225, 262)
        Me.Label14.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 19)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "/"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(406, 229)
        Me.Label6.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 19)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "="
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNumMin)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.grpEscalao)
        Me.GroupBox1.Controls.Add(Me.txtNumeroProjecto)
        Me.GroupBox1.Controls.Add(Me.txtNMeses)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ckbTransportesEmEspecie)
        Me.GroupBox1.Controls.Add(Me.ckbAlojamentoEmEspecie)
        Me.GroupBox1.Controls.Add(Me.ckbAlimentacaoEmEspecie)
        Me.GroupBox1.Controls.Add(Me.btValorEsc)
        Me.GroupBox1.Controls.Add(Me.chkProjectoActivo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPercentagemFSE)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtDataFim)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDataInicio)
        Me.GroupBox1.Controls.Add(Me.CmdEstruturaCustos)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(538, 207)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'txtNumMin
        '
        Me.txtNumMin.AllowDrag = False
        Me.txtNumMin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumMin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumMin.Location = New System.Drawing.Point(168, 176)
        Me.txtNumMin.Name = "txtNumMin"
        Me.txtNumMin.Size = New System.Drawing.Size(41, 20)
        Me.txtNumMin.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(11, 173)
        Me.Label18.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 22)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Nº minutos para calculos:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpEscalao
        '
        Me.grpEscalao.Controls.Add(Me.Label12)
        Me.grpEscalao.Controls.Add(Me.txtEscalaoC)
        Me.grpEscalao.Controls.Add(Me.txtEscalaoB)
        Me.grpEscalao.Controls.Add(Me.txtEscalaoA)
        Me.grpEscalao.Controls.Add(Me.Label17)
        Me.grpEscalao.Controls.Add(Me.Label16)
        Me.grpEscalao.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpEscalao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEscalao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.grpEscalao.Location = New System.Drawing.Point(219, 132)
        Me.grpEscalao.Name = "grpEscalao"
        Me.grpEscalao.Size = New System.Drawing.Size(316, 72)
        Me.grpEscalao.TabIndex = 2
        Me.grpEscalao.TabStop = False
        Me.grpEscalao.Text = "Verbas para bolsas de material de estudo"
        '
        'Label12
        '
        Me.Label12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(7, 46)
        Me.Label12.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 17)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Escalão C"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEscalaoC
        '
        Me.txtEscalaoC.AllowDrag = False
        Me.txtEscalaoC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEscalaoC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEscalaoC.Location = New System.Drawing.Point(87, 46)
        Me.txtEscalaoC.Name = "txtEscalaoC"
        Me.txtEscalaoC.Size = New System.Drawing.Size(59, 20)
        Me.txtEscalaoC.TabIndex = 0
        '
        'txtEscalaoB
        '
        Me.txtEscalaoB.AllowDrag = False
        Me.txtEscalaoB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEscalaoB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEscalaoB.Location = New System.Drawing.Point(235, 20)
        Me.txtEscalaoB.Name = "txtEscalaoB"
        Me.txtEscalaoB.Size = New System.Drawing.Size(59, 20)
        Me.txtEscalaoB.TabIndex = 0
        '
        'txtEscalaoA
        '
        Me.txtEscalaoA.AllowDrag = False
        Me.txtEscalaoA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEscalaoA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEscalaoA.Location = New System.Drawing.Point(87, 20)
        Me.txtEscalaoA.Name = "txtEscalaoA"
        Me.txtEscalaoA.Size = New System.Drawing.Size(59, 20)
        Me.txtEscalaoA.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(155, 20)
        Me.Label17.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Escalão B"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(7, 20)
        Me.Label16.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Escalão A"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumeroProjecto
        '
        Me.txtNumeroProjecto.AllowDrag = False
        Me.txtNumeroProjecto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNumeroProjecto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroProjecto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNumeroProjecto.Location = New System.Drawing.Point(87, 16)
        Me.txtNumeroProjecto.Name = "txtNumeroProjecto"
        Me.txtNumeroProjecto.Size = New System.Drawing.Size(210, 20)
        Me.txtNumeroProjecto.TabIndex = 1
        Me.txtNumeroProjecto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNMeses
        '
        Me.txtNMeses.AllowDrag = False
        Me.txtNMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNMeses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNMeses.Location = New System.Drawing.Point(168, 150)
        Me.txtNMeses.Name = "txtNMeses"
        Me.txtNMeses.Size = New System.Drawing.Size(41, 20)
        Me.txtNMeses.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType(9, Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(24, 147)
        Me.Label4.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 22)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nº Meses para calculos:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbTransportesEmEspecie
        '
        Me.ckbTransportesEmEspecie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbTransportesEmEspecie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbTransportesEmEspecie.Location = New System.Drawing.Point(335, 108)
        Me.ckbTransportesEmEspecie.Name = "ckbTransportesEmEspecie"
        Me.ckbTransportesEmEspecie.Size = New System.Drawing.Size(163, 24)
        Me.ckbTransportesEmEspecie.TabIndex = 0
        Me.ckbTransportesEmEspecie.Text = "Transportes em espécie"
        '
        'ckbAlojamentoEmEspecie
        '
        Me.ckbAlojamentoEmEspecie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbAlojamentoEmEspecie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbAlojamentoEmEspecie.Location = New System.Drawing.Point(335, 84)
        Me.ckbAlojamentoEmEspecie.Name = "ckbAlojamentoEmEspecie"
        Me.ckbAlojamentoEmEspecie.Size = New System.Drawing.Size(163, 20)
        Me.ckbAlojamentoEmEspecie.TabIndex = 0
        Me.ckbAlojamentoEmEspecie.Text = "Alojamento em espécie"
        '
        'ckbAlimentacaoEmEspecie
        '
        Me.ckbAlimentacaoEmEspecie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbAlimentacaoEmEspecie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbAlimentacaoEmEspecie.Location = New System.Drawing.Point(335, 58)
        Me.ckbAlimentacaoEmEspecie.Name = "ckbAlimentacaoEmEspecie"
        Me.ckbAlimentacaoEmEspecie.Size = New System.Drawing.Size(164, 20)
        Me.ckbAlimentacaoEmEspecie.TabIndex = 0
        Me.ckbAlimentacaoEmEspecie.Text = "Alimentação em espécie"
        '
        'btValorEsc
        '
        Me.btValorEsc.BackColor = System.Drawing.Color.White
        Me.btValorEsc.CustomStyle = "F"
        Me.btValorEsc.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btValorEsc.Font = New System.Drawing.Font("Tahoma", 5.25!, System.Drawing.FontStyle.Bold)
        Me.btValorEsc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btValorEsc.Location = New System.Drawing.Point(503, 59)
        Me.btValorEsc.Name = "btValorEsc"
        Me.btValorEsc.Size = New System.Drawing.Size(20, 20)
        Me.btValorEsc.TabIndex = 0
        Me.btValorEsc.Text = "VE"
        Me.ToolTip1.SetToolTip(Me.btValorEsc, "Valor Escalão")
        '
        'txtResultadoTurmas
        '
        Me.txtResultadoTurmas.AllowDrag = False
        Me.txtResultadoTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtResultadoTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResultadoTurmas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtResultadoTurmas.Location = New System.Drawing.Point(425, 263)
        Me.txtResultadoTurmas.Name = "txtResultadoTurmas"
        Me.txtResultadoTurmas.Size = New System.Drawing.Size(59, 20)
        Me.txtResultadoTurmas.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(225, 229)
        Me.Label13.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 19)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "/"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtResultadoAlunos
        '
        Me.txtResultadoAlunos.AllowDrag = False
        Me.txtResultadoAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtResultadoAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResultadoAlunos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtResultadoAlunos.Location = New System.Drawing.Point(425, 230)
        Me.txtResultadoAlunos.Name = "txtResultadoAlunos"
        Me.txtResultadoAlunos.ReadOnly = True
        Me.txtResultadoAlunos.Size = New System.Drawing.Size(59, 20)
        Me.txtResultadoAlunos.TabIndex = 6
        '
        'txtTaxaImputacao
        '
        Me.txtTaxaImputacao.AllowDrag = False
        Me.txtTaxaImputacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTaxaImputacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTaxaImputacao.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTaxaImputacao.Location = New System.Drawing.Point(289, 304)
        Me.txtTaxaImputacao.Name = "txtTaxaImputacao"
        Me.txtTaxaImputacao.Size = New System.Drawing.Size(59, 20)
        Me.txtTaxaImputacao.TabIndex = 6
        '
        'txtNTotalTurmas
        '
        Me.txtNTotalTurmas.AllowDrag = False
        Me.txtNTotalTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNTotalTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTotalTurmas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNTotalTurmas.Location = New System.Drawing.Point(344, 263)
        Me.txtNTotalTurmas.Name = "txtNTotalTurmas"
        Me.txtNTotalTurmas.Size = New System.Drawing.Size(59, 20)
        Me.txtNTotalTurmas.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(169, 303)
        Me.Label15.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 19)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Taxa Imputação"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNTotalAlunos
        '
        Me.txtNTotalAlunos.AllowDrag = False
        Me.txtNTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNTotalAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTotalAlunos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNTotalAlunos.Location = New System.Drawing.Point(344, 230)
        Me.txtNTotalAlunos.Name = "txtNTotalAlunos"
        Me.txtNTotalAlunos.Size = New System.Drawing.Size(59, 20)
        Me.txtNTotalAlunos.TabIndex = 6
        '
        'txtNTurmaProj
        '
        Me.txtNTurmaProj.AllowDrag = False
        Me.txtNTurmaProj.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNTurmaProj.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTurmaProj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNTurmaProj.Location = New System.Drawing.Point(162, 263)
        Me.txtNTurmaProj.Name = "txtNTurmaProj"
        Me.txtNTurmaProj.Size = New System.Drawing.Size(59, 20)
        Me.txtNTurmaProj.TabIndex = 6
        '
        'txtNAlunosProj
        '
        Me.txtNAlunosProj.AllowDrag = False
        Me.txtNAlunosProj.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtNAlunosProj.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNAlunosProj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtNAlunosProj.Location = New System.Drawing.Point(162, 230)
        Me.txtNAlunosProj.Name = "txtNAlunosProj"
        Me.txtNAlunosProj.Size = New System.Drawing.Size(59, 20)
        Me.txtNAlunosProj.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(40, 229)
        Me.Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nº Alunos Projeto"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(38, 262)
        Me.Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nº Turmas Projecto"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNTotalAlunos
        '
        Me.lblNTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.lblNTotalAlunos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNTotalAlunos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblNTotalAlunos.Location = New System.Drawing.Point(242, 229)
        Me.lblNTotalAlunos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.lblNTotalAlunos.Name = "lblNTotalAlunos"
        Me.lblNTotalAlunos.Size = New System.Drawing.Size(94, 19)
        Me.lblNTotalAlunos.TabIndex = 0
        Me.lblNTotalAlunos.Text = "Nº Total Alunos"
        Me.lblNTotalAlunos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(239, 262)
        Me.Label5.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 19)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Nº Total Turmas"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'JProjectoPT2020
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Panel7)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(559, 336)
        Me.Text = "Inserir projeto"
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpEscalao.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdEstruturaCustos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtPercentagemFSE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents chkProjectoActivo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtDataFim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ckbAlimentacaoEmEspecie As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbAlojamentoEmEspecie As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbTransportesEmEspecie As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblNTotalAlunos As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtResultadoTurmas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtResultadoAlunos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNTotalTurmas As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNTotalAlunos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNTurmaProj As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNAlunosProj As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label15 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label14 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTaxaImputacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btValorEsc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNMeses As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroProjecto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents grpEscalao As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtEscalaoB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscalaoA As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumMin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label18 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtEscalaoC As Gizmox.WebGUI.Forms.TextBox
End Class
