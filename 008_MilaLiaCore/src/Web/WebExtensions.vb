Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Web

    Public Module WebExtensions

        ''' <summary>
        ''' The value's text as a Crystal formula string literal, for files that import
        ''' MilaLia.Core.Web alone (see MilaLia.Core.Web.Extensions.CrystalFormulas).
        ''' </summary>
        <Extension()>
        Public Function ToCrystal(Of T)(value As T) As String
            Return Extensions.CrystalFormulas.ToCrystal(Convert.ToString(value))
        End Function

    End Module

End Namespace
