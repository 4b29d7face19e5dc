' Normalises group box captions: ApplyDefaultStyles turns blue text black and leaves any other
' color as set, while Apply and ForceApply just forward to BaseStyle(Of GroupBox).
Imports MilaLia.Core.Web.Controls
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class GroupBoxStyler
    Inherits BaseStyle(Of GroupBox)
    Implements IStyle
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As GroupBox)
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

End Class
