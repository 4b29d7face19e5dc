<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JActualizacaoDados
    Inherits MilaLia.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JActualizacaoDados))
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        Me.Label4 = New Gizmox.WebGUI.Forms.Label
        Me.Label5 = New Gizmox.WebGUI.Forms.Label
        Me.Label6 = New Gizmox.WebGUI.Forms.Label
        Me.Label7 = New Gizmox.WebGUI.Forms.Label
        Me.btFile = New Gizmox.WebGUI.Forms.Button
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Para que a atualização seja executada com sucesso siga as instruções a baixo:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(48, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "- Ficheiro Excel (.xls)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(70, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(202, 119)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(48, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(357, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "- A primeira linha do ficheiro é usada para o cabeçalho (será ignorada)"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(48, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(484, 15)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "- Esta funcionalidade serve para a atualização de dados e não para a criação de n" & _
            "ovos formadores"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(48, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(388, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "- A procura do formador para atualização de dados será efetuada pelo NIF"
        '
        'btFile
        '
        Me.btFile.BackColor = System.Drawing.Color.White
        Me.btFile.CustomStyle = "F"
        Me.btFile.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btFile.Location = New System.Drawing.Point(408, 216)
        Me.btFile.Name = "btFile"
        Me.btFile.Size = New System.Drawing.Size(124, 26)
        Me.btFile.TabIndex = 0
        Me.btFile.Text = "Ficheiro"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Theme = ""
        '
        'JActualizacaoDados
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(3, Byte), Integer)))
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btFile)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUpMove"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(544, 252)
        Me.Text = "Instruções para atualização de dados"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label7 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btFile As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
