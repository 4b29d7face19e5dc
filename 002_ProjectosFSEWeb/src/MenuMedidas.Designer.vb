<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuMedidas
    Inherits MilaLia.Core.Web.UserControlBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox9 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.CmdRemoverFormador = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.btRVC = New Gizmox.WebGUI.Forms.Button()
        Me.btnEFA_P = New Gizmox.WebGUI.Forms.Button()
        Me.btnEP = New Gizmox.WebGUI.Forms.Button()
        Me.btnFM = New Gizmox.WebGUI.Forms.Button()
        Me.btnEFA_E = New Gizmox.WebGUI.Forms.Button()
        Me.btnCEF = New Gizmox.WebGUI.Forms.Button()
        Me.btnVoc = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.GroupBox9.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(584, 89)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Medidas"
        '
        'CmdRemoverFormador
        '
        Me.CmdRemoverFormador.BackColor = System.Drawing.Color.White
        Me.CmdRemoverFormador.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CmdRemoverFormador.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.CmdRemoverFormador.Location = New System.Drawing.Point(28, 19)
        Me.CmdRemoverFormador.Name = "CmdRemoverFormador"
        Me.CmdRemoverFormador.Size = New System.Drawing.Size(68, 25)
        Me.CmdRemoverFormador.TabIndex = 1
        Me.CmdRemoverFormador.Text = "1.2 EP"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 302)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Medidas"
        '
        'btRVC
        '
        Me.btRVC.BackColor = System.Drawing.Color.White
        Me.btRVC.CustomStyle = "F"
        Me.btRVC.CustomTemplate = "already_styled"
        Me.btRVC.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btRVC.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btRVC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btRVC.ForeColor = System.Drawing.Color.Gray
        Me.btRVC.Location = New System.Drawing.Point(5, 115)
        Me.btRVC.Name = "btRVC"
        Me.btRVC.Size = New System.Drawing.Size(369, 25)
        Me.btRVC.TabIndex = 1
        Me.btRVC.Text = "Reconhecimento e Validação de Competências"
        Me.ToolTip1.SetToolTip(Me.btRVC, "Reconhecimento e Validação de Competências")
        '
        'btnEFA_P
        '
        Me.btnEFA_P.BackColor = System.Drawing.Color.White
        Me.btnEFA_P.CustomStyle = "F"
        Me.btnEFA_P.CustomTemplate = "already_styled"
        Me.btnEFA_P.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnEFA_P.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnEFA_P.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnEFA_P.ForeColor = System.Drawing.Color.Gray
        Me.btnEFA_P.Location = New System.Drawing.Point(5, 185)
        Me.btnEFA_P.Name = "btnEFA_P"
        Me.btnEFA_P.Size = New System.Drawing.Size(369, 25)
        Me.btnEFA_P.TabIndex = 1
        Me.btnEFA_P.Text = "Educação e Formação de Adultos - Profissional"
        Me.ToolTip1.SetToolTip(Me.btnEFA_P, "Educação e Formação de Adultos - Profissional")
        '
        'btnEP
        '
        Me.btnEP.BackColor = System.Drawing.Color.White
        Me.btnEP.CustomStyle = "F"
        Me.btnEP.CustomTemplate = "already_styled"
        Me.btnEP.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnEP.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnEP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnEP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnEP.Location = New System.Drawing.Point(5, 10)
        Me.btnEP.Name = "btnEP"
        Me.btnEP.Size = New System.Drawing.Size(369, 25)
        Me.btnEP.TabIndex = 1
        Me.btnEP.Text = "Ensino Profissional"
        Me.ToolTip1.SetToolTip(Me.btnEP, "Ensino Profissional")
        '
        'btnFM
        '
        Me.btnFM.BackColor = System.Drawing.Color.White
        Me.btnFM.CustomStyle = "F"
        Me.btnFM.CustomTemplate = "already_styled"
        Me.btnFM.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnFM.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnFM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnFM.ForeColor = System.Drawing.Color.Gray
        Me.btnFM.Location = New System.Drawing.Point(5, 220)
        Me.btnFM.Name = "btnFM"
        Me.btnFM.Size = New System.Drawing.Size(369, 25)
        Me.btnFM.TabIndex = 1
        Me.btnFM.Text = "Formações Modulares"
        Me.ToolTip1.SetToolTip(Me.btnFM, "Formações Modulares")
        '
        'btnEFA_E
        '
        Me.btnEFA_E.BackColor = System.Drawing.Color.White
        Me.btnEFA_E.CustomStyle = "F"
        Me.btnEFA_E.CustomTemplate = "already_styled"
        Me.btnEFA_E.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnEFA_E.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnEFA_E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnEFA_E.ForeColor = System.Drawing.Color.Gray
        Me.btnEFA_E.Location = New System.Drawing.Point(5, 150)
        Me.btnEFA_E.Name = "btnEFA_E"
        Me.btnEFA_E.Size = New System.Drawing.Size(369, 25)
        Me.btnEFA_E.TabIndex = 1
        Me.btnEFA_E.Text = "Educação e Formação de Adultos - Escolar"
        Me.ToolTip1.SetToolTip(Me.btnEFA_E, "Educação e Formação de Adultos - Escolar")
        '
        'btnCEF
        '
        Me.btnCEF.BackColor = System.Drawing.Color.White
        Me.btnCEF.CustomStyle = "F"
        Me.btnCEF.CustomTemplate = "already_styled"
        Me.btnCEF.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnCEF.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnCEF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCEF.ForeColor = System.Drawing.Color.Gray
        Me.btnCEF.Location = New System.Drawing.Point(5, 45)
        Me.btnCEF.Name = "btnCEF"
        Me.btnCEF.Size = New System.Drawing.Size(369, 25)
        Me.btnCEF.TabIndex = 1
        Me.btnCEF.Text = "Curso de Educação e Formação"
        Me.ToolTip1.SetToolTip(Me.btnCEF, "Curso de Educação e Formação")
        '
        'btnVoc
        '
        Me.btnVoc.BackColor = System.Drawing.Color.White
        Me.btnVoc.CustomStyle = "F"
        Me.btnVoc.CustomTemplate = "already_styled"
        Me.btnVoc.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btnVoc.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnVoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnVoc.ForeColor = System.Drawing.Color.Gray
        Me.btnVoc.Location = New System.Drawing.Point(5, 80)
        Me.btnVoc.Name = "btnVoc"
        Me.btnVoc.Size = New System.Drawing.Size(369, 25)
        Me.btnVoc.TabIndex = 1
        Me.btnVoc.Text = "Vocacional"
        Me.ToolTip1.SetToolTip(Me.btnVoc, "Vocacional")
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnFM, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEFA_P, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEFA_E, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.btRVC, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnVoc, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCEF, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEP, 1, 1)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 15
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(379, 255)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(379, 279)
        Me.Panel1.TabIndex = 4
        '
        'MenuMedidas
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Size = New System.Drawing.Size(385, 302)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox9 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents CmdRemoverFormador As Gizmox.WebGUI.Forms.Button
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents btnEP As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnFM As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnEFA_E As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnCEF As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnVoc As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnEFA_P As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btRVC As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel

End Class
