' Stands in for the school-management suite's generated data class OfertaTurno (table M_OfertaTurno).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class OfertaTurno
    Inherits ActiveRecord(Of OfertaTurno)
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
            Dim schema As New TableSchema.Table("M_OfertaTurno", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkOfertaTurno As New TableSchema.TableColumn(schema)
            colvarPkOfertaTurno.ColumnName = "Pk_OfertaTurno"
            colvarPkOfertaTurno.DataType = DbType.Int32
            colvarPkOfertaTurno.MaxLength = 0
            colvarPkOfertaTurno.AutoIncrement = True
            colvarPkOfertaTurno.IsNullable = False
            colvarPkOfertaTurno.IsPrimaryKey = True
            colvarPkOfertaTurno.IsForeignKey = False
            colvarPkOfertaTurno.IsReadOnly = False
            schema.Columns.Add(colvarPkOfertaTurno)

            Dim colvarFkOfertaCurricular As New TableSchema.TableColumn(schema)
            colvarFkOfertaCurricular.ColumnName = "Fk_OfertaCurricular"
            colvarFkOfertaCurricular.DataType = DbType.Int32
            colvarFkOfertaCurricular.MaxLength = 0
            colvarFkOfertaCurricular.AutoIncrement = False
            colvarFkOfertaCurricular.IsNullable = False
            colvarFkOfertaCurricular.IsPrimaryKey = False
            colvarFkOfertaCurricular.IsForeignKey = False
            colvarFkOfertaCurricular.IsReadOnly = False
            schema.Columns.Add(colvarFkOfertaCurricular)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("M_OfertaTurno", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_OfertaTurno")> _
    Public Property Pk_OfertaTurno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OfertaTurno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_OfertaTurno, value)
        End Set
    End Property

    <XmlAttribute("Fk_OfertaCurricular")> _
    Public Property Fk_OfertaCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_OfertaCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_OfertaCurricular, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_OfertaTurno As String = "Pk_OfertaTurno"
        Public Shared Fk_OfertaCurricular As String = "Fk_OfertaCurricular"
    End Structure

#End Region

End Class
End Namespace
