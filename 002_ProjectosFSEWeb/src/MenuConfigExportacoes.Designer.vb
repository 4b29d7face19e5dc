<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuConfigExportacoes
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.Label1 = New Gizmox.WebGUI.Forms.Label()
    Me.Label2 = New Gizmox.WebGUI.Forms.Label()
    Me.ckbAgregado = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Label3 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtAgregado = New Gizmox.WebGUI.Forms.TextBox()
    Me.Label4 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
    Me.ckbDependentes = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label5 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel8 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtDependentes = New Gizmox.WebGUI.Forms.TextBox()
    Me.Panel9 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel10 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label6 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel11 = New Gizmox.WebGUI.Forms.Panel()
    Me.ckbDesempregadas = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Panel12 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label7 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel13 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtDesempregadas = New Gizmox.WebGUI.Forms.TextBox()
    Me.Panel14 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel15 = New Gizmox.WebGUI.Forms.Panel()
    Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
    Me.Label8 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel16 = New Gizmox.WebGUI.Forms.Panel()
    Me.ckbDataInicio = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Panel17 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label9 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel18 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtInicio = New Gizmox.WebGUI.Forms.TextBox()
    Me.Panel19 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel20 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label10 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel21 = New Gizmox.WebGUI.Forms.Panel()
    Me.ckbDataFim = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Panel22 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label11 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel23 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtFim = New Gizmox.WebGUI.Forms.TextBox()
    Me.Panel24 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel25 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label12 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel26 = New Gizmox.WebGUI.Forms.Panel()
    Me.ckbPessoasInativas = New Gizmox.WebGUI.Forms.CheckBox()
    Me.Panel27 = New Gizmox.WebGUI.Forms.Panel()
    Me.Label13 = New Gizmox.WebGUI.Forms.Label()
    Me.Panel28 = New Gizmox.WebGUI.Forms.Panel()
    Me.txtPessoasInativas = New Gizmox.WebGUI.Forms.TextBox()
    Me.Panel29 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel30 = New Gizmox.WebGUI.Forms.Panel()
    Me.Panel1.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.Panel5.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.Panel6.SuspendLayout()
    Me.Panel7.SuspendLayout()
    Me.Panel8.SuspendLayout()
    Me.Panel9.SuspendLayout()
    Me.Panel10.SuspendLayout()
    Me.Panel11.SuspendLayout()
    Me.Panel12.SuspendLayout()
    Me.Panel13.SuspendLayout()
    Me.Panel14.SuspendLayout()
    Me.Panel15.SuspendLayout()
    Me.Panel16.SuspendLayout()
    Me.Panel17.SuspendLayout()
    Me.Panel18.SuspendLayout()
    Me.Panel19.SuspendLayout()
    Me.Panel20.SuspendLayout()
    Me.Panel21.SuspendLayout()
    Me.Panel22.SuspendLayout()
    Me.Panel23.SuspendLayout()
    Me.Panel24.SuspendLayout()
    Me.Panel25.SuspendLayout()
    Me.Panel26.SuspendLayout()
    Me.Panel27.SuspendLayout()
    Me.Panel28.SuspendLayout()
    Me.Panel29.SuspendLayout()
    Me.Panel30.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(0, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(292, 27)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Nº de pessoas do agregado"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label2
    '
    Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(0, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(45, 27)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "Valor"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'ckbAgregado
    '
    Me.ckbAgregado.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbAgregado.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbAgregado.Location = New System.Drawing.Point(0, 0)
    Me.ckbAgregado.Name = "ckbAgregado"
    Me.ckbAgregado.Size = New System.Drawing.Size(109, 27)
    Me.ckbAgregado.TabIndex = 2
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(299, 4)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(112, 36)
    Me.Label3.TabIndex = 0
    Me.Label3.Text = "Preencher dados por defeito"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Panel3)
    Me.Panel1.Controls.Add(Me.Panel5)
    Me.Panel1.Controls.Add(Me.Panel4)
    Me.Panel1.Controls.Add(Me.Panel2)
    Me.Panel1.Location = New System.Drawing.Point(10, 40)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(555, 27)
    Me.Panel1.TabIndex = 3
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.Label1)
    Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 0)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(292, 27)
    Me.Panel3.TabIndex = 0
    '
    'Panel5
    '
    Me.Panel5.Controls.Add(Me.ckbAgregado)
    Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel5.Location = New System.Drawing.Point(292, 0)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(109, 27)
    Me.Panel5.TabIndex = 0
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.Label2)
    Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel4.Location = New System.Drawing.Point(401, 0)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(45, 27)
    Me.Panel4.TabIndex = 0
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.txtAgregado)
    Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel2.Location = New System.Drawing.Point(446, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(109, 27)
    Me.Panel2.TabIndex = 0
    '
    'txtAgregado
    '
    Me.txtAgregado.AllowDrag = False
    Me.txtAgregado.Location = New System.Drawing.Point(3, 3)
    Me.txtAgregado.Name = "txtAgregado"
    Me.txtAgregado.Size = New System.Drawing.Size(100, 20)
    Me.txtAgregado.TabIndex = 4
    Me.txtAgregado.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Label4
    '
    Me.Label4.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(0, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(292, 27)
    Me.Label4.TabIndex = 0
    Me.Label4.Text = "Nº de descendentes dependentes"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.Label4)
    Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel6.Location = New System.Drawing.Point(0, 0)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(292, 27)
    Me.Panel6.TabIndex = 0
    '
    'ckbDependentes
    '
    Me.ckbDependentes.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbDependentes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbDependentes.Location = New System.Drawing.Point(0, 0)
    Me.ckbDependentes.Name = "ckbDependentes"
    Me.ckbDependentes.Size = New System.Drawing.Size(109, 27)
    Me.ckbDependentes.TabIndex = 2
    '
    'Panel7
    '
    Me.Panel7.Controls.Add(Me.ckbDependentes)
    Me.Panel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel7.Location = New System.Drawing.Point(292, 0)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Size = New System.Drawing.Size(109, 27)
    Me.Panel7.TabIndex = 0
    '
    'Label5
    '
    Me.Label5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(0, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(45, 27)
    Me.Label5.TabIndex = 1
    Me.Label5.Text = "Valor"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel8
    '
    Me.Panel8.Controls.Add(Me.Label5)
    Me.Panel8.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel8.Location = New System.Drawing.Point(401, 0)
    Me.Panel8.Name = "Panel8"
    Me.Panel8.Size = New System.Drawing.Size(45, 27)
    Me.Panel8.TabIndex = 0
    '
    'txtDependentes
    '
    Me.txtDependentes.AllowDrag = False
    Me.txtDependentes.Location = New System.Drawing.Point(3, 3)
    Me.txtDependentes.Name = "txtDependentes"
    Me.txtDependentes.Size = New System.Drawing.Size(100, 20)
    Me.txtDependentes.TabIndex = 4
    Me.txtDependentes.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Panel9
    '
    Me.Panel9.Controls.Add(Me.txtDependentes)
    Me.Panel9.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel9.Location = New System.Drawing.Point(446, 0)
    Me.Panel9.Name = "Panel9"
    Me.Panel9.Size = New System.Drawing.Size(109, 27)
    Me.Panel9.TabIndex = 0
    '
    'Panel10
    '
    Me.Panel10.Controls.Add(Me.Panel6)
    Me.Panel10.Controls.Add(Me.Panel7)
    Me.Panel10.Controls.Add(Me.Panel8)
    Me.Panel10.Controls.Add(Me.Panel9)
    Me.Panel10.Location = New System.Drawing.Point(10, 67)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Size = New System.Drawing.Size(555, 27)
    Me.Panel10.TabIndex = 3
    '
    'Label6
    '
    Me.Label6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(0, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(292, 27)
    Me.Label6.TabIndex = 0
    Me.Label6.Text = "Nº de pessoas desempregadas no agregado"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel11
    '
    Me.Panel11.Controls.Add(Me.Label6)
    Me.Panel11.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel11.Location = New System.Drawing.Point(0, 0)
    Me.Panel11.Name = "Panel11"
    Me.Panel11.Size = New System.Drawing.Size(292, 27)
    Me.Panel11.TabIndex = 0
    '
    'ckbDesempregadas
    '
    Me.ckbDesempregadas.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbDesempregadas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbDesempregadas.Location = New System.Drawing.Point(0, 0)
    Me.ckbDesempregadas.Name = "ckbDesempregadas"
    Me.ckbDesempregadas.Size = New System.Drawing.Size(109, 27)
    Me.ckbDesempregadas.TabIndex = 2
    '
    'Panel12
    '
    Me.Panel12.Controls.Add(Me.ckbDesempregadas)
    Me.Panel12.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel12.Location = New System.Drawing.Point(292, 0)
    Me.Panel12.Name = "Panel12"
    Me.Panel12.Size = New System.Drawing.Size(109, 27)
    Me.Panel12.TabIndex = 0
    '
    'Label7
    '
    Me.Label7.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(0, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(45, 27)
    Me.Label7.TabIndex = 1
    Me.Label7.Text = "Valor"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel13
    '
    Me.Panel13.Controls.Add(Me.Label7)
    Me.Panel13.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel13.Location = New System.Drawing.Point(401, 0)
    Me.Panel13.Name = "Panel13"
    Me.Panel13.Size = New System.Drawing.Size(45, 27)
    Me.Panel13.TabIndex = 0
    '
    'txtDesempregadas
    '
    Me.txtDesempregadas.AllowDrag = False
    Me.txtDesempregadas.Location = New System.Drawing.Point(3, 3)
    Me.txtDesempregadas.Name = "txtDesempregadas"
    Me.txtDesempregadas.Size = New System.Drawing.Size(100, 20)
    Me.txtDesempregadas.TabIndex = 4
    Me.txtDesempregadas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Panel14
    '
    Me.Panel14.Controls.Add(Me.txtDesempregadas)
    Me.Panel14.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel14.Location = New System.Drawing.Point(446, 0)
    Me.Panel14.Name = "Panel14"
    Me.Panel14.Size = New System.Drawing.Size(109, 27)
    Me.Panel14.TabIndex = 0
    '
    'Panel15
    '
    Me.Panel15.Controls.Add(Me.Panel11)
    Me.Panel15.Controls.Add(Me.Panel12)
    Me.Panel15.Controls.Add(Me.Panel13)
    Me.Panel15.Controls.Add(Me.Panel14)
    Me.Panel15.Location = New System.Drawing.Point(10, 94)
    Me.Panel15.Name = "Panel15"
    Me.Panel15.Size = New System.Drawing.Size(555, 27)
    Me.Panel15.TabIndex = 3
    '
    'CmdGravar
    '
    Me.CmdGravar.BackColor = System.Drawing.Color.White
    Me.CmdGravar.CustomStyle = "F"
    Me.CmdGravar.CustomTemplate = "BtGravar_Style"
    Me.CmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
    Me.CmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
    Me.CmdGravar.Location = New System.Drawing.Point(542, 4)
    Me.CmdGravar.Name = "CmdGravar"
    Me.CmdGravar.Size = New System.Drawing.Size(23, 24)
    Me.CmdGravar.TabIndex = 2
    Me.CmdGravar.Text = "G"
    '
    'Label8
    '
    Me.Label8.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(0, 0)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(292, 27)
    Me.Label8.TabIndex = 0
    Me.Label8.Text = "Data de início do ciclo educativo/formativo (AAAA-MM-DD)"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel16
    '
    Me.Panel16.Controls.Add(Me.Label8)
    Me.Panel16.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel16.Location = New System.Drawing.Point(0, 0)
    Me.Panel16.Name = "Panel16"
    Me.Panel16.Size = New System.Drawing.Size(292, 27)
    Me.Panel16.TabIndex = 0
    '
    'ckbDataInicio
    '
    Me.ckbDataInicio.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbDataInicio.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbDataInicio.Location = New System.Drawing.Point(0, 0)
    Me.ckbDataInicio.Name = "ckbDataInicio"
    Me.ckbDataInicio.Size = New System.Drawing.Size(109, 27)
    Me.ckbDataInicio.TabIndex = 2
    '
    'Panel17
    '
    Me.Panel17.Controls.Add(Me.ckbDataInicio)
    Me.Panel17.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel17.Location = New System.Drawing.Point(292, 0)
    Me.Panel17.Name = "Panel17"
    Me.Panel17.Size = New System.Drawing.Size(109, 27)
    Me.Panel17.TabIndex = 0
    '
    'Label9
    '
    Me.Label9.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(0, 0)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(45, 27)
    Me.Label9.TabIndex = 1
    Me.Label9.Text = "Valor"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel18
    '
    Me.Panel18.Controls.Add(Me.Label9)
    Me.Panel18.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel18.Location = New System.Drawing.Point(401, 0)
    Me.Panel18.Name = "Panel18"
    Me.Panel18.Size = New System.Drawing.Size(45, 27)
    Me.Panel18.TabIndex = 0
    '
    'txtInicio
    '
    Me.txtInicio.AllowDrag = False
    Me.txtInicio.Location = New System.Drawing.Point(3, 3)
    Me.txtInicio.Name = "txtInicio"
    Me.txtInicio.Size = New System.Drawing.Size(100, 20)
    Me.txtInicio.TabIndex = 4
    Me.txtInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Panel19
    '
    Me.Panel19.Controls.Add(Me.txtInicio)
    Me.Panel19.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel19.Location = New System.Drawing.Point(446, 0)
    Me.Panel19.Name = "Panel19"
    Me.Panel19.Size = New System.Drawing.Size(109, 27)
    Me.Panel19.TabIndex = 0
    '
    'Panel20
    '
    Me.Panel20.Controls.Add(Me.Panel16)
    Me.Panel20.Controls.Add(Me.Panel17)
    Me.Panel20.Controls.Add(Me.Panel18)
    Me.Panel20.Controls.Add(Me.Panel19)
    Me.Panel20.Location = New System.Drawing.Point(10, 121)
    Me.Panel20.Name = "Panel20"
    Me.Panel20.Size = New System.Drawing.Size(555, 27)
    Me.Panel20.TabIndex = 3
    '
    'Label10
    '
    Me.Label10.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(0, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(292, 27)
    Me.Label10.TabIndex = 0
    Me.Label10.Text = "Data de fim do ciclo educativo/formativo (AAAA-MM-DD)"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel21
    '
    Me.Panel21.Controls.Add(Me.Label10)
    Me.Panel21.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel21.Location = New System.Drawing.Point(0, 0)
    Me.Panel21.Name = "Panel21"
    Me.Panel21.Size = New System.Drawing.Size(292, 27)
    Me.Panel21.TabIndex = 0
    '
    'ckbDataFim
    '
    Me.ckbDataFim.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbDataFim.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbDataFim.Location = New System.Drawing.Point(0, 0)
    Me.ckbDataFim.Name = "ckbDataFim"
    Me.ckbDataFim.Size = New System.Drawing.Size(109, 27)
    Me.ckbDataFim.TabIndex = 2
    '
    'Panel22
    '
    Me.Panel22.Controls.Add(Me.ckbDataFim)
    Me.Panel22.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel22.Location = New System.Drawing.Point(292, 0)
    Me.Panel22.Name = "Panel22"
    Me.Panel22.Size = New System.Drawing.Size(109, 27)
    Me.Panel22.TabIndex = 0
    '
    'Label11
    '
    Me.Label11.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(0, 0)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(45, 27)
    Me.Label11.TabIndex = 1
    Me.Label11.Text = "Valor"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel23
    '
    Me.Panel23.Controls.Add(Me.Label11)
    Me.Panel23.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel23.Location = New System.Drawing.Point(401, 0)
    Me.Panel23.Name = "Panel23"
    Me.Panel23.Size = New System.Drawing.Size(45, 27)
    Me.Panel23.TabIndex = 0
    '
    'txtFim
    '
    Me.txtFim.AllowDrag = False
    Me.txtFim.Location = New System.Drawing.Point(3, 3)
    Me.txtFim.Name = "txtFim"
    Me.txtFim.Size = New System.Drawing.Size(100, 20)
    Me.txtFim.TabIndex = 4
    Me.txtFim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Panel24
    '
    Me.Panel24.Controls.Add(Me.txtFim)
    Me.Panel24.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel24.Location = New System.Drawing.Point(446, 0)
    Me.Panel24.Name = "Panel24"
    Me.Panel24.Size = New System.Drawing.Size(109, 27)
    Me.Panel24.TabIndex = 0
    '
    'Panel25
    '
    Me.Panel25.Controls.Add(Me.Panel21)
    Me.Panel25.Controls.Add(Me.Panel22)
    Me.Panel25.Controls.Add(Me.Panel23)
    Me.Panel25.Controls.Add(Me.Panel24)
    Me.Panel25.Location = New System.Drawing.Point(10, 148)
    Me.Panel25.Name = "Panel25"
    Me.Panel25.Size = New System.Drawing.Size(555, 27)
    Me.Panel25.TabIndex = 3
    '
    'Label12
    '
    Me.Label12.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(0, 0)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(292, 27)
    Me.Label12.TabIndex = 0
    Me.Label12.Text = "Número de pessoas inativas, no agregado"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel26
    '
    Me.Panel26.Controls.Add(Me.Label12)
    Me.Panel26.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Panel26.Location = New System.Drawing.Point(0, 0)
    Me.Panel26.Name = "Panel26"
    Me.Panel26.Size = New System.Drawing.Size(292, 27)
    Me.Panel26.TabIndex = 0
    '
    'ckbPessoasInativas
    '
    Me.ckbPessoasInativas.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.ckbPessoasInativas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.ckbPessoasInativas.Location = New System.Drawing.Point(0, 0)
    Me.ckbPessoasInativas.Name = "ckbPessoasInativas"
    Me.ckbPessoasInativas.Size = New System.Drawing.Size(109, 27)
    Me.ckbPessoasInativas.TabIndex = 2
    '
    'Panel27
    '
    Me.Panel27.Controls.Add(Me.ckbPessoasInativas)
    Me.Panel27.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel27.Location = New System.Drawing.Point(292, 0)
    Me.Panel27.Name = "Panel27"
    Me.Panel27.Size = New System.Drawing.Size(109, 27)
    Me.Panel27.TabIndex = 0
    '
    'Label13
    '
    Me.Label13.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
    Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.Location = New System.Drawing.Point(0, 0)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(45, 27)
    Me.Label13.TabIndex = 1
    Me.Label13.Text = "Valor"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel28
    '
    Me.Panel28.Controls.Add(Me.Label13)
    Me.Panel28.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel28.Location = New System.Drawing.Point(401, 0)
    Me.Panel28.Name = "Panel28"
    Me.Panel28.Size = New System.Drawing.Size(45, 27)
    Me.Panel28.TabIndex = 0
    '
    'txtPessoasInativas
    '
    Me.txtPessoasInativas.AllowDrag = False
    Me.txtPessoasInativas.Location = New System.Drawing.Point(3, 3)
    Me.txtPessoasInativas.Name = "txtPessoasInativas"
    Me.txtPessoasInativas.Size = New System.Drawing.Size(100, 20)
    Me.txtPessoasInativas.TabIndex = 4
    Me.txtPessoasInativas.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Right
    '
    'Panel29
    '
    Me.Panel29.Controls.Add(Me.txtPessoasInativas)
    Me.Panel29.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
    Me.Panel29.Location = New System.Drawing.Point(446, 0)
    Me.Panel29.Name = "Panel29"
    Me.Panel29.Size = New System.Drawing.Size(109, 27)
    Me.Panel29.TabIndex = 0
    '
    'Panel30
    '
    Me.Panel30.Controls.Add(Me.Panel26)
    Me.Panel30.Controls.Add(Me.Panel27)
    Me.Panel30.Controls.Add(Me.Panel28)
    Me.Panel30.Controls.Add(Me.Panel29)
    Me.Panel30.Location = New System.Drawing.Point(10, 175)
    Me.Panel30.Name = "Panel30"
    Me.Panel30.Size = New System.Drawing.Size(555, 27)
    Me.Panel30.TabIndex = 3
    '
    'MenuConfigExportacoes
    '
    Me.Controls.Add(Me.Panel30)
    Me.Controls.Add(Me.Panel25)
    Me.Controls.Add(Me.Panel20)
    Me.Controls.Add(Me.CmdGravar)
    Me.Controls.Add(Me.Panel15)
    Me.Controls.Add(Me.Panel10)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Label3)
    Me.Size = New System.Drawing.Size(573, 210)
    Me.Panel1.ResumeLayout(False)
    Me.Panel3.ResumeLayout(False)
    Me.Panel5.ResumeLayout(False)
    Me.Panel4.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel6.ResumeLayout(False)
    Me.Panel7.ResumeLayout(False)
    Me.Panel8.ResumeLayout(False)
    Me.Panel9.ResumeLayout(False)
    Me.Panel10.ResumeLayout(False)
    Me.Panel11.ResumeLayout(False)
    Me.Panel12.ResumeLayout(False)
    Me.Panel13.ResumeLayout(False)
    Me.Panel14.ResumeLayout(False)
    Me.Panel15.ResumeLayout(False)
    Me.Panel16.ResumeLayout(False)
    Me.Panel17.ResumeLayout(False)
    Me.Panel18.ResumeLayout(False)
    Me.Panel19.ResumeLayout(False)
    Me.Panel20.ResumeLayout(False)
    Me.Panel21.ResumeLayout(False)
    Me.Panel22.ResumeLayout(False)
    Me.Panel23.ResumeLayout(False)
    Me.Panel24.ResumeLayout(False)
    Me.Panel25.ResumeLayout(False)
    Me.Panel26.ResumeLayout(False)
    Me.Panel27.ResumeLayout(False)
    Me.Panel28.ResumeLayout(False)
    Me.Panel29.ResumeLayout(False)
    Me.Panel30.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents ckbAgregado As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtAgregado As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ckbDependentes As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel8 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtDependentes As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Panel9 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel10 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel11 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ckbDesempregadas As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Panel12 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel13 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtDesempregadas As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Panel14 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel15 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents Label8 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel16 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ckbDataInicio As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Panel17 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label9 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel18 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtInicio As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Panel19 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel20 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label10 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel21 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ckbDataFim As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Panel22 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label11 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel23 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtFim As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Panel24 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel25 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label12 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel26 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents ckbPessoasInativas As Gizmox.WebGUI.Forms.CheckBox
  Friend WithEvents Panel27 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Label13 As Gizmox.WebGUI.Forms.Label
  Friend WithEvents Panel28 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents txtPessoasInativas As Gizmox.WebGUI.Forms.TextBox
  Friend WithEvents Panel29 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents Panel30 As Gizmox.WebGUI.Forms.Panel

End Class
