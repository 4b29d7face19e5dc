Imports System.Configuration
Imports MilaLia.Core.Bus

Namespace MilaLia.Recaptcha.Validation

    ''' <summary>Counts the failed logins of each login name, in memory, until one succeeds.</summary>
    Public NotInheritable Class LogInManager

        Private Shared ReadOnly _failures As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Private Sub New()
        End Sub

        Public Shared Sub RegisterLoginFailure(login As String)
            SyncLock _failures
                Dim n As Integer
                _failures.TryGetValue(If(login, ""), n)
                _failures(If(login, "")) = n + 1
            End SyncLock
        End Sub

        Public Shared Sub RegisterLoginSuccess(login As String)
            SyncLock _failures
                _failures.Remove(If(login, ""))
            End SyncLock
        End Sub

        Friend Shared Function Failures(login As String) As Integer
            SyncLock _failures
                Dim n As Integer
                _failures.TryGetValue(If(login, ""), n)
                Return n
            End SyncLock
        End Function

    End Class

    ''' <summary>The reCAPTCHA settings: the site key of the widget (appSetting "Recaptcha.SiteKey").</summary>
    Public NotInheritable Class SimpleValidationManager

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property C As New RecaptchaConfig()

        Public Class RecaptchaConfig
            Public ReadOnly Property SiteKey As String = ConfigurationManager.AppSettings("Recaptcha.SiteKey")
        End Class

    End Class

    ''' <summary>The answer of the reCAPTCHA widget, published on the bus for the session that showed it.</summary>
    Public Class RecaptchaResponse
        Inherits MessageBase

        Public Sub New(sessionId As String, captchaResponse As String, userHostAddress As String)
            MyBase.New(sessionId)
            Me.CaptchaResponse = captchaResponse
            Me.UserHostAddress = userHostAddress
        End Sub

        Public ReadOnly Property CaptchaResponse As String
        Public ReadOnly Property UserHostAddress As String

    End Class

End Namespace
