' Stands in for SubSonic 2's record collections: the base of the generated XCollection classes
' (Public Class XCollection : Inherits ActiveList(Of X, XCollection)).
Public Enum Comparison
    ''' <summary>
    ''' Only In exists in this stub. SubSonic 2's Comparison also has Equals, NotEquals, Like,
    ''' GreaterThan, LessThan and other values.
    ''' </summary>
    [In]
End Enum

''' <summary>What a query needs to fill a collection of records.</summary>
Public Interface IActiveList
    ReadOnly Property ItemSchema As TableSchema.Table
    Sub LoadRows(rows As DataTable)
End Interface

<Serializable()>
Public MustInherit Class ActiveList(Of ItemType As {ActiveRecord(Of ItemType), New}, ListType As {ActiveList(Of ItemType, ListType), New})
    Inherits List(Of ItemType)
    Implements IActiveList

    <Serializable()>
    Private Class Filter
        Public Column As String
        Public IsIn As Boolean
        Public Value As Object
    End Class

    Private ReadOnly _filters As New List(Of Filter)
    Private _orderBy As String

    Public Function Where(columnName As String, value As Object) As ListType
        _filters.Add(New Filter With {.Column = columnName, .Value = value})
        Return Me.Self
    End Function

    ''' <summary>
    ''' This stub ignores comp, so every filter added through this overload becomes an IN test. In
    ''' SubSonic 2, comp chooses the comparison the filter uses.
    ''' </summary>
    Public Function Where(columnName As String, comp As Comparison, value As Object) As ListType
        _filters.Add(New Filter With {.Column = columnName, .IsIn = True, .Value = value})
        Return Me.Self
    End Function

    ''' <summary>Orders the next Load by the column, and the items already loaded.</summary>
    Public Function OrderByAsc(columnName As String) As ListType
        _orderBy = columnName
        Sort(Function(a, b) Comparer.Default.Compare(a.GetColumnValue(Of Object)(columnName), b.GetColumnValue(Of Object)(columnName)))
        Return Me.Self
    End Function

    ''' <summary>Orders the items already loaded by the column, ascending or descending.</summary>
    Public Overloads Sub Sort(columnName As String, ascending As Boolean)
        Sort(Function(a, b) If(ascending, 1, -1) * Comparer.Default.Compare(a.GetColumnValue(Of Object)(columnName), b.GetColumnValue(Of Object)(columnName)))
    End Sub

    ''' <summary>Replaces the items by the rows that match the Where filters.</summary>
    Public Function Load() As ListType
        Dim schema As TableSchema.Table = ItemSchema
        Dim q As SqlQuery = New [Select](schema.Provider).From(schema)
        For Each f As Filter In _filters
            Dim c As Constraint = If(q.Constraints.Count = 0, q.Where(f.Column), q.And(f.Column))
            If f.IsIn Then c.In(CType(f.Value, IEnumerable)) Else c.IsEqualTo(f.Value)
        Next
        If _orderBy IsNot Nothing Then q.OrderAsc(_orderBy)
        Clear()
        LoadRows(q.ExecuteTable(schema))
        Return Me.Self
    End Function

    Public Function GetList() As List(Of ItemType)
        Return New List(Of ItemType)(Me)
    End Function

    Public Sub BatchSave()
        For Each item As ItemType In Me
            item.Save()
        Next
    End Sub

    Public Sub BatchSave(userName As String)
        For Each item As ItemType In Me
            item.Save(userName)
        Next
    End Sub

    Public Function ToDataTable() As DataTable
        Dim dt As New DataTable(ItemSchema.Name)
        For Each col As TableSchema.TableColumn In ItemSchema.Columns
            dt.Columns.Add(col.ColumnName, ClrType(col.DataType))
        Next
        For Each item As ItemType In Me
            Dim row As DataRow = dt.NewRow()
            For Each col As DataColumn In dt.Columns
                row(col) = If(ChangeType(item.GetColumnValue(Of Object)(col.ColumnName), col.DataType), DBNull.Value)
            Next
            dt.Rows.Add(row)
        Next
        Return dt
    End Function

    Public ReadOnly Property ItemSchema As TableSchema.Table Implements IActiveList.ItemSchema
        Get
            Return ActiveRecord(Of ItemType).GetSchema()
        End Get
    End Property

    Public Sub LoadRows(rows As DataTable) Implements IActiveList.LoadRows
        For Each row As DataRow In rows.Rows
            Dim item As New ItemType()
            item.LoadRow(row)
            Add(item)
        Next
    End Sub

    Private ReadOnly Property Self As ListType
        Get
            Return DirectCast(CObj(Me), ListType)
        End Get
    End Property

    ''' <summary>SubSonic's lists are Collection(Of T)s: the same records, seen through one (not a copy).</summary>
    Public Shared Widening Operator CType(list As ActiveList(Of ItemType, ListType)) As System.Collections.ObjectModel.Collection(Of ItemType)
        Return New System.Collections.ObjectModel.Collection(Of ItemType)(list)
    End Operator
End Class
