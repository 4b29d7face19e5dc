' Stands in for the school-management suite's generated data class Disciplina (table C_Disciplina).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class Disciplina
    Inherits ActiveRecord(Of Disciplina)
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
            Dim schema As New TableSchema.Table("C_Disciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDisciplina As New TableSchema.TableColumn(schema)
            colvarPkDisciplina.ColumnName = "Pk_Disciplina"
            colvarPkDisciplina.DataType = DbType.Int32
            colvarPkDisciplina.MaxLength = 0
            colvarPkDisciplina.AutoIncrement = True
            colvarPkDisciplina.IsNullable = False
            colvarPkDisciplina.IsPrimaryKey = True
            colvarPkDisciplina.IsForeignKey = False
            colvarPkDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarPkDisciplina)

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
            DataService.Providers("SubSonicProviderEFA").AddSchema("C_Disciplina", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Disciplina")> _
    Public Property Pk_Disciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Disciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Disciplina, value)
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
    Public Shared ReadOnly Property Pk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Disciplina As String = "Pk_Disciplina"
        Public Shared Nome As String = "Nome"
    End Structure

#End Region

End Class
End Namespace
