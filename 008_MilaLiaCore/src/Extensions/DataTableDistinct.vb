Imports System.Runtime.CompilerServices
Imports MilaLia.Core.Extensions.Data

Namespace MilaLia.Core.Extensions

    ''' <summary>
    ''' Distinct in extension form on tables: table.Distinct(Of Integer)("FK_X"), table.Distinct("FK_X"),
    ''' table.Distinct(). Kept out of the Data namespace so that an unqualified Distinct(list, column)
    ''' in a file importing both Collections and Data binds to Lists alone.
    ''' </summary>
    Public Module DataTableDistinct

        <Extension()>
        Public Function Distinct(Of TKey)(dt As DataTable, column As String) As List(Of TKey)
            Return DataTables.Distinct(Of TKey)(dt, column)
        End Function

        <Extension()>
        Public Function Distinct(dt As DataTable, column As String) As List(Of Integer)
            Return DataTables.Distinct(dt, column)
        End Function

        <Extension()>
        Public Function Distinct(dt As DataTable) As List(Of Integer)
            Return DataTables.Distinct(dt)
        End Function

    End Module

End Namespace
