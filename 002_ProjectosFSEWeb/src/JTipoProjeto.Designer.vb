<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JTipoProjeto
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Requerido por Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ' OBSERVAÇÃO: o seguinte procedimento é necessário pelo Windows Form Designer
    ' pode ser modificado por utilizar o Windows Form Designer.
    ' Não o modifique com o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JTipoProjeto))
        Me.rbtAnual = New Gizmox.WebGUI.Forms.RadioButton()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.rbtTrienal = New Gizmox.WebGUI.Forms.RadioButton()
        Me.btEscolher = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbtAnual
        '
        Me.rbtAnual.Checked = True
        Me.rbtAnual.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.rbtAnual.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtAnual.Location = New System.Drawing.Point(0, 0)
        Me.rbtAnual.Name = "rbtAnual"
        Me.rbtAnual.Padding = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Me.rbtAnual.Size = New System.Drawing.Size(691, 30)
        Me.rbtAnual.TabIndex = 0
        Me.rbtAnual.Text = "Projeto anual"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(0, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(691, 94)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Explicação"
        '
        'Label1
        '
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(3, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(685, 74)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(0, 154)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(691, 99)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Explicação"
        '
        'Label2
        '
        Me.Label2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(3, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(685, 79)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtTrienal
        '
        Me.rbtTrienal.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.rbtTrienal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtTrienal.Location = New System.Drawing.Point(0, 124)
        Me.rbtTrienal.Name = "rbtTrienal"
        Me.rbtTrienal.Padding = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Me.rbtTrienal.Size = New System.Drawing.Size(691, 30)
        Me.rbtTrienal.TabIndex = 0
        Me.rbtTrienal.Text = "Projeto trienal"
        '
        'btEscolher
        '
        Me.btEscolher.CustomTemplate = "BtSoTexto"
        Me.btEscolher.Location = New System.Drawing.Point(598, 262)
        Me.btEscolher.Name = "btEscolher"
        Me.btEscolher.Size = New System.Drawing.Size(84, 23)
        Me.btEscolher.TabIndex = 2
        Me.btEscolher.Text = "Escolher"
        '
        'JTipoProjeto
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btEscolher)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.rbtTrienal)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rbtAnual)
        Me.CustomTemplate = "PopUpMove"
        Me.Size = New System.Drawing.Size(691, 294)
        Me.Text = "Escolha uma tipologia de projeto"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtAnual As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents rbtTrienal As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btEscolher As Gizmox.WebGUI.Forms.Button
#End Region
End Class
