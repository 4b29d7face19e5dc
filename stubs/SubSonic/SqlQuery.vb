' Stands in for SubSonic 2's query builder (SqlQuery, Select, Constraint): builds one SELECT whose
' values all travel as parameters.
Imports System.Text
Imports System.Text.RegularExpressions

Public Class SqlQuery
    Private ReadOnly _provider As DataProvider
    Private ReadOnly _columns As String()
    Private ReadOnly _tables As New List(Of Object)
    Private ReadOnly _joins As New List(Of String)
    Friend ReadOnly Constraints As New List(Of Constraint)
    Private ReadOnly _order As New List(Of String)

    Protected Sub New(provider As DataProvider, columns As String())
        _provider = provider
        _columns = If(columns, New String() {})
    End Sub

    Public Function From(table As TableSchema.Table) As SqlQuery
        _tables.Add(table)
        Return Me
    End Function

    Public Function From(tableName As String) As SqlQuery
        _tables.Add(tableName)
        Return Me
    End Function

    ''' <summary>Joins the table of fromColumn (or of toColumn, when fromColumn's is already in the query).</summary>
    Public Function InnerJoin(fromColumn As TableSchema.TableColumn, toColumn As TableSchema.TableColumn) As SqlQuery
        Return AddJoin("INNER JOIN", fromColumn, toColumn)
    End Function

    Public Function RightOuterJoin(fromColumn As TableSchema.TableColumn, toColumn As TableSchema.TableColumn) As SqlQuery
        Return AddJoin("RIGHT OUTER JOIN", fromColumn, toColumn)
    End Function

    Private Function AddJoin(kind As String, fromColumn As TableSchema.TableColumn, toColumn As TableSchema.TableColumn) As SqlQuery
        Dim joined As TableSchema.Table = If(HasTable(fromColumn.Table.Name), toColumn.Table, fromColumn.Table)
        _tables.Add(joined)
        _joins.Add(kind & " " & joined.QuotedName & " ON " & fromColumn.QualifiedName & " = " & toColumn.QualifiedName)
        Return Me
    End Function

    Private Function HasTable(name As String) As Boolean
        Return _tables.Exists(Function(t) String.Equals(TableName(t), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function TableName(t As Object) As String
        Return If(TypeOf t Is TableSchema.Table, CType(t, TableSchema.Table).Name, CStr(t))
    End Function

    Public Function Where(columnName As String) As Constraint
        Return New Constraint(Me, "WHERE", columnName)
    End Function

    Public Function [And](columnName As String) As Constraint
        Return New Constraint(Me, "AND", columnName)
    End Function

    Public Function [Or](columnName As String) As Constraint
        Return New Constraint(Me, "OR", columnName)
    End Function

    Public Function OrderDesc(ParamArray columns As String()) As SqlQuery
        For Each c As String In columns
            _order.Add(c & " DESC")
        Next
        Return Me
    End Function

    Public Function OrderAsc(ParamArray columns As String()) As SqlQuery
        For Each c As String In columns
            _order.Add(c & " ASC")
        Next
        Return Me
    End Function

    Public Function ExecuteAsCollection(Of ListType As {IActiveList, New})() As ListType
        Dim list As New ListType()
        list.LoadRows(ExecuteTable(list.ItemSchema))
        Return list
    End Function

    Public Function ExecuteSingle(Of T As {ActiveRecord(Of T), New})() As T
        Dim dt As DataTable = ExecuteTable(ActiveRecord(Of T).GetSchema())
        If dt.Rows.Count = 0 Then Return Nothing
        Dim item As New T()
        item.LoadRow(dt.Rows(0))
        Return item
    End Function

    Public Function ExecuteDataSet() As DataSet
        Dim ds As New DataSet()
        ds.Tables.Add(ExecuteTable(Nothing))
        Return ds
    End Function

    ''' <summary>The SELECT text; every clause ends with a line break, so callers can append theirs.</summary>
    Public Function BuildSqlStatement() As String
        Return Build(New QueryCommand("", ""), Nothing)
    End Function

    Friend Function ExecuteTable(itemSchema As TableSchema.Table) As DataTable
        Dim cmd As New QueryCommand("", Provider.Name)
        cmd.CommandSql = Build(cmd, itemSchema)
        Return DataService.ExecuteTable(cmd)
    End Function

    ''' <summary>The provider of the FROM table, else the one given, else the default one.</summary>
    Private ReadOnly Property Provider As DataProvider
        Get
            Dim first As TableSchema.Table = TryCast(_tables(0), TableSchema.Table)
            If first IsNot Nothing AndAlso first.Provider IsNot Nothing Then Return first.Provider
            Return If(_provider, DataService.Providers.DefaultProvider)
        End Get
    End Property

    ''' <summary>
    ''' With no columns given, selects the columns of the records' table (or of the FROM table).
    ''' A bare column name is qualified with the last table of the query that has it.
    ''' </summary>
    Private Function Build(cmd As QueryCommand, itemSchema As TableSchema.Table) As String
        Dim tables As New List(Of TableSchema.Table)
        For Each t As Object In _tables
            Dim schema As TableSchema.Table = TryCast(t, TableSchema.Table)
            If schema Is Nothing Then schema = Provider.GetSchema(CStr(t))
            If schema IsNot Nothing Then tables.Add(schema)
        Next
        Dim sb As New StringBuilder("SELECT ")
        ' With no columns given, this stub writes [table].* for one table. SubSonic 2 instead
        ' lists each column of that table by its qualified name.
        If _columns.Length = 0 Then
            sb.Append("[" & If(itemSchema IsNot Nothing AndAlso HasTable(itemSchema.Name), itemSchema.Name, TableName(_tables(0))) & "].*")
        Else
            sb.Append(String.Join(", ", Array.ConvertAll(_columns, Function(c) Qualify(c, tables))))
        End If
        sb.Append(vbCrLf & " FROM [" & TableName(_tables(0)) & "]" & vbCrLf)
        For Each j As String In _joins
            sb.Append(" " & j & vbCrLf)
        Next
        For i As Integer = 0 To Constraints.Count - 1
            Dim c As Constraint = Constraints(i)
            sb.Append(" " & If(i = 0, "WHERE", If(c.Conjunction = "WHERE", "AND", c.Conjunction)) & " " & Qualify(c.ColumnName, tables) & " " & c.Comparison)
            If c.Values IsNot Nothing Then
                Dim names As New List(Of String)
                For Each v As Object In c.Values
                    names.Add(cmd.AddParameter(v))
                Next
                sb.Append(If(c.Comparison = "IN", " (" & String.Join(", ", names) & ")", " " & names(0)))
            End If
            sb.Append(vbCrLf)
        Next
        If _order.Count > 0 Then sb.Append(" ORDER BY " & String.Join(", ", Array.ConvertAll(_order.ToArray(), Function(o) Qualify(o.Split(" "c)(0), tables) & " " & o.Split(" "c)(1))) & vbCrLf)
        Return sb.ToString()
    End Function

    Private Shared Function Qualify(column As String, tables As List(Of TableSchema.Table)) As String
        If Not Regex.IsMatch(column, "^\w+$") Then Return column
        Dim owner As TableSchema.Table = tables.FindLast(Function(t) t.GetColumn(column) IsNot Nothing)
        Return If(owner Is Nothing, column, owner.QuotedName & ".[" & column & "]")
    End Function
End Class

Public Class [Select]
    Inherits SqlQuery

    Public Sub New(ParamArray columns As String())
        MyBase.New(Nothing, columns)
    End Sub

    Public Sub New(provider As DataProvider, ParamArray columns As String())
        MyBase.New(provider, columns)
    End Sub
End Class

''' <summary>One condition of a query's WHERE; its comparison adds it to the query.</summary>
Public Class Constraint
    Private ReadOnly _query As SqlQuery
    Friend ReadOnly Conjunction As String
    Friend ReadOnly ColumnName As String
    Friend Comparison As String
    Friend Values As Object()

    Friend Sub New(query As SqlQuery, conjunction As String, columnName As String)
        _query = query
        Me.Conjunction = conjunction
        Me.ColumnName = columnName
    End Sub

    Private Function Complete(comparison As String, values As Object()) As SqlQuery
        Me.Comparison = comparison
        Me.Values = values
        _query.Constraints.Add(Me)
        Return _query
    End Function

    Public Function IsEqualTo(value As Object) As SqlQuery
        Return Complete("=", {value})
    End Function

    Public Function IsNotEqualTo(value As Object) As SqlQuery
        Return Complete("<>", {value})
    End Function

    Public Function IsLessThan(value As Object) As SqlQuery
        Return Complete("<", {value})
    End Function

    Public Function IsLessThanOrEqualTo(value As Object) As SqlQuery
        Return Complete("<=", {value})
    End Function

    Public Function [Like](value As String) As SqlQuery
        Return Complete("LIKE", {value})
    End Function

    Public Function IsNull() As SqlQuery
        Return Complete("IS NULL", Nothing)
    End Function

    Public Function [In](values As IEnumerable) As SqlQuery
        If TypeOf values Is String Then Return Complete("IN", {values})
        Dim list As New List(Of Object)
        For Each v As Object In values
            list.Add(v)
        Next
        Return Complete("IN", list.ToArray())
    End Function

    Public Function [In](ParamArray values As Object()) As SqlQuery
        Return Complete("IN", values)
    End Function
End Class
