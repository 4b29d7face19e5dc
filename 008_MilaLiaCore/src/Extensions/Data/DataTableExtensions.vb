Imports System.IO
Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions.Data

    ''' <summary>The DataTables helpers in extension form (Distinct is in MilaLia.Core.Extensions.DataTableDistinct).</summary>
    Public Module DataTableExtensions

        ''' <summary>
        ''' Each method passes straight to the DataTables member of the same name, so results and
        ''' exceptions are those of DataTables; only the call form differs.
        ''' </summary>
        <Extension()>
        Public Sub UnNullify(dt As DataTable)
            DataTables.UnNullify(dt)
        End Sub

        <Extension()>
        Public Function Sort(dt As DataTable, sortExpression As String) As DataView
            Return DataTables.Sort(dt, sortExpression)
        End Function

        <Extension()>
        Public Function FirstCell(Of T)(dt As DataTable, [default] As T) As T
            Return DataTables.FirstCell(dt, [default])
        End Function

        ''' <summary>
        ''' The New constraint is repeated here because DataTables.ToTypedList creates a T for each
        ''' row.
        ''' </summary>
        <Extension()>
        Public Function ToTypedList(Of T As New)(dt As DataTable) As List(Of T)
            Return DataTables.ToTypedList(Of T)(dt)
        End Function

        ''' <summary>
        ''' The stream is left open for the caller.
        ''' </summary>
        <Extension()>
        Public Sub ToExcelStream(dt As DataTable, stream As Stream)
            DataTables.ToExcelStream(dt, stream)
        End Sub

    End Module

End Namespace
