Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Web.Extensions

    Public Module CrystalFormulas

        ''' <summary>The text as a Crystal formula string literal: in single quotes, inner quotes doubled.</summary>
        <Extension()>
        Public Function ToCrystal(s As String) As String
            Return "'" & If(s, "").Replace("'", "''") & "'"
        End Function

    End Module

End Namespace
