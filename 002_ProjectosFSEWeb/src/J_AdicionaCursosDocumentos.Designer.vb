<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_AdicionaCursosDocumentos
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
        Me.CmdGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ListaTurmas = New Gizmox.WebGUI.Forms.CheckedListBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtTapaLista = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbSelecionaTodas = New Gizmox.WebGUI.Forms.CheckBox()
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
        Me.CmdGravar.Location = New System.Drawing.Point(428, 204)
        Me.CmdGravar.Name = "CmdGravar"
        Me.CmdGravar.Size = New System.Drawing.Size(23, 26)
        Me.CmdGravar.TabIndex = 0
        Me.CmdGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.CmdGravar, "Guardar")
        '
        'ListaTurmas
        '
        Me.ListaTurmas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.ListaTurmas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.ListaTurmas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ListaTurmas.Location = New System.Drawing.Point(12, 12)
        Me.ListaTurmas.Name = "ListaTurmas"
        Me.ListaTurmas.Size = New System.Drawing.Size(439, 186)
        Me.ListaTurmas.TabIndex = 3
        '
        'txtTapaLista
        '
        Me.txtTapaLista.AllowDrag = False
        Me.txtTapaLista.BackColor = System.Drawing.Color.Transparent
        Me.txtTapaLista.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtTapaLista.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtTapaLista.Enabled = False
        Me.txtTapaLista.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtTapaLista.Location = New System.Drawing.Point(12, 12)
        Me.txtTapaLista.Multiline = True
        Me.txtTapaLista.Name = "txtTapaLista"
        Me.txtTapaLista.Size = New System.Drawing.Size(439, 186)
        Me.txtTapaLista.TabIndex = 4
        '
        'ckbSelecionaTodas
        '
        Me.ckbSelecionaTodas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbSelecionaTodas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.ckbSelecionaTodas.Location = New System.Drawing.Point(27, 204)
        Me.ckbSelecionaTodas.Name = "ckbSelecionaTodas"
        Me.ckbSelecionaTodas.Size = New System.Drawing.Size(129, 24)
        Me.ckbSelecionaTodas.TabIndex = 5
        Me.ckbSelecionaTodas.Text = "Seleciona Todas"
        '
        'J_AdicionaCursosDocumentos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.CmdGravar)
        Me.Controls.Add(Me.ckbSelecionaTodas)
        Me.Controls.Add(Me.txtTapaLista)
        Me.Controls.Add(Me.ListaTurmas)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(461, 240)
        Me.Text = "Curso do documento"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaTurmas As Gizmox.WebGUI.Forms.CheckedListBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtTapaLista As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbSelecionaTodas As Gizmox.WebGUI.Forms.CheckBox
End Class
