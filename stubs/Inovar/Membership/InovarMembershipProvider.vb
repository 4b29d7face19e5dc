' Stand-in for the school-management suite's ASP.NET membership provider
' (MembershipRolesProfiles.InovarMembershipProvider): the users of the shared users database
' (table Utilizador), with hashed passwords. Users with PodeApagar = 0 cannot be deleted.
Imports System.Collections.Specialized
Imports System.Data.Common
Imports System.Web.Security

Namespace MembershipRolesProfiles

    Public Class InovarMembershipProvider
        Inherits MembershipProvider

        Private _connectionString As String
        Private _applicationName As String = "/"

        Public Overrides Sub Initialize(name As String, config As NameValueCollection)
            If String.IsNullOrEmpty(name) Then name = "InovarMembershipProvider"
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

        Private Function Utilizador(sqlWhere As String, ParamArray valores As Object()) As MembershipUser
            Using cn = Abre(_connectionString)
                Dim dt = Q(cn, "SELECT * FROM Utilizador WHERE " & sqlWhere, valores)
                If dt.Rows.Count = 0 Then Return Nothing
                Return ParaUtilizador(dt.Rows(0))
            End Using
        End Function

        Private Function ParaUtilizador(r As DataRow) As MembershipUser
            Return New MembershipUser(Name, CStr(r("Login")), CInt(r("PK_Utilizador")), If(IsDBNull(r("Email")), "", CStr(r("Email"))), "",
                                      If(IsDBNull(r("Comentario")), "", CStr(r("Comentario"))), CInt(r("Aprovado")) <> 0, CInt(r("Bloqueado")) <> 0,
                                      Data(r("DataCriacao")), Data(r("DataUltimoLogin")), Data(r("DataUltimaAtividade")), Data(r("DataAlteracaoPassword")), Date.MinValue)
        End Function

        Private Function Colecao(sqlWhere As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer, ParamArray valores As Object()) As MembershipUserCollection
            Dim users As New MembershipUserCollection
            Using cn = Abre(_connectionString)
                Dim dt = Q(cn, "SELECT * FROM Utilizador" & sqlWhere & " ORDER BY Login", valores)
                totalRecords = dt.Rows.Count
                For i As Integer = pageIndex * pageSize To Math.Min(totalRecords, (pageIndex + 1) * pageSize) - 1
                    users.Add(ParaUtilizador(dt.Rows(i)))
                Next
            End Using
            Return users
        End Function

        ''' <summary>
        ''' userIsOnline is ignored in this stub and nothing is written, unlike the ASP.NET
        ''' MembershipProvider contract, where true also updates the user's last-activity time.
        ''' </summary>
        Public Overrides Function GetUser(username As String, userIsOnline As Boolean) As MembershipUser
            If String.IsNullOrEmpty(username) Then Return Nothing
            Return Utilizador("Login = @p0 COLLATE NOCASE", username)
        End Function

        ''' <summary>
        ''' userIsOnline is ignored here too, unlike the ASP.NET MembershipProvider contract, where
        ''' true updates the last-activity time.
        ''' </summary>
        Public Overrides Function GetUser(providerUserKey As Object, userIsOnline As Boolean) As MembershipUser
            Return Utilizador("PK_Utilizador = @p0", CInt(providerUserKey))
        End Function

        Public Overrides Function ValidateUser(username As String, password As String) As Boolean
            If String.IsNullOrEmpty(username) OrElse String.IsNullOrEmpty(password) Then Return False
            Using cn = Abre(_connectionString)
                Dim dt = Q(cn, "SELECT PK_Utilizador, SaltedHash, Aprovado, Bloqueado FROM Utilizador WHERE Login = @p0 COLLATE NOCASE", username)
                If dt.Rows.Count = 0 Then Return False
                Dim r = dt.Rows(0)
                If CInt(r("Aprovado")) = 0 OrElse CInt(r("Bloqueado")) <> 0 Then Return False
                If Not HashPassword.Verifica(password, If(IsDBNull(r("SaltedHash")), "", CStr(r("SaltedHash")))) Then Return False
                X(cn, Nothing, "UPDATE Utilizador SET DataUltimoLogin = @p1, DataUltimaAtividade = @p1 WHERE PK_Utilizador = @p0", r("PK_Utilizador"), Now)
                Return True
            End Using
        End Function

        Public Overrides Function CreateUser(username As String, password As String, email As String, passwordQuestion As String, passwordAnswer As String, isApproved As Boolean, providerUserKey As Object, ByRef status As MembershipCreateStatus) As MembershipUser
            If String.IsNullOrWhiteSpace(username) Then status = MembershipCreateStatus.InvalidUserName : Return Nothing
            If String.IsNullOrEmpty(password) Then status = MembershipCreateStatus.InvalidPassword : Return Nothing
            If GetUser(username, False) IsNot Nothing Then status = MembershipCreateStatus.DuplicateUserName : Return Nothing
            Using cn = Abre(_connectionString)
                X(cn, Nothing, "INSERT INTO Utilizador (Login, SaltedHash, Email, PodeApagar, EscolaSede, Aprovado, Bloqueado, DataCriacao, DataAlteracaoPassword) VALUES (@p0, @p1, @p2, 1, 1, @p3, 0, @p4, @p4)",
                  username.Trim, HashPassword.Cria(password), If(email, ""), If(isApproved, 1, 0), Now)
            End Using
            status = MembershipCreateStatus.Success
            Return GetUser(username, False)
        End Function

        Public Overrides Sub UpdateUser(user As MembershipUser)
            Using cn = Abre(_connectionString)
                X(cn, Nothing, "UPDATE Utilizador SET Email = @p1, Comentario = @p2, Aprovado = @p3 WHERE PK_Utilizador = @p0",
                  CInt(user.ProviderUserKey), If(user.Email, ""), user.Comment, If(user.IsApproved, 1, 0))
            End Using
        End Sub

        ''' <summary>
        ''' False for an unknown user or one that may not be deleted. The user's profiles go with it;
        ''' its name only when deleteAllRelatedData.
        ''' </summary>
        Public Overrides Function DeleteUser(username As String, deleteAllRelatedData As Boolean) As Boolean
            Using cn = Abre(_connectionString)
                Dim dt = Q(cn, "SELECT PK_Utilizador, PodeApagar FROM Utilizador WHERE Login = @p0 COLLATE NOCASE", username)
                If dt.Rows.Count = 0 OrElse CInt(dt.Rows(0)("PodeApagar")) = 0 Then Return False
                Dim id = CInt(dt.Rows(0)("PK_Utilizador"))
                Using tr = cn.BeginTransaction()
                    X(cn, tr, "DELETE FROM UtilizadorNoPerfil WHERE FK_Utilizador = @p0", id)
                    If deleteAllRelatedData Then X(cn, tr, "DELETE FROM NomesUtilizadores WHERE FK_Utilizador = @p0", id)
                    X(cn, tr, "DELETE FROM Utilizador WHERE PK_Utilizador = @p0", id)
                    tr.Commit()
                End Using
                Return True
            End Using
        End Function

        Public Overrides Function ChangePassword(username As String, oldPassword As String, newPassword As String) As Boolean
            If String.IsNullOrEmpty(newPassword) OrElse Not ValidateUser(username, oldPassword) Then Return False
            Return (New UserAdministration(_connectionString, ApplicationName, Modo.Membership)).ChangePassword(username, newPassword)
        End Function

        Public Overrides Function FindUsersByEmail(emailToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Return Colecao(" WHERE Email = @p0 COLLATE NOCASE", pageIndex, pageSize, totalRecords, emailToMatch)
        End Function

        Public Overrides Function GetAllUsers(pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Return Colecao("", pageIndex, pageSize, totalRecords)
        End Function

#Region "Not used by the application"

        Public Overrides ReadOnly Property EnablePasswordRetrieval As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property EnablePasswordReset As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property RequiresQuestionAndAnswer As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property MaxInvalidPasswordAttempts As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordAttemptWindow As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property RequiresUniqueEmail As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordFormat As MembershipPasswordFormat
            Get
                Return MembershipPasswordFormat.Hashed
            End Get
        End Property

        Public Overrides ReadOnly Property MinRequiredPasswordLength As Integer
            Get
                Return 1
            End Get
        End Property

        Public Overrides ReadOnly Property MinRequiredNonAlphanumericCharacters As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordStrengthRegularExpression As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides Function ChangePasswordQuestionAndAnswer(username As String, password As String, newPasswordQuestion As String, newPasswordAnswer As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetPassword(username As String, answer As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function ResetPassword(username As String, answer As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function UnlockUser(userName As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetUserNameByEmail(email As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersByName(usernameToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetNumberOfUsersOnline() As Integer
            Throw New NotSupportedException()
        End Function

#End Region

    End Class

End Namespace
