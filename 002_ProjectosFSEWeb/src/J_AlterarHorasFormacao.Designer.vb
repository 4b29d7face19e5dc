<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_AlterarHorasFormacao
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
        Me.cmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.lblNomeFormador = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno3 = New Gizmox.WebGUI.Forms.Label()
        Me.PAAno2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtHorasSala2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasFCT2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAAno1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtHorasFCT1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasSala1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAAno3 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtHorasSala3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasFCT3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.PAAno2.SuspendLayout()
        Me.PAAno1.SuspendLayout()
        Me.PAAno3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGravar
        '
        Me.cmdGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdGravar.BackColor = System.Drawing.Color.White
        Me.cmdGravar.CustomStyle = "F"
        Me.cmdGravar.CustomTemplate = "BtGravar_Style"
        Me.cmdGravar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGravar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.cmdGravar.Location = New System.Drawing.Point(276, 160)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.cmdGravar.TabIndex = 0
        Me.cmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.cmdGravar, "Guardar")
        '
        'lblNomeFormador
        '
        Me.lblNomeFormador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFormador.ForeColor = System.Drawing.Color.DimGray
        Me.lblNomeFormador.Location = New System.Drawing.Point(12, 12)
        Me.lblNomeFormador.Name = "lblNomeFormador"
        Me.lblNomeFormador.Size = New System.Drawing.Size(287, 23)
        Me.lblNomeFormador.TabIndex = 3
        Me.lblNomeFormador.Text = "Label1"
        Me.lblNomeFormador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAno1
        '
        Me.lblAno1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lblAno1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno1.ForeColor = System.Drawing.Color.DimGray
        Me.lblAno1.Location = New System.Drawing.Point(0, 0)
        Me.lblAno1.Name = "lblAno1"
        Me.lblAno1.Size = New System.Drawing.Size(50, 26)
        Me.lblAno1.TabIndex = 4
        Me.lblAno1.Text = "Label2"
        Me.lblAno1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAno2
        '
        Me.lblAno2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lblAno2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno2.ForeColor = System.Drawing.Color.DimGray
        Me.lblAno2.Location = New System.Drawing.Point(0, 0)
        Me.lblAno2.Name = "lblAno2"
        Me.lblAno2.Size = New System.Drawing.Size(50, 26)
        Me.lblAno2.TabIndex = 5
        Me.lblAno2.Text = "Label3"
        Me.lblAno2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAno3
        '
        Me.lblAno3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.lblAno3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAno3.ForeColor = System.Drawing.Color.DimGray
        Me.lblAno3.Location = New System.Drawing.Point(0, 0)
        Me.lblAno3.Name = "lblAno3"
        Me.lblAno3.Size = New System.Drawing.Size(50, 26)
        Me.lblAno3.TabIndex = 6
        Me.lblAno3.Text = "Label4"
        Me.lblAno3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PAAno2
        '
        Me.PAAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.PAAno2.Controls.Add(Me.txtHorasSala2Ano)
        Me.PAAno2.Controls.Add(Me.txtHorasFCT2Ano)
        Me.PAAno2.Controls.Add(Me.lblAno2)
        Me.PAAno2.Location = New System.Drawing.Point(15, 97)
        Me.PAAno2.Name = "PAAno2"
        Me.PAAno2.Size = New System.Drawing.Size(291, 26)
        Me.PAAno2.TabIndex = 7
        '
        'txtHorasSala2Ano
        '
        Me.txtHorasSala2Ano.AllowDrag = False
        Me.txtHorasSala2Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasSala2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasSala2Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasSala2Ano.Location = New System.Drawing.Point(56, 4)
        Me.txtHorasSala2Ano.Name = "txtHorasSala2Ano"
        Me.txtHorasSala2Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasSala2Ano.TabIndex = 7
        Me.txtHorasSala2Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasFCT2Ano
        '
        Me.txtHorasFCT2Ano.AllowDrag = False
        Me.txtHorasFCT2Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasFCT2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasFCT2Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasFCT2Ano.Location = New System.Drawing.Point(183, 4)
        Me.txtHorasFCT2Ano.Name = "txtHorasFCT2Ano"
        Me.txtHorasFCT2Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasFCT2Ano.TabIndex = 6
        Me.txtHorasFCT2Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAAno1
        '
        Me.PAAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.PAAno1.Controls.Add(Me.txtHorasFCT1Ano)
        Me.PAAno1.Controls.Add(Me.txtHorasSala1Ano)
        Me.PAAno1.Controls.Add(Me.lblAno1)
        Me.PAAno1.Location = New System.Drawing.Point(15, 67)
        Me.PAAno1.Name = "PAAno1"
        Me.PAAno1.Size = New System.Drawing.Size(291, 26)
        Me.PAAno1.TabIndex = 8
        '
        'txtHorasFCT1Ano
        '
        Me.txtHorasFCT1Ano.AllowDrag = False
        Me.txtHorasFCT1Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasFCT1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasFCT1Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasFCT1Ano.Location = New System.Drawing.Point(183, 4)
        Me.txtHorasFCT1Ano.Name = "txtHorasFCT1Ano"
        Me.txtHorasFCT1Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasFCT1Ano.TabIndex = 6
        Me.txtHorasFCT1Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasSala1Ano
        '
        Me.txtHorasSala1Ano.AllowDrag = False
        Me.txtHorasSala1Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasSala1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasSala1Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasSala1Ano.Location = New System.Drawing.Point(56, 4)
        Me.txtHorasSala1Ano.Name = "txtHorasSala1Ano"
        Me.txtHorasSala1Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasSala1Ano.TabIndex = 5
        Me.txtHorasSala1Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAAno3
        '
        Me.PAAno3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Double
        Me.PAAno3.Controls.Add(Me.txtHorasSala3Ano)
        Me.PAAno3.Controls.Add(Me.txtHorasFCT3Ano)
        Me.PAAno3.Controls.Add(Me.lblAno3)
        Me.PAAno3.Location = New System.Drawing.Point(15, 127)
        Me.PAAno3.Name = "PAAno3"
        Me.PAAno3.Size = New System.Drawing.Size(291, 26)
        Me.PAAno3.TabIndex = 9
        '
        'txtHorasSala3Ano
        '
        Me.txtHorasSala3Ano.AllowDrag = False
        Me.txtHorasSala3Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasSala3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasSala3Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasSala3Ano.Location = New System.Drawing.Point(56, 4)
        Me.txtHorasSala3Ano.Name = "txtHorasSala3Ano"
        Me.txtHorasSala3Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasSala3Ano.TabIndex = 8
        Me.txtHorasSala3Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasFCT3Ano
        '
        Me.txtHorasFCT3Ano.AllowDrag = False
        Me.txtHorasFCT3Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasFCT3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHorasFCT3Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasFCT3Ano.Location = New System.Drawing.Point(183, 4)
        Me.txtHorasFCT3Ano.Name = "txtHorasFCT3Ano"
        Me.txtHorasFCT3Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasFCT3Ano.TabIndex = 7
        Me.txtHorasFCT3Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(68, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Horas Sala"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(195, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Horas FCT"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'J_AlterarHorasFormacao
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PAAno3)
        Me.Controls.Add(Me.PAAno1)
        Me.Controls.Add(Me.PAAno2)
        Me.Controls.Add(Me.lblNomeFormador)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(308, 195)
        Me.Text = "Alterar horas de formação dos formadores"
        Me.PAAno2.ResumeLayout(False)
        Me.PAAno1.ResumeLayout(False)
        Me.PAAno3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNomeFormador As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblAno2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PAAno2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PAAno1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PAAno3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblAno3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtHorasSala2Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasFCT2Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasFCT1Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasSala1Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasSala3Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtHorasFCT3Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
