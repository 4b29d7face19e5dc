' Stands in for the school-management suite's generated data class Modulo (table C_Modulo).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class Modulo
    Inherits ActiveRecord(Of Modulo)
    ''' <summary>
    ''' Unlike the SubSonic-generated class, this stub has no constructor that takes a key, so a row
    ''' cannot be loaded at construction here.
    ''' </summary>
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
            Dim schema As New TableSchema.Table("C_Modulo", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkModulo As New TableSchema.TableColumn(schema)
            colvarPkModulo.ColumnName = "Pk_Modulo"
            colvarPkModulo.DataType = DbType.Int32
            colvarPkModulo.MaxLength = 0
            colvarPkModulo.AutoIncrement = True
            colvarPkModulo.IsNullable = False
            colvarPkModulo.IsPrimaryKey = True
            colvarPkModulo.IsForeignKey = False
            colvarPkModulo.IsReadOnly = False
            schema.Columns.Add(colvarPkModulo)

            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "Fk_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = False
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarFkDisciplina)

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
            DataService.Providers("SubSonicProviderEFA").AddSchema("C_Modulo", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Modulo")> _
    Public Property Pk_Modulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Modulo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Modulo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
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
    Public Shared ReadOnly Property Pk_ModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Modulo As String = "Pk_Modulo"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
        Public Shared Nome As String = "Nome"
    End Structure

#End Region

End Class
End Namespace
