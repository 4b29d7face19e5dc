' Writes one D_Log row stamped with the current local time, user, subject and description.
Namespace DAL
Public Class LogService
    Public Shared Sub SaveLog(ByVal utilizador As String, ByVal assunto As String, ByVal descricao As String)
        Dim log As New D_Log()
        log.Data = Now
        log.Utilizador = utilizador

        log.Assunto = assunto
        log.Descricao = descricao
        log.Save()

    End Sub
End Class
End Namespace
