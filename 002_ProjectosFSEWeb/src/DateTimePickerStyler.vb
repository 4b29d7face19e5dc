' Gives date pickers the same 21-high, black-bordered, regular Tahoma 8.25 pt look as combo boxes,
' so the two input kinds match. Apply and ForceApply just forward to BaseStyle(Of DateTimePicker).
Imports MilaLia.Core.Web.Controls
Imports MilaLia.Core.Web.Style
Imports MilaLia.Core.Web.Style.StyleCore
Imports Gizmox.WebGUI.Forms
<AutoStyleRegister()> _
Public Class DateTimePickerStyler
    Inherits BaseStyle(Of DateTimePicker)
    Implements IStyle
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As DateTimePicker)
        c.Font = New System.Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.BorderColor = Drawing.Color.Black
        c.ForeColor = Drawing.Color.Black
        c.Height = 21
    End Sub

    Public Overloads Sub Apply(ByVal c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub
End Class
