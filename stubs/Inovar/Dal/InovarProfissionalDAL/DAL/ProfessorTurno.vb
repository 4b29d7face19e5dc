' Stands in for the school-management suite's generated data class ProfessorTurno (table M_ProfessorTurno).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class ProfessorTurno
    Inherits ActiveRecord(Of ProfessorTurno)
    ''' <summary>
    ''' Only the parameterless constructor is present, so every instance starts as a new record. A
    ''' SubSonic-generated table class also offers constructors that load a row by key or by a
    ''' column value, and this stub lacks them along with a collection class for this table.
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
            Dim schema As New TableSchema.Table("M_ProfessorTurno", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProfessorTurno As New TableSchema.TableColumn(schema)
            colvarPkProfessorTurno.ColumnName = "Pk_ProfessorTurno"
            colvarPkProfessorTurno.DataType = DbType.Int32
            colvarPkProfessorTurno.MaxLength = 0
            colvarPkProfessorTurno.AutoIncrement = True
            colvarPkProfessorTurno.IsNullable = False
            colvarPkProfessorTurno.IsPrimaryKey = True
            colvarPkProfessorTurno.IsForeignKey = False
            colvarPkProfessorTurno.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessorTurno)

            Dim colvarFkOfertaTurno As New TableSchema.TableColumn(schema)
            colvarFkOfertaTurno.ColumnName = "Fk_OfertaTurno"
            colvarFkOfertaTurno.DataType = DbType.Int32
            colvarFkOfertaTurno.MaxLength = 0
            colvarFkOfertaTurno.AutoIncrement = False
            colvarFkOfertaTurno.IsNullable = False
            colvarFkOfertaTurno.IsPrimaryKey = False
            colvarFkOfertaTurno.IsForeignKey = False
            colvarFkOfertaTurno.IsReadOnly = False
            schema.Columns.Add(colvarFkOfertaTurno)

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
            DataService.Providers("SubSonicProviderProfissional").AddSchema("M_ProfessorTurno", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_ProfessorTurno")> _
    Public Property Pk_ProfessorTurno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorTurno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorTurno, value)
        End Set
    End Property

    <XmlAttribute("Fk_OfertaTurno")> _
    Public Property Fk_OfertaTurno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_OfertaTurno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaTurno, value)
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
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ProfessorTurno As String = "Pk_ProfessorTurno"
        Public Shared Fk_OfertaTurno As String = "Fk_OfertaTurno"
        Public Shared Fk_Professor As String = "Fk_Professor"
    End Structure

#End Region

End Class
End Namespace
