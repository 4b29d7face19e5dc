' Builds and stores data-access log entries for this module, tagged with the module name
' "InovarFSE" and a view name from Vistas. The BuildLog overloads fill in missing arguments step
' by step: a single data subject becomes a one-element list, missing details become an empty list,
' and the last overload builds the user entity and delegates to
' InovarServices.RGPD_Helper.BuildLog. The save methods forward to the same service. All members
' are Friend, so only this assembly uses them.
Imports MembershipRolesProfiles

Public Class RGPD_Helper
    Public Const Modulo As String = "InovarFSE"
    ''' <summary>
    ''' Fixed view names passed as the vista argument of BuildLog to label which screen exposed the
    ''' data.
    ''' </summary>
    Public Class Vistas
        Public Const AlunoIdentificacao As String = "Aluno-Identificação"
        Public Const AlunoContactos As String = "Aluno-Contactos"
        Public Const AlunoVacinas As String = "Aluno-Vacinas"
        Public Const AlunoFiliacaoPai As String = "Aluno-Pai"
        Public Const AlunoFiliacaoMae As String = "Aluno-Mãe"
        Public Const AlunoEncEducacao As String = "Aluno-Enc. Educacao"
        Public Const AlunoMatricula_EnsinoEspecial As String = "Aluno-Matricula-SinalizaçõesEnsinoEspecial"
        Public Const AlunoMatricula_OutrasSinalizacoes As String = "Aluno-Matricula-OutrasSinalizações"
        Public Const AlunoMatricula_AutSaidaEscola As String = "Aluno-Matricula-AutorizaçãoSaídaEscola"
        Public Const AlunoMatricula_Observacoes As String = "Aluno-Matricula-Observacoes"
        Public Const AlunoMatricula_FichaTransporte As String = "Aluno-Matricula-Ficha de transporte"
    End Class

    Friend Shared Sub SaveRGPDLog(ByVal log As MembershipRolesProfiles.RGPD.RGPD_Log)
        InovarServices.RGPD_Helper.SaveRGPDLog(log)
    End Sub
    Friend Shared Sub SaveRGPDLogs(ByVal logs As Generic.List(Of MembershipRolesProfiles.RGPD.RGPD_Log))
        InovarServices.RGPD_Helper.SaveRGPDLogs(logs)
    End Sub
    Friend Shared Function BuildLog(ByVal userName As String, ByVal login As String, ByVal idUser As Int32, ByVal ip As String, ByVal vista As String, ByVal titularDados As MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade) As MembershipRolesProfiles.RGPD.RGPD_Log
        ' Wraps the single subject in a one-element list so all paths end in the same overload.
        Return BuildLog(userName, login, idUser, ip, vista, {titularDados}.ToList())
    End Function
    Friend Shared Function BuildLog(ByVal userName As String, ByVal login As String, ByVal idUser As Int32, ByVal ip As String, ByVal vista As String, ByVal titularesDados As Generic.List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade)) As MembershipRolesProfiles.RGPD.RGPD_Log
        ' Passes an empty details list rather than Nothing.
        Return BuildLog(userName, login, idUser, ip, vista, titularesDados, New List(Of String))
    End Function
    Friend Shared Function BuildLog(ByVal userName As String, ByVal login As String, ByVal idUser As Int32, ByVal ip As String, ByVal vista As String, ByVal titularesDados As Generic.List(Of MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade), ByVal detalhes As List(Of String)) As MembershipRolesProfiles.RGPD.RGPD_Log
        Dim entidadeUtilizador = GetEntidadeUtilizador(userName, login, idUser)
        ' Modulo is inserted here, so callers never pass the module name.
        Return InovarServices.RGPD_Helper.BuildLog(ip, Modulo, vista, entidadeUtilizador, titularesDados, detalhes)
    End Function
    Friend Shared Function GetEntidadeUtilizador(ByVal userName As String, ByVal login As String, ByVal idUser As Int32) As MembershipRolesProfiles.RGPD.RGPD_LOG_Entidade
        ' Only userName, idUser and login carry caller data. The identification, role and other
        ' text fields are sent as empty strings.
        Dim numIdentificacao = ""
        Dim nIdentificacao = ""
        Dim descCargo = ""
        Return New RGPD.RGPD_LOG_Entidade(userName, nIdentificacao, descCargo, "", "", "", idUser, login, numIdentificacao, 10)
    End Function
End Class
