' Styles Gizmox text boxes: the default-style step sets an 8.25-point Tahoma font, a single fixed
' border, a grey border color and a blue text color. Apply and ForceApply just route the IStyle
' calls to BaseStyle.
Imports System.Windows
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style

Public Class TextBoxStyler
    Inherits BaseStyle(Of TextBox)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As TextBox)
        ' The last Font argument is the GDI character set, passed as byte 0.
        c.Font = New Drawing.Font("Tahoma", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.BorderStyle = BorderStyle.FixedSingle
        ' RGB 102,102,102 is a mid grey; the fore color below, 51,102,153, is a steel blue.
        c.BorderColor = Drawing.Color.FromArgb(102, 102, 102)
        c.ForeColor = Drawing.Color.FromArgb(51, 102, 153)
    End Sub

    Shadows Sub Apply(c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Shadows Sub ForceApply(c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub txtBoleto(c As TextBox)
        c.Font = New Drawing.Font("Tahoma", 8.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        c.BorderStyle = BorderStyle.FixedSingle
        c.BackColor = Drawing.Color.Transparent
    End Sub

End Class
