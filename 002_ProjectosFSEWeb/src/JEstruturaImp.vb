' Window that runs Styler.ForceApply on itself when it loads, and closes and then disposes itself
' when btok is clicked.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web.Style

Public Class JEstruturaImp

    Private Sub btok_Click(sender As Object, e As EventArgs) Handles btok.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub JEstruturaImp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Styler.ForceApply(Me)
    End Sub
End Class
