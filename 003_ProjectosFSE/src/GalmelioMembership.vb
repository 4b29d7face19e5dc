' Wraps ASP.NET membership and roles for looking up, creating, updating and deleting users. Most
' lookups and changes go through the provider named by PROVIDER_NAME, which is resolved once into
' a shared field. ValidateUser and IsProviderGalmelio use the default Membership provider instead.
' ValidateUserIsAdminOrServices chains validation, user lookup and a role check. Password changes
' and full-name reads use the ConexaoUtilizadores connection string from app settings rather than
' the provider.
Imports MembershipRolesProfiles
Imports System.Web.Security
Imports InovarServices
Imports MilaLia.Core.Extensions
Imports MilaLia.Core.Extensions.Data
Imports MilaLia.Core

Public Class GalmelioMembership

    Public Const PROVIDER_NAME As String = "GalmelioTruncaturaMembershipProvider"
    Public Const PasswordMask As String = "        "
    ''' <summary>
    ''' Resolved once when the class is first used; if no provider with this name is configured, the
    ''' field holds Nothing.
    ''' </summary>
    Private Shared I9Provider As MembershipProvider = Membership.Providers(PROVIDER_NAME)

    ''' <summary>
    ''' Checks the default provider's name, not the shared field.
    ''' </summary>
    Public Shared Function IsProviderGalmelio() As Boolean
        Return (Membership.Provider.Name = PROVIDER_NAME)
    End Function

    Public Shared Function ValidateUser(ByVal login As String, ByVal password As String) As Boolean
        Return Membership.ValidateUser(login, password)
    End Function

    ''' <summary>
    ''' Valida o utilizador e verifica se é administrador ou está no grupo de serviços (que neste caso também tem acesso admin)
    ''' </summary>
    Public Shared Function ValidateUserIsAdminOrServices(ByVal login As String, ByVal password As String) As Boolean

        If Not ValidateUser(login, password) Then
            Return False
        End If

        Dim user = GetUser(login)

        ' Roles come from the default role provider, keyed by the user name the named provider
        ' returns.
        Dim rolesUtilizador = Roles.GetRolesForUser(user.UserName).ToList()

        Dim perfis As New List(Of String)
        ' Role names are upper-cased before matching, so "administrativo" also matches the literal
        ' below.
        rolesUtilizador.ForEach(Sub(x) perfis.Add(x.ToUpper))

        ' Any one of the three profiles is enough for True.
        If perfis.Contains(GetDescription(AcessoMenusAlunos.Perfis.UtilizadoresFinanceiros)) OrElse perfis.Contains(GetDescription(AcessoMenusAlunos.Perfis.GestorModuloFinanceiro)) OrElse perfis.Contains("ADMINISTRATIVO") Then
            Return True
        Else
            Return False
        End If


    End Function

    Public Shared Function UserWithEmail(ByVal email As String) As String

        If StringExt.NullOrWhiteSpace(email) Then Return ""
        Dim totalRecords As Integer = 0
        ' Reads the first page of up to 1000 matches and returns the first user name, or an empty
        ' string when none match.
        For Each user As MembershipUser In I9Provider.FindUsersByEmail(email, 0, 1000, totalRecords)
            Return user.UserName
        Next

        Return ""

    End Function

    Public Shared Function UsersWithEmail(ByVal email As String) As List(Of Object)

        Dim users As New List(Of Object)

        If StringExt.NullOrWhiteSpace(email) Then Return users

        Dim total As Integer = 0
        ' Collects the provider keys of up to 1000 users sharing the email.
        For Each user As MembershipUser In I9Provider.FindUsersByEmail(email, 0, 1000, total)
            users.Add(user.ProviderUserKey)
        Next

        Return users

    End Function

    Public Shared Function GetPkUtilizador(ByVal login As String) As Integer

        Dim user = GetUser(login)

        If user Is Nothing Then
            ' Returning Nothing from an Integer function yields 0, so an unknown login gives 0.
            Return Nothing
        End If

        Return CInt(user.ProviderUserKey)

    End Function

    Public Shared Function GetUser(ByVal login As String) As MembershipUser
        Return I9Provider.GetUser(login, False)
    End Function

    Public Shared Function GetUser(ByVal userId As Integer) As MembershipUser
        ' Converting to Object selects the GetUser(providerUserKey) overload instead of the
        ' user-name overload.
        Return I9Provider.GetUser(CType(userId, Object), False)
    End Function

    Public Shared Function CreateUser(ByVal login As String, ByVal password As String, ByVal email As String) As MembershipUser

        Dim createStatus As MembershipCreateStatus
        ' A null email becomes empty, the user is created approved, and the create status is not
        ' returned to the caller.
        Return I9Provider.CreateUser(login, password, If(email Is Nothing, "", email), "", "", True, Nothing, createStatus)

    End Function

    Public Shared Sub UpdateUser(ByVal user As MembershipUser)
        I9Provider.UpdateUser(user)
    End Sub

    Public Shared Function GetAllUsers() As MembershipUserCollection

        Dim i As Integer = 0
        ' Returns the first page of up to 10000 users; the total count is not used.
        Return I9Provider.GetAllUsers(0, 10000, i)

    End Function

    Public Shared Function GetAllUsersInRole(ByVal role As String) As IEnumerable(Of MembershipUser)
        ' Evaluated lazily: each user is fetched only when the result is enumerated.
        Return Roles.GetUsersInRole(role).Select(Of MembershipUser)(Function(x) I9Provider.GetUser(x, False))
    End Function

    Public Shared Sub DeleteUser(ByVal pkUtilizador As Integer)

        Dim user = GetUser(pkUtilizador)

        If user Is Nothing Then
            Return
        End If

        ' Passing False leaves the user's related data in place.
        I9Provider.DeleteUser(user.UserName, False)

    End Sub

    Public Shared Sub ChangePassword(ByVal username As String, ByVal providerUserKey As String, ByVal newPassword As String, ByVal user As String, ByVal ip As String)

        Dim strConn As String = System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores")

        Dim memberships As New UserAdministration(strConn, Membership.ApplicationName, MembershipRolesProfiles.Modo.Membership)
        memberships.ChangePassword(username, newPassword)

    End Sub

    Public Shared Function GetFullUserName(ByVal idUser As Integer) As String
        Dim strConn = System.Configuration.ConfigurationManager.AppSettings("ConexaoUtilizadores")
        ' Returns the Nome of the first matching row, or an empty string when there is none.
        Return SQL.Q(strConn, "select Nome from NomesUtilizadores where FK_Utilizador = " & idUser).FirstCell("")
    End Function


End Class
