<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_AlteraHorasFormacaoFormando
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
        Me.lblNomeFormando = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno1 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno2 = New Gizmox.WebGUI.Forms.Label()
        Me.lblAno3 = New Gizmox.WebGUI.Forms.Label()
        Me.PAAno2 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtDiasFCT2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDiasSala2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasSala2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasFCT2Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAAno1 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtDiasFCT1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDiasSala1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasFCT1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasSala1Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAAno3 = New Gizmox.WebGUI.Forms.Panel()
        Me.txtDiasFCT3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDiasSala3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasSala3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtHorasFCT3Ano = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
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
        Me.cmdGravar.Location = New System.Drawing.Point(530, 165)
        Me.cmdGravar.Name = "cmdGravar"
        Me.cmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.cmdGravar.TabIndex = 0
        Me.cmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.cmdGravar, "Guardar")
        '
        'lblNomeFormando
        '
        Me.lblNomeFormando.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFormando.ForeColor = System.Drawing.Color.DimGray
        Me.lblNomeFormando.Location = New System.Drawing.Point(12, 12)
        Me.lblNomeFormando.Name = "lblNomeFormando"
        Me.lblNomeFormando.Size = New System.Drawing.Size(543, 23)
        Me.lblNomeFormando.TabIndex = 3
        Me.lblNomeFormando.Text = "Label1"
        Me.lblNomeFormando.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.PAAno2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.PAAno2.Controls.Add(Me.txtDiasFCT2Ano)
        Me.PAAno2.Controls.Add(Me.txtDiasSala2Ano)
        Me.PAAno2.Controls.Add(Me.txtHorasSala2Ano)
        Me.PAAno2.Controls.Add(Me.txtHorasFCT2Ano)
        Me.PAAno2.Controls.Add(Me.lblAno2)
        Me.PAAno2.Location = New System.Drawing.Point(15, 98)
        Me.PAAno2.Name = "PAAno2"
        Me.PAAno2.Size = New System.Drawing.Size(540, 26)
        Me.PAAno2.TabIndex = 7
        '
        'txtDiasFCT2Ano
        '
        Me.txtDiasFCT2Ano.AllowDrag = False
        Me.txtDiasFCT2Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasFCT2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasFCT2Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasFCT2Ano.Location = New System.Drawing.Point(437, 4)
        Me.txtDiasFCT2Ano.Name = "txtDiasFCT2Ano"
        Me.txtDiasFCT2Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasFCT2Ano.TabIndex = 6
        Me.txtDiasFCT2Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDiasSala2Ano
        '
        Me.txtDiasSala2Ano.AllowDrag = False
        Me.txtDiasSala2Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasSala2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasSala2Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasSala2Ano.Location = New System.Drawing.Point(311, 4)
        Me.txtDiasSala2Ano.Name = "txtDiasSala2Ano"
        Me.txtDiasSala2Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasSala2Ano.TabIndex = 6
        Me.txtDiasSala2Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasSala2Ano
        '
        Me.txtHorasSala2Ano.AllowDrag = False
        Me.txtHorasSala2Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasSala2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.txtHorasFCT2Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtHorasFCT2Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasFCT2Ano.Location = New System.Drawing.Point(183, 4)
        Me.txtHorasFCT2Ano.Name = "txtHorasFCT2Ano"
        Me.txtHorasFCT2Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasFCT2Ano.TabIndex = 6
        Me.txtHorasFCT2Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAAno1
        '
        Me.PAAno1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.PAAno1.Controls.Add(Me.txtDiasFCT1Ano)
        Me.PAAno1.Controls.Add(Me.txtDiasSala1Ano)
        Me.PAAno1.Controls.Add(Me.txtHorasFCT1Ano)
        Me.PAAno1.Controls.Add(Me.txtHorasSala1Ano)
        Me.PAAno1.Controls.Add(Me.lblAno1)
        Me.PAAno1.Location = New System.Drawing.Point(15, 67)
        Me.PAAno1.Name = "PAAno1"
        Me.PAAno1.Size = New System.Drawing.Size(540, 26)
        Me.PAAno1.TabIndex = 8
        '
        'txtDiasFCT1Ano
        '
        Me.txtDiasFCT1Ano.AllowDrag = False
        Me.txtDiasFCT1Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasFCT1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasFCT1Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasFCT1Ano.Location = New System.Drawing.Point(437, 4)
        Me.txtDiasFCT1Ano.Name = "txtDiasFCT1Ano"
        Me.txtDiasFCT1Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasFCT1Ano.TabIndex = 6
        Me.txtDiasFCT1Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDiasSala1Ano
        '
        Me.txtDiasSala1Ano.AllowDrag = False
        Me.txtDiasSala1Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasSala1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasSala1Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasSala1Ano.Location = New System.Drawing.Point(311, 4)
        Me.txtDiasSala1Ano.Name = "txtDiasSala1Ano"
        Me.txtDiasSala1Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasSala1Ano.TabIndex = 6
        Me.txtDiasSala1Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasFCT1Ano
        '
        Me.txtHorasFCT1Ano.AllowDrag = False
        Me.txtHorasFCT1Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasFCT1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.txtHorasSala1Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtHorasSala1Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtHorasSala1Ano.Location = New System.Drawing.Point(56, 4)
        Me.txtHorasSala1Ano.Name = "txtHorasSala1Ano"
        Me.txtHorasSala1Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtHorasSala1Ano.TabIndex = 5
        Me.txtHorasSala1Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAAno3
        '
        Me.PAAno3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dashed
        Me.PAAno3.Controls.Add(Me.txtDiasFCT3Ano)
        Me.PAAno3.Controls.Add(Me.txtDiasSala3Ano)
        Me.PAAno3.Controls.Add(Me.txtHorasSala3Ano)
        Me.PAAno3.Controls.Add(Me.txtHorasFCT3Ano)
        Me.PAAno3.Controls.Add(Me.lblAno3)
        Me.PAAno3.Location = New System.Drawing.Point(15, 130)
        Me.PAAno3.Name = "PAAno3"
        Me.PAAno3.Size = New System.Drawing.Size(540, 26)
        Me.PAAno3.TabIndex = 9
        '
        'txtDiasFCT3Ano
        '
        Me.txtDiasFCT3Ano.AllowDrag = False
        Me.txtDiasFCT3Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasFCT3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasFCT3Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasFCT3Ano.Location = New System.Drawing.Point(437, 4)
        Me.txtDiasFCT3Ano.Name = "txtDiasFCT3Ano"
        Me.txtDiasFCT3Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasFCT3Ano.TabIndex = 6
        Me.txtDiasFCT3Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtDiasSala3Ano
        '
        Me.txtDiasSala3Ano.AllowDrag = False
        Me.txtDiasSala3Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtDiasSala3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtDiasSala3Ano.ForeColor = System.Drawing.Color.DimGray
        Me.txtDiasSala3Ano.Location = New System.Drawing.Point(311, 4)
        Me.txtDiasSala3Ano.Name = "txtDiasSala3Ano"
        Me.txtDiasSala3Ano.Size = New System.Drawing.Size(100, 20)
        Me.txtDiasSala3Ano.TabIndex = 6
        Me.txtDiasSala3Ano.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtHorasSala3Ano
        '
        Me.txtHorasSala3Ano.AllowDrag = False
        Me.txtHorasSala3Ano.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtHorasSala3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        Me.txtHorasFCT3Ano.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(326, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Dias Sala"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(452, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Dias FCT"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'J_AlteraHorasFormacaoFormando
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.cmdGravar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PAAno3)
        Me.Controls.Add(Me.PAAno1)
        Me.Controls.Add(Me.PAAno2)
        Me.Controls.Add(Me.lblNomeFormando)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(562, 200)
        Me.Text = "Alterar horas de formação dos formandos"
        Me.PAAno2.ResumeLayout(False)
        Me.PAAno1.ResumeLayout(False)
        Me.PAAno3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNomeFormando As Gizmox.WebGUI.Forms.Label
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
    Friend WithEvents txtDiasFCT2Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiasSala2Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiasFCT1Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiasSala1Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiasFCT3Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDiasSala3Ano As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
