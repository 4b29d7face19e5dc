<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JErrosProgressBar
    Inherits MilaLia.Core.Web.FormBase

    'FormBase overrides dispose to clean up the component list.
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
        Me.btImprimir = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.txtErros = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btImprimir
        '
        Me.btImprimir.BackColor = System.Drawing.Color.White
        Me.btImprimir.CustomStyle = "F"
        Me.btImprimir.CustomTemplate = "BtImprime_Style"
        Me.btImprimir.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btImprimir.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImprimir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btImprimir.Location = New System.Drawing.Point(468, 279)
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 26)
        Me.btImprimir.TabIndex = 0
        Me.btImprimir.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btImprimir, "Imprimir")
        '
        'txtErros
        '
        Me.txtErros.AllowDrag = False
        Me.txtErros.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtErros.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.txtErros.ForeColor = System.Drawing.Color.DimGray
        Me.txtErros.Location = New System.Drawing.Point(12, 12)
        Me.txtErros.Multiline = True
        Me.txtErros.Name = "txtErros"
        Me.txtErros.ReadOnly = True
        Me.txtErros.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtErros.Size = New System.Drawing.Size(479, 259)
        Me.txtErros.TabIndex = 8
        '
        'JErrosProgressBar
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btImprimir)
        Me.Controls.Add(Me.txtErros)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(502, 315)
        Me.Text = "Erros"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btImprimir As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtErros As Gizmox.WebGUI.Forms.TextBox

End Class
