' Stands in for the school-management suite's generated data class T_Codigos_Postai (table T_CODIGOS_POSTAIS).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALMISI
Public Module TabelasMISI
<Serializable()> _
Public Class T_Codigos_Postai
    Inherits ActiveRecord(Of T_Codigos_Postai)
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("T_CODIGOS_POSTAIS", TableType.Table, DataService.GetInstance("SubSonicProviderMISI"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarId As New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "Id"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schema.Columns.Add(colvarId)

            Dim colvarConcelho As New TableSchema.TableColumn(schema)
            colvarConcelho.ColumnName = "Concelho"
            colvarConcelho.DataType = DbType.AnsiString
            colvarConcelho.MaxLength = 255
            colvarConcelho.AutoIncrement = False
            colvarConcelho.IsNullable = True
            colvarConcelho.IsPrimaryKey = False
            colvarConcelho.IsForeignKey = False
            colvarConcelho.IsReadOnly = False
            schema.Columns.Add(colvarConcelho)

            Dim colvarCodigo As New TableSchema.TableColumn(schema)
            colvarCodigo.ColumnName = "Codigo"
            colvarCodigo.DataType = DbType.AnsiString
            colvarCodigo.MaxLength = 255
            colvarCodigo.AutoIncrement = False
            colvarCodigo.IsNullable = True
            colvarCodigo.IsPrimaryKey = False
            colvarCodigo.IsForeignKey = False
            colvarCodigo.IsReadOnly = False
            schema.Columns.Add(colvarCodigo)

            Dim colvarCP3 As New TableSchema.TableColumn(schema)
            colvarCP3.ColumnName = "CP3"
            colvarCP3.DataType = DbType.AnsiString
            colvarCP3.MaxLength = 255
            colvarCP3.AutoIncrement = False
            colvarCP3.IsNullable = True
            colvarCP3.IsPrimaryKey = False
            colvarCP3.IsForeignKey = False
            colvarCP3.IsReadOnly = False
            schema.Columns.Add(colvarCP3)

            Dim colvarLocalidade As New TableSchema.TableColumn(schema)
            colvarLocalidade.ColumnName = "Localidade"
            colvarLocalidade.DataType = DbType.AnsiString
            colvarLocalidade.MaxLength = 255
            colvarLocalidade.AutoIncrement = False
            colvarLocalidade.IsNullable = True
            colvarLocalidade.IsPrimaryKey = False
            colvarLocalidade.IsForeignKey = False
            colvarLocalidade.IsReadOnly = False
            schema.Columns.Add(colvarLocalidade)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("T_CODIGOS_POSTAIS", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("Concelho")> _
    Public Property Concelho() As String
        Get
            Return GetColumnValue(Of String)(Columns.Concelho)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Concelho, value)
        End Set
    End Property

    <XmlAttribute("Codigo")> _
    Public Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property

    <XmlAttribute("CP3")> _
    Public Property CP3() As String
        Get
            Return GetColumnValue(Of String)(Columns.CP3)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CP3, value)
        End Set
    End Property

    <XmlAttribute("Localidade")> _
    Public Property Localidade() As String
        Get
            Return GetColumnValue(Of String)(Columns.Localidade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Localidade, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Id As String = "Id"
        Public Shared Concelho As String = "Concelho"
        Public Shared Codigo As String = "Codigo"
        Public Shared CP3 As String = "CP3"
        Public Shared Localidade As String = "Localidade"
    End Structure

#End Region

End Class
End Module
End Namespace
