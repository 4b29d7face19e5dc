' Stands in for the school-management suite's generated data class CategoriaProfissional (table CategoriaProfissional).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALPESSOAL
<Serializable()> _
Public Class CategoriaProfissional
    Inherits ActiveRecord(Of CategoriaProfissional)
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

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("CategoriaProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkCategoriaProfissional As New TableSchema.TableColumn(schema)
            colvarPkCategoriaProfissional.ColumnName = "Pk_CategoriaProfissional"
            colvarPkCategoriaProfissional.DataType = DbType.Int32
            colvarPkCategoriaProfissional.MaxLength = 0
            colvarPkCategoriaProfissional.AutoIncrement = True
            colvarPkCategoriaProfissional.IsNullable = False
            colvarPkCategoriaProfissional.IsPrimaryKey = True
            colvarPkCategoriaProfissional.IsForeignKey = False
            colvarPkCategoriaProfissional.IsReadOnly = False
            schema.Columns.Add(colvarPkCategoriaProfissional)

            Dim colvarCategoria As New TableSchema.TableColumn(schema)
            colvarCategoria.ColumnName = "Categoria"
            colvarCategoria.DataType = DbType.AnsiString
            colvarCategoria.MaxLength = 255
            colvarCategoria.AutoIncrement = False
            colvarCategoria.IsNullable = True
            colvarCategoria.IsPrimaryKey = False
            colvarCategoria.IsForeignKey = False
            colvarCategoria.IsReadOnly = False
            schema.Columns.Add(colvarCategoria)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderPessoal").AddSchema("CategoriaProfissional", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_CategoriaProfissional")> _
    Public Property Pk_CategoriaProfissional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_CategoriaProfissional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_CategoriaProfissional, value)
        End Set
    End Property

    <XmlAttribute("Categoria")> _
    Public Property Categoria() As String
        Get
            Return GetColumnValue(Of String)(Columns.Categoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Categoria, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_CategoriaProfissional As String = "Pk_CategoriaProfissional"
        Public Shared Categoria As String = "Categoria"
    End Structure

#End Region

End Class
End Namespace
