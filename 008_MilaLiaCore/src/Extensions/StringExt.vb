Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace MilaLia.Core.Extensions

    Public Module StringExt

        ''' <summary>The text without diacritics (á becomes a, ç becomes c), for accent-insensitive comparisons.</summary>
        <Extension()>
        Public Function StripAccents(s As String) As String
            ' Nothing in gives Nothing out. The Boolean helpers below instead answer True for
            ' Nothing.
            If s Is Nothing Then Return Nothing
            Dim sb As New StringBuilder(s.Length)
            ' FormD splits a precomposed letter into its base letter followed by combining marks.
            ' For example, "á" becomes "a" plus U+0301, and that mark, being a NonSpacingMark, is
            ' dropped. Letters with no decomposition, such as "ø", pass through unchanged.
            For Each ch As Char In s.Normalize(NormalizationForm.FormD)
                If CharUnicodeInfo.GetUnicodeCategory(ch) <> UnicodeCategory.NonSpacingMark Then sb.Append(ch)
            Next
            ' Recomposing to FormC joins any kept spacing or enclosing marks back onto their
            ' letters, so the result is in the usual composed form.
            Return sb.ToString().Normalize(NormalizationForm.FormC)
        End Function

        <Extension()>
        Public Function NullOrWhiteSpace(s As String) As Boolean
            Return String.IsNullOrWhiteSpace(s)
        End Function

        <Extension()>
        Public Function NullOrEmpty(s As String) As Boolean
            Return String.IsNullOrEmpty(s)
        End Function

        ''' <summary>
        ''' A Nothing format throws ArgumentNullException, and a placeholder past the end of args
        ''' throws FormatException.
        ''' </summary>
        <Extension()>
        Public Function FormatWith(format As String, ParamArray args As Object()) As String
            Return String.Format(format, args)
        End Function

    End Module

End Namespace
