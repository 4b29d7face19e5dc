' Stand-in for the school-management suite's ASP.NET role provider
' (MembershipRolesProfiles.InovarRoleProvider): the profiles of one application
' (PerfilDaAplicacao of the Aplicacao whose code or name is the provider's applicationName) and the
' users in them (UtilizadorNoPerfil). A role's name is its profile's name without spaces, so
' "Pessoal Administrativo" is the role PessoalAdministrativo; names match in any case.
Imports System.Collections.Specialized
Imports System.Web.Security

Namespace MembershipRolesProfiles

    Public Class InovarRoleProvider
        Inherits RoleProvider

        Private _connectionString As String
        Private _applicationName As String = "/"

        Private Const SqlPerfis As String = "SELECT p.PK_PerfilDaAplicacao, REPLACE(p.Nome, ' ', '') AS Perfil FROM PerfilDaAplicacao p INNER JOIN Aplicacao a ON a.PK_Aplicacao = p.FK_Aplicacao WHERE (a.Codigo = @p0 OR a.Nome = @p0)"

        Public Overrides Sub Initialize(name As String, config As NameValueCollection)
            If String.IsNullOrEmpty(name) Then name = "InovarRoleProvider"
            MyBase.Initialize(name, config)
            _connectionString = DoNome(If(config("connectionStringName"), "Utilizadores"))
            If Not String.IsNullOrEmpty(config("applicationName")) Then _applicationName = config("applicationName")
        End Sub

        Public Overrides Property ApplicationName As String
            Get
                Return _applicationName
            End Get
            Set(value As String)
                _applicationName = value
            End Set
        End Property

        Private Shared Function Coluna(dt As DataTable, nome As String) As String()
            Return (From r As DataRow In dt.Rows Select CStr(r(nome))).ToArray()
        End Function

        Public Overrides Function GetAllRoles() As String()
            Using cn = Abre(_connectionString)
                Return Coluna(Q(cn, SqlPerfis & " ORDER BY p.Nome", _applicationName), "Perfil")
            End Using
        End Function

        Public Overrides Function RoleExists(roleName As String) As Boolean
            Return GetAllRoles().Any(Function(x) String.Equals(x, Sem(roleName), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Function GetRolesForUser(username As String) As String()
            Using cn = Abre(_connectionString)
                Return Coluna(Q(cn, SqlPerfis & " AND p.PK_PerfilDaAplicacao IN (SELECT up.FK_PerfilDaAplicacao FROM UtilizadorNoPerfil up INNER JOIN Utilizador u ON u.PK_Utilizador = up.FK_Utilizador WHERE u.Login = @p1 COLLATE NOCASE) ORDER BY p.Nome",
                                  _applicationName, username), "Perfil")
            End Using
        End Function

        Public Overrides Function IsUserInRole(username As String, roleName As String) As Boolean
            Return GetRolesForUser(username).Any(Function(x) String.Equals(x, Sem(roleName), StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Function GetUsersInRole(roleName As String) As String()
            Using cn = Abre(_connectionString)
                Return Coluna(Q(cn, "SELECT u.Login FROM Utilizador u INNER JOIN UtilizadorNoPerfil up ON up.FK_Utilizador = u.PK_Utilizador WHERE up.FK_PerfilDaAplicacao = @p0 ORDER BY u.Login",
                                  IdPerfil(cn, roleName)), "Login")
            End Using
        End Function

        Public Overrides Sub AddUsersToRoles(usernames As String(), roleNames As String())
            Altera(usernames, roleNames, "INSERT INTO UtilizadorNoPerfil (FK_Utilizador, FK_PerfilDaAplicacao, PodeApagar) SELECT @p0, @p1, 1 WHERE NOT EXISTS (SELECT 1 FROM UtilizadorNoPerfil WHERE FK_Utilizador = @p0 AND FK_PerfilDaAplicacao = @p1)")
        End Sub

        Public Overrides Sub RemoveUsersFromRoles(usernames As String(), roleNames As String())
            Altera(usernames, roleNames, "DELETE FROM UtilizadorNoPerfil WHERE FK_Utilizador = @p0 AND FK_PerfilDaAplicacao = @p1")
        End Sub

        ''' <summary>Runs sql (@p0 the user, @p1 the profile) for every user and role, all or none.</summary>
        Private Sub Altera(usernames As String(), roleNames As String(), sql As String)
            Using cn = Abre(_connectionString)
                Dim perfis = roleNames.Select(Function(x) IdPerfil(cn, x)).ToList()
                Dim utilizadores = usernames.Select(Function(x) IdUtilizador(cn, x)).ToList()
                Using tr = cn.BeginTransaction()
                    For Each perfil In perfis
                        For Each utilizador In utilizadores
                            X(cn, tr, sql, utilizador, perfil)
                        Next
                    Next
                    tr.Commit()
                End Using
            End Using
        End Sub

        Private Shared Function Sem(roleName As String) As String
            Return If(roleName, "").Replace(" ", "")
        End Function

        Private Function IdPerfil(cn As Common.DbConnection, roleName As String) As Integer
            For Each r As DataRow In Q(cn, SqlPerfis, _applicationName).Rows
                If String.Equals(CStr(r("Perfil")), Sem(roleName), StringComparison.OrdinalIgnoreCase) Then Return CInt(r("PK_PerfilDaAplicacao"))
            Next
            Throw New System.Configuration.Provider.ProviderException("O perfil " & roleName & " não existe.")
        End Function

        Private Shared Function IdUtilizador(cn As Common.DbConnection, username As String) As Integer
            Dim dt = Q(cn, "SELECT PK_Utilizador FROM Utilizador WHERE Login = @p0 COLLATE NOCASE", username)
            If dt.Rows.Count = 0 Then Throw New System.Configuration.Provider.ProviderException("O utilizador " & username & " não existe.")
            Return CInt(dt.Rows(0)(0))
        End Function

#Region "Not used by the application"

        Public Overrides Sub CreateRole(roleName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Function DeleteRole(roleName As String, throwOnPopulatedRole As Boolean) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersInRole(roleName As String, usernameToMatch As String) As String()
            Throw New NotSupportedException()
        End Function

#End Region

    End Class

End Namespace
