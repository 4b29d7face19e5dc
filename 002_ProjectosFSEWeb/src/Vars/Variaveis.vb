' Fills the session's UserSession from a membership user and a list of role names, then stores it
' back in the session. The flags and the role label are reset before the loop, so nothing from an
' earlier call carries over.
Imports MilaLia.Core
Imports MilaLia.Core.Security
Imports MilaLia.Core.Web.Extensions

Namespace Vars
    Public Class Variaveis

        Public Shared Sub PreencheDadosUtilizador(ListaTipoUtilizador As String(), userName As String, mudouPerfil As Boolean)
            Dim vUtilizador As System.Web.Security.MembershipUser = GalmelioMembership.GetUser(userName)
            Dim UserSession As UserSession = UserSession.GetFromSession
            ' The provider user key must convert to an Integer for CInt to succeed.
            UserSession.IDUtilizadorPrograma = CInt(vUtilizador.ProviderUserKey)
            UserSession.NomeUtilizador = vUtilizador.UserName

            ' variaveis genericas
            UserSession.TipoUtilizadorProgramaAdministrador = False 'Supervisor
            UserSession.TipoUtilizadorProgramaPessoalAdministrativo = False
            UserSession.TipoTipoUtilizadorPrograma = ""

            For Each NomeTipoUtilizador In ListaTipoUtilizador
                ' Names match case-insensitively and unknown names are skipped. Matches are joined
                ' with "/": {"supervisor", "PessoalAdministrativo"} gives
                ' "Supervisor/PESSOALADMINISTRATIVO", and a repeated name is appended again.
                Select Case UCase(NomeTipoUtilizador.ToString())

                    Case Is = "SUPERVISOR"
                        UserSession.TipoUtilizadorProgramaAdministrador = True
                        UserSession.TipoTipoUtilizadorPrograma = If(Trim(UserSession.TipoTipoUtilizadorPrograma) = "", "", UserSession.TipoTipoUtilizadorPrograma & "/") & "Supervisor"

                    Case Is = "PESSOALADMINISTRATIVO"
                        UserSession.TipoUtilizadorProgramaPessoalAdministrativo = True
                        UserSession.TipoTipoUtilizadorPrograma = If(Trim(UserSession.TipoTipoUtilizadorPrograma) = "", "", UserSession.TipoTipoUtilizadorPrograma & "/") & "PESSOALADMINISTRATIVO"

                End Select
            Next

            ' vars para a sessao
            UserSession.SetToSession()

        End Sub

    End Class

  
End Namespace
