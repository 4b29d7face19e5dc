' Handles the page's button postback: when the form carries a reCAPTCHA token, it queues the
' client-side RaiseEvents() call and publishes a RecaptchaResponse with the session ID, the token
' and the client address on the shared bus.
Imports MilaLia.Core.Bus
Imports MilaLia.Recaptcha.Validation
Imports System.Web.UI

Namespace Recaptcha
    Public Class AspxPage
        Inherits System.Web.UI.Page

        Protected SiteKey As String = SimpleValidationManager.C.SiteKey

        Protected Sub btnGo_Click(sender As Object, e As EventArgs)

            Dim captchaResponse = Request.Form("g-Recaptcha-Response")
            ' A missing or empty token does nothing: no script is registered and nothing is
            ' published.
            If Not String.IsNullOrEmpty(captchaResponse) Then

                ' Check Catpcha is valid on your Web Page 
                ClientScript.RegisterStartupScript(Me.[GetType](), "Load", "RaiseEvents();", True)
                Dim recaptcha = New RecaptchaResponse(Session.SessionID, captchaResponse, Request.UserHostAddress)
                WeakReferenceBus.Instance.Publish(recaptcha)

            End If
        End Sub
    End Class


End Namespace
