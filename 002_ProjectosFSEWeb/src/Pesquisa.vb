' Sends the text of txtPesquisa, together with the session id, as a PesquisaEfectuada message on
' the weak-reference bus, whether the user clicks Button2 or presses Enter in the box.
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Bus
Imports ProjectosFSE.Web.Message


Public Class Pesquisa

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        EnviaDadosPesquisa()
    End Sub


    Private Sub TextBox2_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPesquisa.EnterKeyDown
        EnviaDadosPesquisa()
    End Sub


    Private Sub EnviaDadosPesquisa()
        WeakReferenceBus.Instance().Publish(Of PesquisaEfectuada)(New PesquisaEfectuada(Me.SessionId, txtPesquisa.Text))
    End Sub

    Private Sub Pesquisa_Load(sender As Object, e As EventArgs) Handles Me.Load
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub
End Class
