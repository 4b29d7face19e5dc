Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace MilaLia.Core.Extensions.Collections

    Public Module Lists

        ''' <summary>
        ''' The distinct values, in order of first appearance, of the property or column called column
        ''' (case-insensitive) of the items: works on plain objects and on data records. Empty values
        ''' are left out.
        ''' </summary>
        <Extension()>
        Public Function Distinct(Of T, TKey)(list As IEnumerable(Of T), column As String) As List(Of TKey)
            Dim result As New List(Of TKey)
            Dim seen As New HashSet(Of TKey)
            For Each item In list
                Dim v As Object = ValueOf(item, column)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                Dim k As TKey = ConvertTo(Of TKey)(v, Nothing)
                If seen.Add(k) Then result.Add(k)
            Next
            Return result
        End Function

        ''' <summary>Distinct with integer values.</summary>
        <Extension()>
        Public Function Distinct(Of T)(list As IEnumerable(Of T), column As String) As List(Of Integer)
            Return Distinct(Of T, Integer)(list, column)
        End Function

        ''' <summary>Distinct for a collection whose item and key types are both given: coll.Distinct(Of Item, Key)(column).</summary>
        <Extension()>
        Public Function Distinct(Of TColl As IEnumerable, T, TKey)(list As TColl, column As String) As List(Of TKey)
            Return Distinct(Of T, TKey)(list.Cast(Of T)(), column)
        End Function

        ''' <summary>Distinct integer values of a column of the table (by default the first).</summary>
        <Extension()>
        Public Function Distinct(dt As DataTable, Optional column As Object = Nothing) As List(Of Integer)
            If column Is Nothing Then Return Data.DataTables.Distinct(dt)
            Return Data.DataTables.Distinct(Of Integer)(dt, CStr(column))
        End Function

        ''' <summary>The items joined with commas, as for a SQL IN list.</summary>
        <Extension()>
        Public Function ToCsv(Of T)(list As IEnumerable(Of T)) As String
            Return String.Join(",", list)
        End Function

        <Extension()>
        Public Function IsIn(Of T As Structure)(value As T, ParamArray values As T()) As Boolean
            Return values.Contains(value)
        End Function

        ''' <summary>A table with one column per public readable property of T, and one row per item.</summary>
        <Extension()>
        Public Function ToDataTable(Of T)(items As IEnumerable(Of T)) As DataTable
            Dim dt As New DataTable(GetType(T).Name)
            Dim props = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0).ToList()
            For Each p In props
                dt.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
            Next
            For Each item In items
                dt.Rows.Add(props.Select(Function(p) If(p.GetValue(item, Nothing), DBNull.Value)).ToArray())
            Next
            Return dt
        End Function

    End Module

End Namespace
