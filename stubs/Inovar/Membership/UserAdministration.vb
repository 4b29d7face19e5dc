' Stand-in for the school-management suite's membership library (MembershipRolesProfiles): changing
' a user's login or password straight in the users database, and the profiles the menus check.
Imports System.ComponentModel

Namespace MembershipRolesProfiles

    ''' <summary>How UserAdministration reaches the users: through the membership tables.</summary>
    Public Enum Modo
        Membership = 1
    End Enum

    Public Class UserAdministration

        Private ReadOnly _connectionString As String
        Private ReadOnly _applicationName As String
        Private ReadOnly _modo As Modo

        ''' <summary>connectionString is a connection string itself, as the settings hold it.</summary>
        Public Sub New(connectionString As String, applicationName As String, modo As Modo)
            _connectionString = connectionString
            _applicationName = applicationName
            _modo = modo
        End Sub

        ''' <summary>False when the login is unknown or the new one is taken.</summary>
        Public Function ChangeLogin(login As String, novoLogin As String) As Boolean
            If String.IsNullOrWhiteSpace(novoLogin) Then Return False
            Using cn = Abre(_connectionString)
                If Q(cn, "SELECT 1 FROM Utilizador WHERE Login = @p0 COLLATE NOCASE AND Login <> @p1 COLLATE NOCASE", novoLogin.Trim, login).Rows.Count > 0 Then Return False
                Return X(cn, Nothing, "UPDATE Utilizador SET Login = @p1 WHERE Login = @p0 COLLATE NOCASE", login, novoLogin.Trim) > 0
            End Using
        End Function

        ''' <summary>Sets a new password without asking for the old one. False when the login is unknown.</summary>
        Public Function ChangePassword(login As String, password As String) As Boolean
            If String.IsNullOrEmpty(password) Then Return False
            Using cn = Abre(_connectionString)
                Return X(cn, Nothing, "UPDATE Utilizador SET SaltedHash = @p1, DataAlteracaoPassword = @p2 WHERE Login = @p0 COLLATE NOCASE", login, HashPassword.Cria(password), Now) > 0
            End Using
        End Function

    End Class

    ''' <summary>
    ''' The menus' access profiles; each value's description is the role name (in upper case) that
    ''' grants it.
    ''' </summary>
    Public Class AcessoMenusAlunos
        Public Enum Perfis
            <Description("UTILIZADORESFINANCEIROS")> UtilizadoresFinanceiros
            <Description("GESTORMODULOFINANCEIRO")> GestorModuloFinanceiro
        End Enum
    End Class

End Namespace
