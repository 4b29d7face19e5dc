Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Web.Extensions

    Public Module CrystalFormulas

        ''' <summary>The text as a Crystal formula string literal: in single quotes, inner quotes doubled.</summary>
        <Extension()>
        Public Function ToCrystal(s As String) As String
            Return "'" & If(s, "").Replace("'", "''") & "'"
        End Function

        ''' <summary>The text to write between the quotes of a Crystal formula string literal: inner quotes doubled.</summary>
        <Extension()>
        Public Function FazTexto(s As String) As String
            Return If(s, "").Replace("'", "''")
        End Function

    End Module

End Namespace
