<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class J_EscolheClassifEconomica
    Inherits MilaLia.Core.Web.FormBase


    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer 'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbClassificacaoEconomica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtClassifEco = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomStyle = "F"
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnGuardar.Location = New System.Drawing.Point(273, 9)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 26)
        Me.btnGuardar.TabIndex = 2
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Guardar")
        '
        'cmbClassificacaoEconomica
        '
        Me.cmbClassificacaoEconomica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbClassificacaoEconomica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbClassificacaoEconomica.DropDownWidth = 260
        Me.cmbClassificacaoEconomica.Location = New System.Drawing.Point(12, 13)
        Me.cmbClassificacaoEconomica.Name = "cmbClassificacaoEconomica"
        Me.cmbClassificacaoEconomica.Size = New System.Drawing.Size(253, 21)
        Me.cmbClassificacaoEconomica.TabIndex = 3
        '
        'txtClassifEco
        '
        Me.txtClassifEco.AllowDrag = False
        Me.txtClassifEco.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.txtClassifEco.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtClassifEco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.txtClassifEco.Location = New System.Drawing.Point(12, 13)
        Me.txtClassifEco.Name = "txtClassifEco"
        Me.txtClassifEco.Size = New System.Drawing.Size(253, 21)
        Me.txtClassifEco.TabIndex = 4
        Me.txtClassifEco.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'J_EscolheClassifEconomica
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.txtClassifEco)
        Me.Controls.Add(Me.cmbClassificacaoEconomica)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(306, 47)
        Me.Text = "Escolher classificação económica"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbClassificacaoEconomica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtClassifEco As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
