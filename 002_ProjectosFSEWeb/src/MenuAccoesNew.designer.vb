<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAccoesNew
    Inherits MilaLia.Core.Web.UserControlBase

    'Control overrides dispose to clean up the component list.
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
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.lblData = New Gizmox.WebGUI.Forms.Label
        Me.btnSincro = New Gizmox.WebGUI.Forms.Button
        Me.cmbturmas = New Gizmox.WebGUI.Forms.ComboBox
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.PAMaim = New Gizmox.WebGUI.Forms.Panel
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl
        Me.tabCaraterizacao = New Gizmox.WebGUI.Forms.TabPage
        Me.tabFormandos = New Gizmox.WebGUI.Forms.TabPage
        Me.tabFormadores = New Gizmox.WebGUI.Forms.TabPage
        Me.BarraImpressoes1 = New ProjectosFSE.Web.BarraImpressoes
        Me.Panel1.SuspendLayout()
        Me.PAMaim.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblData)
        Me.Panel1.Controls.Add(Me.btnSincro)
        Me.Panel1.Controls.Add(Me.cmbturmas)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 30)
        Me.Panel1.TabIndex = 0
        '
        'lblData
        '
        Me.lblData.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.lblData.Location = New System.Drawing.Point(777, 6)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(119, 19)
        Me.lblData.TabIndex = 1
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSincro
        '
        Me.btnSincro.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnSincro.BackColor = System.Drawing.Color.White
        Me.btnSincro.CustomStyle = "F"
        Me.btnSincro.CustomTemplate = "BtSincWithText_Style"
        Me.btnSincro.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnSincro.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSincro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnSincro.Location = New System.Drawing.Point(901, 5)
        Me.btnSincro.Name = "btnSincro"
        Me.btnSincro.Size = New System.Drawing.Size(94, 20)
        Me.btnSincro.TabIndex = 2
        Me.btnSincro.Text = "Sincronização"
        '
        'cmbturmas
        '
        Me.cmbturmas.AllowDrag = False
        Me.cmbturmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbturmas.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbturmas.FormattingEnabled = True
        Me.cmbturmas.Location = New System.Drawing.Point(62, 4)
        Me.cmbturmas.Name = "cmbturmas"
        Me.cmbturmas.Size = New System.Drawing.Size(705, 21)
        Me.cmbturmas.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Turma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PAMaim
        '
        Me.PAMaim.Controls.Add(Me.TabControl1)
        Me.PAMaim.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PAMaim.Location = New System.Drawing.Point(0, 30)
        Me.PAMaim.Name = "PAMaim"
        Me.PAMaim.Size = New System.Drawing.Size(1000, 338)
        Me.PAMaim.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabCaraterizacao)
        Me.TabControl1.Controls.Add(Me.tabFormandos)
        Me.TabControl1.Controls.Add(Me.tabFormadores)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 338)
        Me.TabControl1.TabIndex = 0
        '
        'tabCaraterizacao
        '
        Me.tabCaraterizacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabCaraterizacao.Location = New System.Drawing.Point(4, 22)
        Me.tabCaraterizacao.Name = "tabCaraterizacao"
        Me.tabCaraterizacao.Size = New System.Drawing.Size(992, 312)
        Me.tabCaraterizacao.TabIndex = 0
        Me.tabCaraterizacao.Text = "Caracterização"
        '
        'tabFormandos
        '
        Me.tabFormandos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFormandos.Location = New System.Drawing.Point(4, 22)
        Me.tabFormandos.Name = "tabFormandos"
        Me.tabFormandos.Size = New System.Drawing.Size(992, 312)
        Me.tabFormandos.TabIndex = 1
        Me.tabFormandos.Text = "Formandos"
        '
        'tabFormadores
        '
        Me.tabFormadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabFormadores.Location = New System.Drawing.Point(0, 0)
        Me.tabFormadores.Name = "tabFormadores"
        Me.tabFormadores.Size = New System.Drawing.Size(992, 312)
        Me.tabFormadores.TabIndex = 2
        Me.tabFormadores.Text = "Formadores"
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer))
        Me.BarraImpressoes1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 368)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 23)
        Me.BarraImpressoes1.TabIndex = 1
        '
        'MenuAccoesNew
        '
        Me.Controls.Add(Me.PAMaim)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(1000, 391)
        Me.Panel1.ResumeLayout(False)
        Me.PAMaim.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PAMaim As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbturmas As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblData As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnSincro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BarraImpressoes1 As ProjectosFSE.Web.BarraImpressoes
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabCaraterizacao As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabFormandos As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabFormadores As Gizmox.WebGUI.Forms.TabPage

End Class
