''' <summary>
''' Keeps the signed-in user's identity, user-type flags and chosen IDs in ASP.NET session state
''' under one fixed key. GetFromSession creates and stores a blank UserSession the first time a
''' session lacks one, then returns the stored object, and the CType cast throws if something else
''' sits under that key. Outside an HTTP request it returns a new, unstored instance on each call
''' and SetToSession does nothing, so values set there are not kept.
''' </summary>
Public Class UserSession

    Private Const SESSIONKEY As String = "Current_Session_Inovar_FSE"

    Public Sub SetToSession()
        If System.Web.HttpContext.Current IsNot Nothing Then
            System.Web.HttpContext.Current.Session(SESSIONKEY) = Me
        End If
    End Sub

    Public Shared Function GetFromSession() As UserSession

        If System.Web.HttpContext.Current Is Nothing Then
            Return New UserSession
        End If

        If System.Web.HttpContext.Current.Session(SESSIONKEY) Is Nothing Then
            Dim newSession = New UserSession
            newSession.SetToSession()
        End If

        Return CType(System.Web.HttpContext.Current.Session(SESSIONKEY), UserSession)

    End Function

    Public Property IDUtilizadorPrograma As Integer
    Public Property NomeUtilizador As String
    Public Property TipoUtilizadorProgramaAdministrador As Boolean
    Public Property TipoUtilizadorProgramaInovar As Boolean
    Public Property TipoUtilizadorProgramaPessoalAdministrativo As Boolean
    Public Property NomeTipoUtilizadorPrograma As String
    Public Property TipoTipoUtilizadorPrograma As String
    Public Property PkMEFFEscolhido As Integer
    Public Property IDControloDeAcesso As Integer

End Class
