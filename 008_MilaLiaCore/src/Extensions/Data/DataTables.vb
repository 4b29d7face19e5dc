Imports System.IO
Imports System.Reflection
Imports MilaLia.Core.Excel

Namespace MilaLia.Core.Extensions.Data

    ''' <summary>
    ''' Table helpers, called as DataTables.X(table, ...). A class rather than a module, so that its
    ''' Distinct is not promoted next to Lists.Distinct; the extension forms are in DataTableExtensions
    ''' (and Distinct in MilaLia.Core.Extensions.DataTableDistinct).
    ''' </summary>
    Public NotInheritable Class DataTables

        Private Sub New()
        End Sub

        ''' <summary>The distinct non-null values of the column, in order of first appearance.</summary>
        Public Shared Function Distinct(Of TKey)(dt As DataTable, column As String) As List(Of TKey)
            Dim result As New List(Of TKey)
            Dim seen As New HashSet(Of TKey)
            Dim c As Integer = dt.Columns.IndexOf(column)
            If c < 0 Then Throw New ArgumentException("The table has no column " & column & ".", NameOf(column))
            For Each r As DataRow In dt.Rows
                Dim v As Object = r(c)
                If TypeOf v Is DBNull Then Continue For
                Dim k As TKey = ConvertTo(Of TKey)(v, Nothing)
                If seen.Add(k) Then result.Add(k)
            Next
            Return result
        End Function

        Public Shared Function Distinct(dt As DataTable, column As String) As List(Of Integer)
            Return Distinct(Of Integer)(dt, column)
        End Function

        ''' <summary>The distinct integer values of the first column.</summary>
        Public Shared Function Distinct(dt As DataTable) As List(Of Integer)
            Return Distinct(Of Integer)(dt, dt.Columns(0).ColumnName)
        End Function

        ''' <summary>
        ''' Replaces nulls by the empty value of the column's type: "" for text, 0 for numbers, False
        ''' for booleans. Other columns (dates among them) keep their nulls.
        ''' </summary>
        Public Shared Sub UnNullify(dt As DataTable)
            For Each c As DataColumn In dt.Columns
                Dim empty As Object = EmptyValue(c.DataType)
                If empty Is Nothing OrElse c.ReadOnly Then Continue For
                For Each r As DataRow In dt.Rows
                    If r.RowState <> DataRowState.Deleted AndAlso r.IsNull(c) Then r(c) = empty
                Next
            Next
        End Sub

        Private Shared Function EmptyValue(t As Type) As Object
            If t Is GetType(String) Then Return String.Empty
            If t Is GetType(Boolean) Then Return False
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ChangeType(0, t)
            End Select
            Return Nothing
        End Function

        ''' <summary>A view of the table sorted by the given sort expression.</summary>
        Public Shared Function Sort(dt As DataTable, sortExpression As String) As DataView
            Return New DataView(dt) With {.Sort = sortExpression}
        End Function

        ''' <summary>The first column of the first row converted to T, or the default when there is none.</summary>
        Public Shared Function FirstCell(Of T)(dt As DataTable, [default] As T) As T
            If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse dt.Columns.Count = 0 Then Return [default]
            Return ConvertTo(dt.Rows(0)(0), [default])
        End Function

        ''' <summary>One new T per row, its public properties set from the columns of the same name (case-insensitive).</summary>
        Public Shared Function ToTypedList(Of T As New)(dt As DataTable) As List(Of T)
            Dim props As New List(Of Tuple(Of Integer, PropertyInfo))
            For Each p In GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                Dim c As Integer = dt.Columns.IndexOf(p.Name)
                If c >= 0 AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 Then props.Add(Tuple.Create(c, p))
            Next
            Dim result As New List(Of T)
            For Each r As DataRow In dt.Rows
                Dim item As New T()
                For Each cp In props
                    Dim v As Object = r(cp.Item1)
                    If TypeOf v Is DBNull Then Continue For
                    Dim pt As Type = If(Nullable.GetUnderlyingType(cp.Item2.PropertyType), cp.Item2.PropertyType)
                    If Not pt.IsInstanceOfType(v) Then v = Microsoft.VisualBasic.CompilerServices.Conversions.ChangeType(v, pt)
                    cp.Item2.SetValue(item, v, Nothing)
                Next
                result.Add(item)
            Next
            Return result
        End Function

        ''' <summary>Writes the table as an .xls workbook: the column names in the first row, then the rows.</summary>
        Public Shared Sub ToExcelStream(dt As DataTable, stream As Stream)
            Dim w As New ExcelWriter(stream)
            w.BeginWrite()
            For c As Integer = 0 To dt.Columns.Count - 1
                w.WriteCell(0, c, dt.Columns(c).ColumnName)
            Next
            For r As Integer = 0 To dt.Rows.Count - 1
                For c As Integer = 0 To dt.Columns.Count - 1
                    w.WriteCell(r + 1, c, dt.Rows(r)(c))
                Next
            Next
            w.EndWrite()
        End Sub

    End Class

End Namespace
