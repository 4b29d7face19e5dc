' Stands in for the school-management suite's generated data class ComponenteFormacao (table C_ComponenteFormacao).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class ComponenteFormacao
    Inherits ActiveRecord(Of ComponenteFormacao)
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("C_ComponenteFormacao", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkComponenteFormacao As New TableSchema.TableColumn(schema)
            colvarPkComponenteFormacao.ColumnName = "Pk_ComponenteFormacao"
            colvarPkComponenteFormacao.DataType = DbType.Int32
            colvarPkComponenteFormacao.MaxLength = 0
            colvarPkComponenteFormacao.AutoIncrement = True
            colvarPkComponenteFormacao.IsNullable = False
            colvarPkComponenteFormacao.IsPrimaryKey = True
            colvarPkComponenteFormacao.IsForeignKey = False
            colvarPkComponenteFormacao.IsReadOnly = False
            schema.Columns.Add(colvarPkComponenteFormacao)

            Dim colvarNome As New TableSchema.TableColumn(schema)
            colvarNome.ColumnName = "Nome"
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            schema.Columns.Add(colvarNome)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("C_ComponenteFormacao", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ComponenteFormacao")> _
    Public Property Pk_ComponenteFormacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ComponenteFormacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ComponenteFormacao, value)
        End Set
    End Property

    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ComponenteFormacao As String = "Pk_ComponenteFormacao"
        Public Shared Nome As String = "Nome"
    End Structure

#End Region

End Class
End Namespace
