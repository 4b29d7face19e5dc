' Styles user controls: the default step replaces only the exact background RGB 212,208,200 with
' white and leaves any other back color as it is. Apply and ForceApply just route the IStyle calls
' to BaseStyle.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style

Public Class UserControlStyler
    Inherits BaseStyle(Of UserControl)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(c As UserControl)
        Dim UColor = Color.FromArgb(212, 208, 200)
        If (c.BackColor = UColor) Then
            c.BackColor = Color.White
        End If
    End Sub

    Shadows Sub Apply(c As Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Shadows Sub ForceApply(c As Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Header(c As UserControl)
        c.BackColor = System.Drawing.ColorTranslator.FromHtml("#047792")
    End Sub

    Private Sub BarraImpressao(c As UserControl)
        c.BackColor = Color.FromArgb(1, 68, 149)
    End Sub

End Class
