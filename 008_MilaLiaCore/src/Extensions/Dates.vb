Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions

    Public Module Dates

        Private ReadOnly NomesDosMeses As String() = {"janeiro", "fevereiro", "março", "abril", "maio", "junho", "julho", "agosto", "setembro", "outubro", "novembro", "dezembro"}

        ''' <summary>The date as dd-MM-yyyy, day and month padded with a zero.</summary>
        <Extension()>
        Public Function To_ddmmyyyy_ZeroPadded(d As Date) As String
            Return d.ToString("dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The date as dd-MM-yyyy, or "" when there is none.</summary>
        <Extension()>
        Public Function To_ddmmyyyy_ZeroPadded(d As Date?) As String
            Return If(d.HasValue, d.Value.To_ddmmyyyy_ZeroPadded(), String.Empty)
        End Function

        ''' <summary>The date and time as dd-MM-yyyy HH:mm:ss.</summary>
        <Extension()>
        Public Function To_ddmmyyyyhhmmss(d As Date) As String
            Return d.ToString("dd-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The Portuguese name of the month (1 to 12).</summary>
        <Extension()>
        Public Function NomeDoMes(month As Integer) As String
            Return NomesDosMeses(month - 1)
        End Function

    End Module

End Namespace
