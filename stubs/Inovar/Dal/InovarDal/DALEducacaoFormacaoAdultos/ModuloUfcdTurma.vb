' Stands in for the school-management suite's generated data class ModuloUfcdTurma (table M_ModuloUfcdTurma).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class ModuloUfcdTurma
    Inherits ActiveRecord(Of ModuloUfcdTurma)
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
            Dim schema As New TableSchema.Table("M_ModuloUfcdTurma", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkModuloUfcdTurma As New TableSchema.TableColumn(schema)
            colvarPkModuloUfcdTurma.ColumnName = "Pk_ModuloUfcdTurma"
            colvarPkModuloUfcdTurma.DataType = DbType.Int32
            colvarPkModuloUfcdTurma.MaxLength = 0
            colvarPkModuloUfcdTurma.AutoIncrement = True
            colvarPkModuloUfcdTurma.IsNullable = False
            colvarPkModuloUfcdTurma.IsPrimaryKey = True
            colvarPkModuloUfcdTurma.IsForeignKey = False
            colvarPkModuloUfcdTurma.IsReadOnly = False
            schema.Columns.Add(colvarPkModuloUfcdTurma)

            Dim colvarFkTurma As New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "Fk_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            colvarFkTurma.IsNullable = False
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

            Dim colvarFkModulo As New TableSchema.TableColumn(schema)
            colvarFkModulo.ColumnName = "Fk_Modulo"
            colvarFkModulo.DataType = DbType.Int32
            colvarFkModulo.MaxLength = 0
            colvarFkModulo.AutoIncrement = False
            colvarFkModulo.IsNullable = False
            colvarFkModulo.IsPrimaryKey = False
            colvarFkModulo.IsForeignKey = False
            colvarFkModulo.IsReadOnly = False
            schema.Columns.Add(colvarFkModulo)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_ModuloUfcdTurma", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ModuloUfcdTurma")> _
    Public Property Pk_ModuloUfcdTurma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ModuloUfcdTurma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ModuloUfcdTurma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    <XmlAttribute("Fk_Modulo")> _
    Public Property Fk_Modulo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Modulo, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These column accessors index Schema.Columns by position, so they depend on the order in
    ''' which GetTableSchema adds the columns: 0 is the key, 1 is Fk_Turma and 2 is Fk_Modulo.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ModuloUfcdTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ModuloUfcdTurma As String = "Pk_ModuloUfcdTurma"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_Modulo As String = "Fk_Modulo"
    End Structure

#End Region

End Class
End Namespace
