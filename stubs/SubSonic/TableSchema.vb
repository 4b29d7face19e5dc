' Stands in for SubSonic 2's TableSchema: the table and column definitions that the generated
' record classes declare.
Public Enum TableType
    Table
    View
End Enum

Public Class TableSchema
    Public Class Table
        Private ReadOnly _name As String
        Private ReadOnly _provider As DataProvider

        ''' <summary>
        ''' The tableType argument is ignored and not stored in this stub, whereas SubSonic's Table
        ''' keeps it as its TableType.
        ''' </summary>
        Public Sub New(tableName As String, tableType As TableType, dataProvider As DataProvider)
            _name = tableName
            _provider = dataProvider
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public Property Columns As TableColumnCollection

        Public Property SchemaName As String

        Friend ReadOnly Property Provider As DataProvider
            Get
                Return _provider
            End Get
        End Property

        Friend ReadOnly Property PrimaryKey As TableColumn
            Get
                Return Columns.Find(Function(c) c.IsPrimaryKey)
            End Get
        End Property

        Friend Function GetColumn(columnName As String) As TableColumn
            Return Columns.Find(Function(c) String.Equals(c.ColumnName, columnName, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend ReadOnly Property QuotedName As String
            Get
                Return "[" & _name & "]"
            End Get
        End Property
    End Class

    Public Class TableColumn
        Private ReadOnly _table As Table

        Public Sub New(table As Table)
            _table = table
        End Sub

        Public ReadOnly Property Table As Table
            Get
                Return _table
            End Get
        End Property

        Public Property ColumnName As String
        Public Property DataType As DbType
        Public Property MaxLength As Integer
        Public Property AutoIncrement As Boolean
        Public Property IsNullable As Boolean
        Public Property IsPrimaryKey As Boolean
        Public Property IsForeignKey As Boolean
        Public Property IsReadOnly As Boolean
        Public Property DefaultSetting As String

        ''' <summary>[Table].[Column]</summary>
        Public ReadOnly Property QualifiedName As String
            Get
                Return _table.QuotedName & ".[" & ColumnName & "]"
            End Get
        End Property
    End Class

    Public Class TableColumnCollection
        Inherits List(Of TableColumn)
    End Class
End Class
