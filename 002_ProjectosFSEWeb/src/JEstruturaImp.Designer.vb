Imports System.ComponentModel
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JEstruturaImp
    Inherits MilaLia.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    ' Pode ser modificado usando o Windows Form Designer.  
    ' Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(JEstruturaImp))
        Label1 = New Label
        btok = New Button
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New Point(9, 9)
        Label1.Name = "Label1"
        Label1.Size = New Size(431, 394)
        Label1.TabIndex = 0
        Label1.Text = resources.GetString("Label1.Text")
        ' 
        ' btok
        ' 
        btok.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left), AnchorStyles)
        btok.CustomStyle = "F"
        btok.FlatStyle = FlatStyle.Flat
        btok.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        btok.Location = New Point(187, 407)
        btok.Name = "btok"
        btok.Size = New Size(75, 23)
        btok.TabIndex = 3
        btok.Text = "OK"
        ' 
        ' JEstruturaImp
        ' 
        BackColor = Color.White
        Controls.Add(btok)
        Controls.Add(Label1)
        CustomTemplate = "PopUpMove"
        Size = New Size(449, 439)
        Text = "Instruções"
        ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btok As Button


End Class
