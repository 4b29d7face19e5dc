Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class LabelStyler
    Inherits BaseStyle(Of Label)
    Implements IStyle

    ''' <summary>
    ''' Aplica os estilos predeterminados: Forecolor Blue passa a Black;
    ''' </summary>
    ''' <param name="c">Label a ser estilado</param>
    ''' <remarks></remarks>
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Label)
        If c.ForeColor = Drawing.Color.Blue Then
            c.ForeColor = Drawing.Color.Black
        End If
    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

#Region "Styler para Label"

    ''' <summary>
    ''' ApplyDefaultStyles turns Blue into Black, so this Blue only survives when it runs after the
    ''' default pass.
    ''' </summary>
    Private Sub Normal(ByVal c As Label)
        c.ForeColor = Drawing.Color.Blue
    End Sub

    ''' <summary>
    ''' Styler para uma Label usada como cabeçalho do DataGridView
    ''' </summary>
    ''' <param name="c">Label onde vamos aplicar o estilo do header</param>
    ''' <remarks></remarks>
    Private Sub DataGridViewHeader(ByVal c As Label)
        c.TextAlign = Drawing.ContentAlignment.MiddleCenter
        ' This Blue is also turned Black by ApplyDefaultStyles if that pass runs afterwards.
        c.ForeColor = Drawing.Color.Blue
        c.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.BackColor = Drawing.Color.FromArgb(240, 240, 240)
        c.BorderStyle = BorderStyle.FixedSingle
    End Sub


#End Region
End Class
