' Styles Gizmox radio buttons through BaseStyle: the default-style step turns only blue text
' black. Apply and ForceApply just route the IStyle calls to the base implementations.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style

Public Class RadioButtonStyler
    Inherits BaseStyle(Of RadioButton)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As RadioButton)
        If (c.ForeColor = Color.Blue) Then
            c.ForeColor = Color.Black
        End If
    End Sub

    Shadows Sub Apply(c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Shadows Sub ForceApply(c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Normal(c As RadioButton)
        c.ForeColor = Color.Blue
    End Sub

End Class
