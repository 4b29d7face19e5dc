<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_InserirProjecto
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
        Me.txtPercentagemFSE = New Gizmox.WebGUI.Forms.TextBox()
        Me.chkProjectoActivo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Label10 = New Gizmox.WebGUI.Forms.Label()
        Me.Label9 = New Gizmox.WebGUI.Forms.Label()
        Me.Label8 = New Gizmox.WebGUI.Forms.Label()
        Me.Label7 = New Gizmox.WebGUI.Forms.Label()
        Me.CmdEstruturaCustos = New Gizmox.WebGUI.Forms.Button()
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Label11 = New Gizmox.WebGUI.Forms.Label()
        Me.Label14 = New Gizmox.WebGUI.Forms.Label()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumMin = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label18 = New Gizmox.WebGUI.Forms.Label()
        Me.txtPOCH = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label12 = New Gizmox.WebGUI.Forms.Label()
        Me.Label19 = New Gizmox.WebGUI.Forms.Label()
        Me.txtEscalaoC = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscalaoB = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEscalaoA = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label17 = New Gizmox.WebGUI.Forms.Label()
        Me.Label16 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNumeroProjecto = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNMeses = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.ckbTransportesEmEspecie = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAlojamentoEmEspecie = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbAlimentacaoEmEspecie = New Gizmox.WebGUI.Forms.CheckBox()
        Me.btValorEsc = New Gizmox.WebGUI.Forms.Button()
        Me.txtResultadoTurmas = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label13 = New Gizmox.WebGUI.Forms.Label()
        Me.txtResultadoAlunos = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTaxaImputacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNTotalTurmas = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label15 = New Gizmox.WebGUI.Forms.Label()
        Me.txtNTotalAlunos = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNTurmaProj = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNAlunosProj = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblNTotalAlunos = New Gizmox.WebGUI.Forms.Label()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'txtPercentagemFSE
        '
        Me.txtPercentagemFSE.AllowDrag = False
        Me.txtPercentagemFSE.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtPercentagemFSE.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtPercentagemFSE.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercentagemFSE.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtPercentagemFSE.Location = New Drawing.Point(377, 78)
        Me.txtPercentagemFSE.Name = "txtPercentagemFSE"
        Me.txtPercentagemFSE.Size = New Drawing.Size(161, 19)
        Me.txtPercentagemFSE.TabIndex = 0
        '
        'chkProjectoActivo
        '
        Me.chkProjectoActivo.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.chkProjectoActivo.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProjectoActivo.Location = New Drawing.Point(658, 0)
        Me.chkProjectoActivo.Name = "chkProjectoActivo"
        Me.chkProjectoActivo.Size = New Drawing.Size(70, 25)
        Me.chkProjectoActivo.TabIndex = 0
        Me.chkProjectoActivo.Text = "Ativo"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label10.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label10.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label10.Location = New Drawing.Point(374, 50)
        Me.Label10.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New Drawing.Size(162, 25)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "% FSE"
        Me.Label10.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label9.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label9.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label9.Location = New Drawing.Point(0, 0)
        Me.Label9.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Drawing.Size(162, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Nº Projecto"
        Me.Label9.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label8.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label8.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label8.Location = New Drawing.Point(0, 50)
        Me.Label8.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New Drawing.Size(162, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Início"
        Me.Label8.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label7.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label7.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label7.Location = New Drawing.Point(187, 50)
        Me.Label7.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Drawing.Size(162, 25)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Fim"
        Me.Label7.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'CmdEstruturaCustos
        '
        Me.CmdEstruturaCustos.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdEstruturaCustos.BackColor = Drawing.Color.White
        Me.CmdEstruturaCustos.CustomStyle = "F"
        Me.CmdEstruturaCustos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdEstruturaCustos.Font = New Drawing.Font("Tahoma", 7.2!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdEstruturaCustos.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.CmdEstruturaCustos.Location = New Drawing.Point(187, 0)
        Me.CmdEstruturaCustos.Name = "CmdEstruturaCustos"
        Me.CmdEstruturaCustos.Size = New Drawing.Size(167, 23)
        Me.CmdEstruturaCustos.TabIndex = 0
        Me.CmdEstruturaCustos.Text = "Estrutura de custos"
        Me.ToolTip1.SetToolTip(Me.CmdEstruturaCustos, "Estrutura de Custos")
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtDataInicio.Location = New Drawing.Point(3, 78)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New Drawing.Size(161, 19)
        Me.txtDataInicio.TabIndex = 0
        Me.txtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDataFim
        '
        Me.txtDataFim.AllowDrag = False
        Me.txtDataFim.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtDataFim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtDataFim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataFim.CustomStyle = "Masked"
        Me.txtDataFim.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtDataFim.Location = New Drawing.Point(190, 78)
        Me.txtDataFim.Mask = "##-##-####"
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New Drawing.Size(161, 19)
        Me.txtDataFim.TabIndex = 0
        Me.txtDataFim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmdGravar
        '
        Me.CmdGravar.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmdGravar.BackColor = Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdGravar.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.CmdGravar.Location = New Drawing.Point(728, 325)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New Drawing.Size(27, 25)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label11.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label11.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label11.Location = New Drawing.Point(354, 325)
        Me.Label11.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New Drawing.Size(15, 25)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "="
        Me.Label11.TextAlign = Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label14.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label14.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label14.Location = New Drawing.Point(167, 325)
        Me.Label14.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New Drawing.Size(15, 25)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "/"
        Me.Label14.TextAlign = Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label6.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label6.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label6.Location = New Drawing.Point(354, 275)
        Me.Label6.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Drawing.Size(15, 25)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "="
        Me.Label6.TextAlign = Drawing.ContentAlignment.MiddleCenter
        '
        'txtNumMin
        '
        Me.txtNumMin.AllowDrag = False
        Me.txtNumMin.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumMin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNumMin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumMin.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNumMin.Location = New Drawing.Point(190, 128)
        Me.txtNumMin.Name = "txtNumMin"
        Me.txtNumMin.Size = New Drawing.Size(161, 19)
        Me.txtNumMin.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label18.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label18.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label18.Location = New Drawing.Point(187, 100)
        Me.Label18.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Drawing.Size(162, 25)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Nº minutos para calculos"
        Me.Label18.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'txtPOCH
        '
        Me.txtPOCH.AllowDrag = False
        Me.txtPOCH.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtPOCH.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtPOCH.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtPOCH, 4)
        Me.txtPOCH.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtPOCH.Location = New Drawing.Point(377, 28)
        Me.txtPOCH.Name = "txtPOCH"
        Me.txtPOCH.Size = New Drawing.Size(375, 19)
        Me.txtPOCH.TabIndex = 1
        Me.txtPOCH.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label12.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label12.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label12.Location = New Drawing.Point(374, 0)
        Me.Label12.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New Drawing.Size(162, 25)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Nº POCH"
        Me.Label12.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label19.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label19.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label19.Location = New Drawing.Point(374, 175)
        Me.Label19.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New Drawing.Size(157, 25)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Escalão C"
        Me.Label19.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'txtEscalaoC
        '
        Me.txtEscalaoC.AllowDrag = False
        Me.txtEscalaoC.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtEscalaoC.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtEscalaoC.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoC.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtEscalaoC.Location = New Drawing.Point(377, 203)
        Me.txtEscalaoC.Name = "txtEscalaoC"
        Me.txtEscalaoC.Size = New Drawing.Size(161, 19)
        Me.txtEscalaoC.TabIndex = 0
        '
        'txtEscalaoB
        '
        Me.txtEscalaoB.AllowDrag = False
        Me.txtEscalaoB.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtEscalaoB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtEscalaoB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoB.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtEscalaoB.Location = New Drawing.Point(190, 203)
        Me.txtEscalaoB.Name = "txtEscalaoB"
        Me.txtEscalaoB.Size = New Drawing.Size(161, 19)
        Me.txtEscalaoB.TabIndex = 0
        '
        'txtEscalaoA
        '
        Me.txtEscalaoA.AllowDrag = False
        Me.txtEscalaoA.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtEscalaoA.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtEscalaoA.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEscalaoA.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtEscalaoA.Location = New Drawing.Point(3, 203)
        Me.txtEscalaoA.Name = "txtEscalaoA"
        Me.txtEscalaoA.Size = New Drawing.Size(161, 19)
        Me.txtEscalaoA.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label17.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label17.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label17.Location = New Drawing.Point(187, 175)
        Me.Label17.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Drawing.Size(157, 25)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Escalão B"
        Me.Label17.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label16.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label16.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label16.Location = New Drawing.Point(0, 175)
        Me.Label16.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 10, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Drawing.Size(157, 25)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Escalão A"
        Me.Label16.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroProjecto
        '
        Me.txtNumeroProjecto.AllowDrag = False
        Me.txtNumeroProjecto.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNumeroProjecto.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNumeroProjecto.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtNumeroProjecto, 3)
        Me.txtNumeroProjecto.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNumeroProjecto.Location = New Drawing.Point(3, 28)
        Me.txtNumeroProjecto.Name = "txtNumeroProjecto"
        Me.txtNumeroProjecto.Size = New Drawing.Size(348, 19)
        Me.txtNumeroProjecto.TabIndex = 1
        Me.txtNumeroProjecto.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNMeses
        '
        Me.txtNMeses.AllowDrag = False
        Me.txtNMeses.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNMeses.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNMeses.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNMeses.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNMeses.Location = New Drawing.Point(3, 128)
        Me.txtNMeses.Name = "txtNMeses"
        Me.txtNMeses.Size = New Drawing.Size(161, 19)
        Me.txtNMeses.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label4.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label4.Location = New Drawing.Point(0, 100)
        Me.Label4.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Drawing.Size(162, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nº Meses para calculos"
        Me.Label4.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'ckbTransportesEmEspecie
        '
        Me.ckbTransportesEmEspecie.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbTransportesEmEspecie.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ckbTransportesEmEspecie.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.ckbTransportesEmEspecie.Location = New Drawing.Point(561, 100)
        Me.ckbTransportesEmEspecie.Name = "ckbTransportesEmEspecie"
        Me.ckbTransportesEmEspecie.Size = New Drawing.Size(167, 25)
        Me.ckbTransportesEmEspecie.TabIndex = 0
        Me.ckbTransportesEmEspecie.Text = "Transportes em espécie"
        '
        'ckbAlojamentoEmEspecie
        '
        Me.ckbAlojamentoEmEspecie.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbAlojamentoEmEspecie.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ckbAlojamentoEmEspecie.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.ckbAlojamentoEmEspecie.Location = New Drawing.Point(561, 75)
        Me.ckbAlojamentoEmEspecie.Name = "ckbAlojamentoEmEspecie"
        Me.ckbAlojamentoEmEspecie.Size = New Drawing.Size(167, 25)
        Me.ckbAlojamentoEmEspecie.TabIndex = 0
        Me.ckbAlojamentoEmEspecie.Text = "Alojamento em espécie"
        '
        'ckbAlimentacaoEmEspecie
        '
        Me.ckbAlimentacaoEmEspecie.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbAlimentacaoEmEspecie.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ckbAlimentacaoEmEspecie.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.ckbAlimentacaoEmEspecie.Location = New Drawing.Point(561, 50)
        Me.ckbAlimentacaoEmEspecie.Name = "ckbAlimentacaoEmEspecie"
        Me.ckbAlimentacaoEmEspecie.Size = New Drawing.Size(167, 25)
        Me.ckbAlimentacaoEmEspecie.TabIndex = 0
        Me.ckbAlimentacaoEmEspecie.Text = "Alimentação em espécie"
        '
        'btValorEsc
        '
        Me.btValorEsc.BackColor = Drawing.Color.White
        Me.btValorEsc.CustomStyle = "F"
        Me.btValorEsc.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btValorEsc.Font = New Drawing.Font("Tahoma", 5.25!, Drawing.FontStyle.Bold)
        Me.btValorEsc.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.btValorEsc.Location = New Drawing.Point(728, 50)
        Me.btValorEsc.Name = "btValorEsc"
        Me.btValorEsc.Size = New Drawing.Size(20, 20)
        Me.btValorEsc.TabIndex = 0
        Me.btValorEsc.Text = "VE"
        Me.ToolTip1.SetToolTip(Me.btValorEsc, "Valor Escalão")
        '
        'txtResultadoTurmas
        '
        Me.txtResultadoTurmas.AllowDrag = False
        Me.txtResultadoTurmas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtResultadoTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtResultadoTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResultadoTurmas.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtResultadoTurmas.Location = New Drawing.Point(377, 328)
        Me.txtResultadoTurmas.Name = "txtResultadoTurmas"
        Me.txtResultadoTurmas.Size = New Drawing.Size(161, 19)
        Me.txtResultadoTurmas.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label13.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label13.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label13.Location = New Drawing.Point(167, 275)
        Me.Label13.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New Drawing.Size(15, 25)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "/"
        Me.Label13.TextAlign = Drawing.ContentAlignment.MiddleCenter
        '
        'txtResultadoAlunos
        '
        Me.txtResultadoAlunos.AllowDrag = False
        Me.txtResultadoAlunos.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtResultadoAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtResultadoAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResultadoAlunos.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtResultadoAlunos.Location = New Drawing.Point(377, 278)
        Me.txtResultadoAlunos.Name = "txtResultadoAlunos"
        Me.txtResultadoAlunos.ReadOnly = True
        Me.txtResultadoAlunos.Size = New Drawing.Size(161, 19)
        Me.txtResultadoAlunos.TabIndex = 6
        '
        'txtTaxaImputacao
        '
        Me.txtTaxaImputacao.AllowDrag = False
        Me.txtTaxaImputacao.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtTaxaImputacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtTaxaImputacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtTaxaImputacao, 2)
        Me.txtTaxaImputacao.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtTaxaImputacao.Location = New Drawing.Point(564, 278)
        Me.txtTaxaImputacao.Name = "txtTaxaImputacao"
        Me.txtTaxaImputacao.Size = New Drawing.Size(188, 19)
        Me.txtTaxaImputacao.TabIndex = 6
        '
        'txtNTotalTurmas
        '
        Me.txtNTotalTurmas.AllowDrag = False
        Me.txtNTotalTurmas.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNTotalTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNTotalTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTotalTurmas.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNTotalTurmas.Location = New Drawing.Point(190, 328)
        Me.txtNTotalTurmas.Name = "txtNTotalTurmas"
        Me.txtNTotalTurmas.Size = New Drawing.Size(161, 19)
        Me.txtNTotalTurmas.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label15.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label15.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label15.Location = New Drawing.Point(561, 250)
        Me.Label15.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Drawing.Size(162, 25)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Taxa Imputação"
        Me.Label15.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'txtNTotalAlunos
        '
        Me.txtNTotalAlunos.AllowDrag = False
        Me.txtNTotalAlunos.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNTotalAlunos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTotalAlunos.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNTotalAlunos.Location = New Drawing.Point(190, 278)
        Me.txtNTotalAlunos.Name = "txtNTotalAlunos"
        Me.txtNTotalAlunos.Size = New Drawing.Size(161, 19)
        Me.txtNTotalAlunos.TabIndex = 6
        '
        'txtNTurmaProj
        '
        Me.txtNTurmaProj.AllowDrag = False
        Me.txtNTurmaProj.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNTurmaProj.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNTurmaProj.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNTurmaProj.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNTurmaProj.Location = New Drawing.Point(3, 328)
        Me.txtNTurmaProj.Name = "txtNTurmaProj"
        Me.txtNTurmaProj.Size = New Drawing.Size(161, 19)
        Me.txtNTurmaProj.TabIndex = 6
        '
        'txtNAlunosProj
        '
        Me.txtNAlunosProj.AllowDrag = False
        Me.txtNAlunosProj.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtNAlunosProj.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.DarkGray)
        Me.txtNAlunosProj.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNAlunosProj.ForeColor = CType(Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer)),Drawing.Color)
        Me.txtNAlunosProj.Location = New Drawing.Point(3, 278)
        Me.txtNAlunosProj.Name = "txtNAlunosProj"
        Me.txtNAlunosProj.Size = New Drawing.Size(161, 19)
        Me.txtNAlunosProj.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label2.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label2.Location = New Drawing.Point(0, 250)
        Me.Label2.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Drawing.Size(162, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nº Alunos Projeto"
        Me.Label2.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label3.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label3.Location = New Drawing.Point(0, 300)
        Me.Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Drawing.Size(162, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nº Turmas Projecto"
        Me.Label3.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'lblNTotalAlunos
        '
        Me.lblNTotalAlunos.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNTotalAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.lblNTotalAlunos.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblNTotalAlunos.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.lblNTotalAlunos.Location = New Drawing.Point(187, 250)
        Me.lblNTotalAlunos.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.lblNTotalAlunos.Name = "lblNTotalAlunos"
        Me.lblNTotalAlunos.Size = New Drawing.Size(162, 25)
        Me.lblNTotalAlunos.TabIndex = 0
        Me.lblNTotalAlunos.Text = "Nº Total Alunos"
        Me.lblNTotalAlunos.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label5.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Gray)
        Me.Label5.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label5.Location = New Drawing.Point(187, 300)
        Me.Label5.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Drawing.Size(162, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Nº Total Turmas"
        Me.Label5.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = Drawing.Color.FromArgb(CType(CType(101,Byte),Integer), CType(CType(147,Byte),Integer), CType(CType(207,Byte),Integer))
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 25!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtEscalaoC, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdGravar, 7, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTaxaImputacao, 6, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 6, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtResultadoTurmas, 4, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumMin, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNTotalTurmas, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtResultadoAlunos, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEscalaoB, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btValorEsc, 7, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNTurmaProj, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEscalaoA, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbTransportesEmEspecie, 6, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNTotalAlunos, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNTotalAlunos, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbAlojamentoEmEspecie, 6, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ckbAlimentacaoEmEspecie, 6, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPOCH, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNAlunosProj, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNMeses, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNumeroProjecto, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.chkProjectoActivo, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdEstruturaCustos, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDataInicio, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPercentagemFSE, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDataFim, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 4, 2)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New Drawing.Point(10, 10)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 14
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20!))
        Me.TableLayoutPanel1.Size = New Drawing.Size(755, 350)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Label1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.Black)
        Me.Label1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Label1.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 0, 0, 1)
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 5)
        Me.Label1.Font = New Drawing.Font("Trebuchet MS", 7.8!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(44,Byte),Integer), CType(CType(77,Byte),Integer))
        Me.Label1.Location = New Drawing.Point(0, 150)
        Me.Label1.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Drawing.Size(536, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Verbas para bolsas para material de estudo"
        Me.Label1.TextAlign = Drawing.ContentAlignment.MiddleLeft
        '
        'J_InserirProjecto
        '
        Me.BackColor = Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(53,Byte),Integer), CType(CType(3,Byte),Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.CustomTemplate = "PopUpMove"
        Me.DockPadding.All = 10
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Padding = New Gizmox.WebGUI.Forms.Padding(10)
        Me.Size = New Drawing.Size(775, 370)
        Me.Text = "Projeto"
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmdEstruturaCustos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtPercentagemFSE As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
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
    Friend WithEvents btValorEsc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNMeses As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumeroProjecto As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscalaoB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEscalaoA As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label16 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPOCH As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumMin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label18 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label19 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtEscalaoC As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
End Class
