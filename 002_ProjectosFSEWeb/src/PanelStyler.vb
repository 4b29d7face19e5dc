Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class PanelStyler
    Inherits BaseStyle(Of Panel)
    Implements IStyle
    ''' <summary>
    ''' Panels keep every designer value; the only work done is routing Apply and ForceApply through
    ''' the base class.
    ''' </summary>
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Panel)
    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub
#Region "Styles Para o Panel"
    ''' <summary>
    ''' Este é para forçar o Panel para a situação de popup
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Sub PanelPopUp(ByVal c As Panel)
    End Sub

#End Region
End Class
