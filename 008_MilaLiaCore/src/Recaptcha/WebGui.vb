Namespace MilaLia.Recaptcha.WebGui

    ''' <summary>
    ''' Lets a login attempt through while the login has fewer failed attempts than the limit.
    ''' Past the limit the attempt must pass Google's reCAPTCHA check, a service that cannot be
    ''' reached from here: the attempt is refused and the user is told so.
    ''' </summary>
    Public Class LogInManager

        Private Const MaxFailures As Integer = 3

        Public Sub New(login As String, onAllowed As Action)
            If Validation.LogInManager.Failures(login) < MaxFailures Then
                onAllowed()
            Else
                System.Windows.Forms.MessageBox.Show("Foram feitas demasiadas tentativas de entrada falhadas com este utilizador. A verificação reCAPTCHA não está disponível, pelo que a entrada foi recusada.",
                                                     "AVISO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            End If
        End Sub

    End Class

End Namespace
