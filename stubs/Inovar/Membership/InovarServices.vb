' Stand-in for the school-management suite's services (InovarServices) that belong with its users
' and GDPR logging: password rules, users' display names, and building/saving GDPR logs.
Imports MembershipRolesProfiles
Imports MembershipRolesProfiles.RGPD

Namespace InovarServices

    Public Class PasswordService

        Public Class Resultado
            Public Property ErrorList As New List(Of String)

            Public Function GetErrorsToString() As String
                Return String.Join(vbNewLine, ErrorList)
            End Function
        End Class

        ''' <summary>
        ''' A password needs at least 8 characters, with letters and digits, and no spaces.
        ''' </summary>
        Public Shared Function ValidatePassword(password As String) As Resultado
            Dim r As New Resultado
            Dim p = If(password, "")
            If p.Length < 8 Then r.ErrorList.Add("A password tem que ter pelo menos 8 caracteres.")
            If Not p.Any(AddressOf Char.IsLetter) Then r.ErrorList.Add("A password tem que ter pelo menos uma letra.")
            If Not p.Any(AddressOf Char.IsDigit) Then r.ErrorList.Add("A password tem que ter pelo menos um algarismo.")
            If p.Any(AddressOf Char.IsWhiteSpace) Then r.ErrorList.Add("A password não pode ter espaços.")
            Return r
        End Function

    End Class

    ''' <summary>Builds GDPR logs and saves them to the suite's GDPR database (SisConRGPD).</summary>
    Public Class RGPD_Helper

        Public Shared Function BuildLog(ip As String, modulo As String, vista As String, utilizador As RGPD_LOG_Entidade, titulares As List(Of RGPD_LOG_Entidade), detalhes As List(Of String)) As RGPD_Log
            Return New RGPD_Log(ip, Now, modulo, vista, titulares, utilizador, detalhes)
        End Function

        Public Shared Sub SaveRGPDLog(log As RGPD_Log)
            Call New RGPD_Logger(Ligacao.DoNome("SisConRGPD")).SaveLog(log)
        End Sub

        Public Shared Sub SaveRGPDLogs(logs As List(Of RGPD_Log))
            For Each log In logs
                SaveRGPDLog(log)
            Next
        End Sub

    End Class

End Namespace

Namespace InovarServices.GLOBAL_

    Public Class UtilizadorService

        ''' <summary>
        ''' Sets the display name of a user of the shared users database (ConexaoUtilizadores),
        ''' recording who set it and from where.
        ''' </summary>
        Public Sub SetNameUser(idUtilizador As Integer, nome As String, operador As String, ip As String)
            Using cn = Ligacao.Abre(Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores"))
                If Ligacao.X(cn, Nothing, "UPDATE NomesUtilizadores SET Nome = @p1, ModifiedOn = @p2, ModifiedBy = @p3, IP = @p4 WHERE FK_Utilizador = @p0", idUtilizador, nome, Now, operador, ip) = 0 Then
                    Ligacao.X(cn, Nothing, "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome, CreatedOn, CreatedBy, IP) VALUES (@p0, @p1, @p2, @p3, @p4)", idUtilizador, nome, Now, operador, ip)
                End If
            End Using
        End Sub

    End Class

End Namespace
