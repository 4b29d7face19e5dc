Imports System.Security.Cryptography
Imports System.Text

Namespace MilaLia.Core.Auth

    Public NotInheritable Class HashAndSign

        Private Sub New()
        End Sub

        ''' <summary>
        ''' True when signature is the RSA (SHA-256, PKCS#1) signature of data under the public key,
        ''' given as RSA key XML or as that XML in base64.
        ''' </summary>
        Public Shared Function VerifySignedHash(data As Byte(), signature As Byte(), publicKey As String) As Boolean
            Dim xml As String = publicKey.Trim()
            If Not xml.StartsWith("<") Then xml = Encoding.UTF8.GetString(Convert.FromBase64String(xml))
            Using rsa As New RSACryptoServiceProvider()
                rsa.FromXmlString(xml)
                Return rsa.VerifyData(data, CryptoConfig.MapNameToOID("SHA256"), signature)
            End Using
        End Function

    End Class

    Public NotInheritable Class Helpers

        Private Sub New()
        End Sub

        ''' <summary>
        ''' A base64 argument of a URL made standard base64 again: %xx escapes decoded, the URL-safe
        ''' letters - and _ turned back into + and /, and the = padding restored.
        ''' </summary>
        Public Shared Function UrlDecodeBase64(s As String) As String
            If s.Contains("%") Then s = Uri.UnescapeDataString(s)
            s = s.Replace("-"c, "+"c).Replace("_"c, "/"c)
            Return s.PadRight(s.Length + (4 - s.Length Mod 4) Mod 4, "="c)
        End Function

        ''' <summary>The UTF-8 text held in the base64 string.</summary>
        Public Shared Function ConvertBase64StringToString(s As String) As String
            Return Encoding.UTF8.GetString(Convert.FromBase64String(s))
        End Function

    End Class

End Namespace
