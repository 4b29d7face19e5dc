Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions

    Public Module Numbers

        ''' <summary>The value cut to the given number of decimals, without rounding.</summary>
        <Extension()>
        Public Function Truncate(value As Double, decimals As Integer) As Double
            Dim f As Double = Math.Pow(10, decimals)
            Return Math.Truncate(value * f) / f
        End Function

    End Module

End Namespace
