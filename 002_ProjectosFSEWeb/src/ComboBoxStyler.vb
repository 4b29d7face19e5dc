' Gives combo boxes the shared input look: ApplyDefaultStyles fixes the height at 21 and uses
' black border and text in regular Tahoma 8.25 pt, the same values the date picker styler uses.
' Apply and ForceApply just forward to BaseStyle(Of ComboBox).
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class ComboBoxStyler
    Inherits BaseStyle(Of ComboBox)
    Implements IStyle
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As ComboBox)
        c.Height = 21
        c.BorderColor = Drawing.Color.Black
        c.ForeColor = Drawing.Color.Black
        c.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub
End Class
