<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracoes
    Inherits MilaLia.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.chkSenhasMarcadas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btImportacaoDados = New Gizmox.WebGUI.Forms.Button()
        Me.btSincronizacaoGestContEscContabilidade = New Gizmox.WebGUI.Forms.Button()
        Me.ckbUsaContabPessoal = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.ckbIncluirSumariosFCT = New Gizmox.WebGUI.Forms.CheckBox()
        Me.pnlFAltas = New Gizmox.WebGUI.Forms.Panel()
        Me.rbtPelaDataDaFalta = New Gizmox.WebGUI.Forms.RadioButton()
        Me.RadioButton1 = New Gizmox.WebGUI.Forms.RadioButton()
        Me.ckbIncluirFaltasRecuperadas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbSincHorasNaoLectivas = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.txtEnderoco = New Gizmox.WebGUI.Forms.TextBox()
        Me.GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.DGIAS = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIAS = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDelete = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btAddIAS = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.picPortrait = New Gizmox.WebGUI.Forms.PictureBox()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.picLandscape = New Gizmox.WebGUI.Forms.PictureBox()
        Me.GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlFAltas.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DGIAS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.picPortrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picLandscape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdGravar
        '
        Me.CmdGravar.BackColor = System.Drawing.Color.White
        Me.CmdGravar.CustomStyle = "F"
        Me.CmdGravar.CustomTemplate = "BtGravar_Style"
        Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdGravar.Location = New System.Drawing.Point(751, 2)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 24)
        Me.CmdGravar.TabIndex = 2
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'chkSenhasMarcadas
        '
        Me.chkSenhasMarcadas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSenhasMarcadas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSenhasMarcadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.chkSenhasMarcadas.Location = New System.Drawing.Point(16, 20)
        Me.chkSenhasMarcadas.Name = "chkSenhasMarcadas"
        Me.chkSenhasMarcadas.Size = New System.Drawing.Size(146, 24)
        Me.chkSenhasMarcadas.TabIndex = 3
        Me.chkSenhasMarcadas.Text = "Senhas Marcadas"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSenhasMarcadas)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 60)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SIGE"
        '
        'btImportacaoDados
        '
        Me.btImportacaoDados.BackColor = System.Drawing.Color.White
        Me.btImportacaoDados.CustomStyle = "F"
        Me.btImportacaoDados.CustomTemplate = "BtSoTexto"
        Me.btImportacaoDados.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btImportacaoDados.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImportacaoDados.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btImportacaoDados.Location = New System.Drawing.Point(3, 159)
        Me.btImportacaoDados.Name = "btImportacaoDados"
        Me.btImportacaoDados.Size = New System.Drawing.Size(488, 24)
        Me.btImportacaoDados.TabIndex = 2
        Me.btImportacaoDados.Text = "Importação Vencimentos (.txt)"
        '
        'btSincronizacaoGestContEscContabilidade
        '
        Me.btSincronizacaoGestContEscContabilidade.BackColor = System.Drawing.Color.White
        Me.btSincronizacaoGestContEscContabilidade.CustomStyle = "F"
        Me.btSincronizacaoGestContEscContabilidade.CustomTemplate = "BtSoTexto"
        Me.btSincronizacaoGestContEscContabilidade.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btSincronizacaoGestContEscContabilidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSincronizacaoGestContEscContabilidade.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btSincronizacaoGestContEscContabilidade.Location = New System.Drawing.Point(3, 186)
        Me.btSincronizacaoGestContEscContabilidade.Name = "btSincronizacaoGestContEscContabilidade"
        Me.btSincronizacaoGestContEscContabilidade.Size = New System.Drawing.Size(488, 24)
        Me.btSincronizacaoGestContEscContabilidade.TabIndex = 2
        Me.btSincronizacaoGestContEscContabilidade.Text = "Sincronização GestContEsc/Inovar Contabilidade"
        '
        'ckbUsaContabPessoal
        '
        Me.ckbUsaContabPessoal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbUsaContabPessoal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbUsaContabPessoal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbUsaContabPessoal.Location = New System.Drawing.Point(16, 20)
        Me.ckbUsaContabPessoal.Name = "ckbUsaContabPessoal"
        Me.ckbUsaContabPessoal.Size = New System.Drawing.Size(261, 24)
        Me.ckbUsaContabPessoal.TabIndex = 3
        Me.ckbUsaContabPessoal.Text = "Usa Inovar Contabilidade/Inovar Pessoal"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckbUsaContabPessoal)
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 60)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Inovar Contabilidade / Inovar Pessoal"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ckbIncluirSumariosFCT)
        Me.GroupBox3.Controls.Add(Me.pnlFAltas)
        Me.GroupBox3.Controls.Add(Me.ckbIncluirFaltasRecuperadas)
        Me.GroupBox3.Controls.Add(Me.ckbSincHorasNaoLectivas)
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 219)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(488, 154)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sincronização Profissonal"
        '
        'ckbIncluirSumariosFCT
        '
        Me.ckbIncluirSumariosFCT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbIncluirSumariosFCT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbIncluirSumariosFCT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbIncluirSumariosFCT.Location = New System.Drawing.Point(16, 124)
        Me.ckbIncluirSumariosFCT.Name = "ckbIncluirSumariosFCT"
        Me.ckbIncluirSumariosFCT.Size = New System.Drawing.Size(400, 24)
        Me.ckbIncluirSumariosFCT.TabIndex = 3
        Me.ckbIncluirSumariosFCT.Text = "Incluir sumários (normais) de FCT"
        '
        'pnlFAltas
        '
        Me.pnlFAltas.Controls.Add(Me.rbtPelaDataDaFalta)
        Me.pnlFAltas.Controls.Add(Me.RadioButton1)
        Me.pnlFAltas.Location = New System.Drawing.Point(16, 73)
        Me.pnlFAltas.Name = "pnlFAltas"
        Me.pnlFAltas.Size = New System.Drawing.Size(400, 51)
        Me.pnlFAltas.TabIndex = 4
        '
        'rbtPelaDataDaFalta
        '
        Me.rbtPelaDataDaFalta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtPelaDataDaFalta.Location = New System.Drawing.Point(21, 21)
        Me.rbtPelaDataDaFalta.Name = "rbtPelaDataDaFalta"
        Me.rbtPelaDataDaFalta.Size = New System.Drawing.Size(240, 18)
        Me.rbtPelaDataDaFalta.TabIndex = 0
        Me.rbtPelaDataDaFalta.Text = "Pela data da falta"
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(21, 0)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(265, 18)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Pela data da medida"
        '
        'ckbIncluirFaltasRecuperadas
        '
        Me.ckbIncluirFaltasRecuperadas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbIncluirFaltasRecuperadas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbIncluirFaltasRecuperadas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbIncluirFaltasRecuperadas.Location = New System.Drawing.Point(16, 49)
        Me.ckbIncluirFaltasRecuperadas.Name = "ckbIncluirFaltasRecuperadas"
        Me.ckbIncluirFaltasRecuperadas.Size = New System.Drawing.Size(400, 24)
        Me.ckbIncluirFaltasRecuperadas.TabIndex = 3
        Me.ckbIncluirFaltasRecuperadas.Text = "Sincronizar tendo em conta a recuperação de faltas"
        '
        'ckbSincHorasNaoLectivas
        '
        Me.ckbSincHorasNaoLectivas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbSincHorasNaoLectivas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSincHorasNaoLectivas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbSincHorasNaoLectivas.Location = New System.Drawing.Point(16, 19)
        Me.ckbSincHorasNaoLectivas.Name = "ckbSincHorasNaoLectivas"
        Me.ckbSincHorasNaoLectivas.Size = New System.Drawing.Size(400, 24)
        Me.ckbSincHorasNaoLectivas.TabIndex = 3
        Me.ckbSincHorasNaoLectivas.Text = "Importar horas não lectivas com origem nos sumários de DT/DC"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtEnderoco)
        Me.GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 378)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(488, 54)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Endreço WebService SIGE3"
        '
        'txtEnderoco
        '
        Me.txtEnderoco.AllowDrag = False
        Me.txtEnderoco.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtEnderoco.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEnderoco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtEnderoco.Location = New System.Drawing.Point(6, 22)
        Me.txtEnderoco.Name = "txtEnderoco"
        Me.txtEnderoco.Size = New System.Drawing.Size(476, 20)
        Me.txtEnderoco.TabIndex = 12
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DGIAS)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(501, 27)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(273, 405)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "IAS"
        '
        'DGIAS
        '
        Me.DGIAS.AllowDrag = False
        Me.DGIAS.AllowUserToAddRows = False
        Me.DGIAS.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGIAS.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAno, Me.dgtIAS, Me.dgtDelete})
        Me.DGIAS.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGIAS.Location = New System.Drawing.Point(3, 53)
        Me.DGIAS.Name = "DGIAS"
        Me.DGIAS.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGIAS.Size = New System.Drawing.Size(267, 349)
        Me.DGIAS.TabIndex = 0
        '
        'dgtAno
        '
        Me.dgtAno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAno.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtAno.HeaderText = "Ano"
        Me.dgtAno.Name = "dgtAno"
        '
        'dgtIAS
        '
        Me.dgtIAS.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIAS.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtIAS.HeaderText = "Valor IAS"
        Me.dgtIAS.Name = "dgtIAS"
        '
        'dgtDelete
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = Nothing
        Me.dgtDelete.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtDelete.HeaderText = " "
        Me.dgtDelete.Name = "dgtDelete"
        Me.dgtDelete.Width = 20
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btAddIAS)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(267, 36)
        Me.Panel1.TabIndex = 2
        '
        'btAddIAS
        '
        Me.btAddIAS.CustomStyle = "F"
        Me.btAddIAS.CustomTemplate = "BtSoTexto"
        Me.btAddIAS.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btAddIAS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddIAS.Location = New System.Drawing.Point(5, 4)
        Me.btAddIAS.Name = "btAddIAS"
        Me.btAddIAS.Size = New System.Drawing.Size(81, 23)
        Me.btAddIAS.TabIndex = 1
        Me.btAddIAS.Text = "Adicionar"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.picPortrait)
        Me.GroupBox6.Controls.Add(Me.Panel2)
        Me.GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(5, 437)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(728, 108)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cabeçalho vertical (portrait)"
        '
        'picPortrait
        '
        Me.picPortrait.BackColor = System.Drawing.Color.White
        Me.picPortrait.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.picPortrait.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.picPortrait.Location = New System.Drawing.Point(5, 20)
        Me.picPortrait.Name = "picPortrait"
        Me.picPortrait.Size = New System.Drawing.Size(718, 60)
        Me.picPortrait.TabIndex = 0
        Me.picPortrait.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(722, 25)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(487, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Duplo click para escolher imagem"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(431, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tamanho recomendado: 718px X 60px"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picLandscape
        '
        Me.picLandscape.BackColor = System.Drawing.Color.White
        Me.picLandscape.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.picLandscape.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.picLandscape.Location = New System.Drawing.Point(5, 20)
        Me.picLandscape.Name = "picLandscape"
        Me.picLandscape.Size = New System.Drawing.Size(1047, 60)
        Me.picLandscape.TabIndex = 0
        Me.picLandscape.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.picLandscape)
        Me.GroupBox7.Controls.Add(Me.Panel3)
        Me.GroupBox7.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 555)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1057, 108)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Cabeçalho horizontal (landscape)"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 80)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1051, 25)
        Me.Panel3.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(816, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(235, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Duplo click para escolher imagem"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(431, 25)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Tamanho recomendado: 1047px X 60px"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Configuracoes
        '
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btSincronizacaoGestContEscContabilidade)
        Me.Controls.Add(Me.btImportacaoDados)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdGravar)
        Me.Size = New System.Drawing.Size(1069, 682)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlFAltas.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DGIAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.picPortrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picLandscape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkSenhasMarcadas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btImportacaoDados As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btSincronizacaoGestContEscContabilidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbUsaContabPessoal As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents ckbSincHorasNaoLectivas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbIncluirFaltasRecuperadas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtEnderoco As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbIncluirSumariosFCT As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents pnlFAltas As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents rbtPelaDataDaFalta As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents RadioButton1 As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DGIAS As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIAS As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDelete As Gizmox.WebGUI.Forms.DataGridViewImageColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btAddIAS As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents picPortrait As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents picLandscape As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents GroupBox7 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
End Class
