' Lets the user pick a file and passes it to LoadFileFormadores.ParseFile, reporting the outcome
' in a message. The button only opens the dialog, and the FileOk handler does the import.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web
Imports ProjectosFSE.DAL

Public Class JActualizacaoDados
    Inherits FormBase

    Private Sub btFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFile.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' With no file selected, nothing is parsed and myRefresh is not raised.
        If OpenFileDialog1.Files.Count = 0 Then
            MyMsg.W("Não selecionou nenhum ficheiro.")
            Exit Sub
        End If

        Try
            LoadFileFormadores.ParseFile(OpenFileDialog1.FileName)
        Catch ex As Exception
            MyMsg.W("Não foi possivel carregar o ficheiro." + vbCrLf + ex.Message)
            ' Leaving here on a parse error skips the success message and the refresh.
            Exit Sub
        End Try

        MyMsg.W("Atualização concluida com sucesso!")
        ' Raised only after ParseFile returns without error, so subscribers reload only on
        ' success.
        RaiseEvent myRefresh()
    End Sub

    Private Sub JActualizacaoDados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MilaLia.Core.Web.Style.Styler.ForceApply(Me)
    End Sub

    Public Event myRefresh()
End Class
