' Stands in for the school-management suite's generated data class ProfessorModulo (table M_ProfessorModulo).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class ProfessorModulo
    Inherits ActiveRecord(Of ProfessorModulo)
    ''' <summary>
    ''' The only constructor in this stub makes a new, unsaved record. SubSonic's generated classes
    ''' also have constructors that load a row by key or by a column value.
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
            Dim schema As New TableSchema.Table("M_ProfessorModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProfessorModulo As New TableSchema.TableColumn(schema)
            colvarPkProfessorModulo.ColumnName = "Pk_ProfessorModulo"
            colvarPkProfessorModulo.DataType = DbType.Int32
            colvarPkProfessorModulo.MaxLength = 0
            colvarPkProfessorModulo.AutoIncrement = True
            colvarPkProfessorModulo.IsNullable = False
            colvarPkProfessorModulo.IsPrimaryKey = True
            colvarPkProfessorModulo.IsForeignKey = False
            colvarPkProfessorModulo.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessorModulo)

            Dim colvarFkModuloTurma As New TableSchema.TableColumn(schema)
            colvarFkModuloTurma.ColumnName = "Fk_ModuloTurma"
            colvarFkModuloTurma.DataType = DbType.Int32
            colvarFkModuloTurma.MaxLength = 0
            colvarFkModuloTurma.AutoIncrement = False
            colvarFkModuloTurma.IsNullable = False
            colvarFkModuloTurma.IsPrimaryKey = False
            colvarFkModuloTurma.IsForeignKey = False
            colvarFkModuloTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkModuloTurma)

            Dim colvarFkProfessor As New TableSchema.TableColumn(schema)
            colvarFkProfessor.ColumnName = "Fk_Professor"
            colvarFkProfessor.DataType = DbType.Int32
            colvarFkProfessor.MaxLength = 0
            colvarFkProfessor.AutoIncrement = False
            colvarFkProfessor.IsNullable = False
            colvarFkProfessor.IsPrimaryKey = False
            colvarFkProfessor.IsForeignKey = False
            colvarFkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarFkProfessor)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_ProfessorModulo", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ProfessorModulo")> _
    Public Property Pk_ProfessorModulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorModulo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorModulo, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloTurma")> _
    Public Property Fk_ModuloTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloTurma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Professor")> _
    Public Property Fk_Professor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' This stub has a static column accessor only for Fk_ModuloTurma, at index 1. SubSonic's
    ''' generated classes expose one accessor for every column.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ModuloTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ProfessorModulo As String = "Pk_ProfessorModulo"
        Public Shared Fk_ModuloTurma As String = "Fk_ModuloTurma"
        Public Shared Fk_Professor As String = "Fk_Professor"
    End Structure

#End Region

End Class
End Namespace
