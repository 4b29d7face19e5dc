' Stands in for the school-management suite's generated data class ProfessorUfcd (table M_ProfessorUfcd).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class ProfessorUfcd
    Inherits ActiveRecord(Of ProfessorUfcd)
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
            Dim schema As New TableSchema.Table("M_ProfessorUfcd", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProfessorUfcd As New TableSchema.TableColumn(schema)
            colvarPkProfessorUfcd.ColumnName = "Pk_ProfessorUfcd"
            colvarPkProfessorUfcd.DataType = DbType.Int32
            colvarPkProfessorUfcd.MaxLength = 0
            colvarPkProfessorUfcd.AutoIncrement = True
            colvarPkProfessorUfcd.IsNullable = False
            colvarPkProfessorUfcd.IsPrimaryKey = True
            colvarPkProfessorUfcd.IsForeignKey = False
            colvarPkProfessorUfcd.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessorUfcd)

            Dim colvarFkModuloUfcdTurma As New TableSchema.TableColumn(schema)
            colvarFkModuloUfcdTurma.ColumnName = "Fk_ModuloUfcdTurma"
            colvarFkModuloUfcdTurma.DataType = DbType.Int32
            colvarFkModuloUfcdTurma.MaxLength = 0
            colvarFkModuloUfcdTurma.AutoIncrement = False
            colvarFkModuloUfcdTurma.IsNullable = False
            colvarFkModuloUfcdTurma.IsPrimaryKey = False
            colvarFkModuloUfcdTurma.IsForeignKey = False
            colvarFkModuloUfcdTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkModuloUfcdTurma)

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
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_ProfessorUfcd", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ProfessorUfcd")> _
    Public Property Pk_ProfessorUfcd() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorUfcd)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorUfcd, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloUfcdTurma")> _
    Public Property Fk_ModuloUfcdTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloUfcdTurma, value)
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
    ''' This stub has a static column accessor only for Fk_ModuloUfcdTurma, at index 1. SubSonic's
    ''' generated classes expose one accessor for every column.
    ''' </summary>
    Public Shared ReadOnly Property Fk_ModuloUfcdTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ProfessorUfcd As String = "Pk_ProfessorUfcd"
        Public Shared Fk_ModuloUfcdTurma As String = "Fk_ModuloUfcdTurma"
        Public Shared Fk_Professor As String = "Fk_Professor"
    End Structure

#End Region

End Class
End Namespace
