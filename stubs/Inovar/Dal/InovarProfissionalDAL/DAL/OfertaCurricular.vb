' Stands in for the school-management suite's generated data class OfertaCurricular (table M_OfertaCurricular).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class OfertaCurricularCollection
    Inherits ActiveList(Of OfertaCurricular, OfertaCurricularCollection)
End Class

<Serializable()> _
Public Class OfertaCurricular
    Inherits ActiveRecord(Of OfertaCurricular)
    ''' <summary>
    ''' Only the parameterless constructor is present, so every instance starts as a new record. A
    ''' SubSonic-generated table class also offers constructors that load a row by key or by a
    ''' column value, and this stub lacks them.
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
            Dim schema As New TableSchema.Table("M_OfertaCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkOfertaCurricular As New TableSchema.TableColumn(schema)
            colvarPkOfertaCurricular.ColumnName = "Pk_OfertaCurricular"
            colvarPkOfertaCurricular.DataType = DbType.Int32
            colvarPkOfertaCurricular.MaxLength = 0
            colvarPkOfertaCurricular.AutoIncrement = True
            colvarPkOfertaCurricular.IsNullable = False
            colvarPkOfertaCurricular.IsPrimaryKey = True
            colvarPkOfertaCurricular.IsForeignKey = False
            colvarPkOfertaCurricular.IsReadOnly = False
            schema.Columns.Add(colvarPkOfertaCurricular)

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

            Dim colvarFkDistribuicaoCurricular As New TableSchema.TableColumn(schema)
            colvarFkDistribuicaoCurricular.ColumnName = "Fk_DistribuicaoCurricular"
            colvarFkDistribuicaoCurricular.DataType = DbType.Int32
            colvarFkDistribuicaoCurricular.MaxLength = 0
            colvarFkDistribuicaoCurricular.AutoIncrement = False
            colvarFkDistribuicaoCurricular.IsNullable = False
            colvarFkDistribuicaoCurricular.IsPrimaryKey = False
            colvarFkDistribuicaoCurricular.IsForeignKey = False
            colvarFkDistribuicaoCurricular.IsReadOnly = False
            schema.Columns.Add(colvarFkDistribuicaoCurricular)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("M_OfertaCurricular", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_OfertaCurricular")> _
    Public Property Pk_OfertaCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OfertaCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_OfertaCurricular, value)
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

    <XmlAttribute("Fk_DistribuicaoCurricular")> _
    Public Property Fk_DistribuicaoCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_DistribuicaoCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_DistribuicaoCurricular, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_OfertaCurricular As String = "Pk_OfertaCurricular"
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared Fk_DistribuicaoCurricular As String = "Fk_DistribuicaoCurricular"
    End Structure

#End Region

End Class
End Namespace
