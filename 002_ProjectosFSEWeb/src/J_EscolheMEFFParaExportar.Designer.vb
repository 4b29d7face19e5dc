Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_EscolheMEFFParaExportar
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
        Me.btnExportar = New Gizmox.WebGUI.Forms.Button()
        Me.Label36 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMEFF = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btnExportar
        '
        Me.btnExportar.BackColor = System.Drawing.Color.White
        Me.btnExportar.CustomStyle = "F"
        Me.btnExportar.CustomTemplate = "BtSoTexto"
        Me.btnExportar.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.[Default]
        Me.btnExportar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnExportar.Location = New System.Drawing.Point(186, 5)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(23, 26)
        Me.btnExportar.TabIndex = 0
        Me.btnExportar.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btnExportar, "Exportar para Excel")
        '
        'Label36
        '
        Me.Label36.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(11, 7)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(38, 22)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "MEFF"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMEFF
        '
        Me.cmbMEFF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.DarkGray)
        Me.cmbMEFF.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMEFF.ForeColor = System.Drawing.Color.DarkGray
        Me.cmbMEFF.Location = New System.Drawing.Point(55, 9)
        Me.cmbMEFF.Name = "cmbMEFF"
        Me.cmbMEFF.Size = New System.Drawing.Size(126, 21)
        Me.cmbMEFF.TabIndex = 4
        '
        'J_EscolheMEFFParaExportar
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.cmbMEFF)
        Me.Controls.Add(Me.Label36)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(218, 37)
        Me.Text = "MEFF a exportar"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnExportar As Button
    Friend WithEvents Label36 As Label
    Friend WithEvents cmbMEFF As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
