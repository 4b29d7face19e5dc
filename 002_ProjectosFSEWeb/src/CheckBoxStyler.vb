' Gives check boxes their default look: ApplyDefaultStyles forces black text, while Apply and
' ForceApply pass the control straight to BaseStyle(Of CheckBox).
Imports MilaLia.Core.Web.Controls
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class CheckBoxStyler
    Inherits BaseStyle(Of CheckBox)
    Implements IStyle
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As CheckBox)
        c.ForeColor = Drawing.Color.Black
    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub
End Class
