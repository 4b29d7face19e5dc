' Stands in for the school-management suite's generated data class MatrizCurricular (table C_MatrizCurricular).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class MatrizCurricularCollection
    Inherits ActiveList(Of MatrizCurricular, MatrizCurricularCollection)
End Class

<Serializable()> _
Public Class MatrizCurricular
    Inherits ActiveRecord(Of MatrizCurricular)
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
            Dim schema As New TableSchema.Table("C_MatrizCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMatrizCurricular As New TableSchema.TableColumn(schema)
            colvarPkMatrizCurricular.ColumnName = "Pk_MatrizCurricular"
            colvarPkMatrizCurricular.DataType = DbType.Int32
            colvarPkMatrizCurricular.MaxLength = 0
            colvarPkMatrizCurricular.AutoIncrement = True
            colvarPkMatrizCurricular.IsNullable = False
            colvarPkMatrizCurricular.IsPrimaryKey = True
            colvarPkMatrizCurricular.IsForeignKey = False
            colvarPkMatrizCurricular.IsReadOnly = False
            schema.Columns.Add(colvarPkMatrizCurricular)

            Dim colvarFkCurso As New TableSchema.TableColumn(schema)
            colvarFkCurso.ColumnName = "Fk_Curso"
            colvarFkCurso.DataType = DbType.Int32
            colvarFkCurso.MaxLength = 0
            colvarFkCurso.AutoIncrement = False
            colvarFkCurso.IsNullable = False
            colvarFkCurso.IsPrimaryKey = False
            colvarFkCurso.IsForeignKey = False
            colvarFkCurso.IsReadOnly = False
            schema.Columns.Add(colvarFkCurso)

            Dim colvarFkComponenteFormacao As New TableSchema.TableColumn(schema)
            colvarFkComponenteFormacao.ColumnName = "Fk_ComponenteFormacao"
            colvarFkComponenteFormacao.DataType = DbType.Int32
            colvarFkComponenteFormacao.MaxLength = 0
            colvarFkComponenteFormacao.AutoIncrement = False
            colvarFkComponenteFormacao.IsNullable = False
            colvarFkComponenteFormacao.IsPrimaryKey = False
            colvarFkComponenteFormacao.IsForeignKey = False
            colvarFkComponenteFormacao.IsReadOnly = False
            schema.Columns.Add(colvarFkComponenteFormacao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("C_MatrizCurricular", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_MatrizCurricular")> _
    Public Property Pk_MatrizCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MatrizCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MatrizCurricular, value)
        End Set
    End Property

    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Curso)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property

    <XmlAttribute("Fk_ComponenteFormacao")> _
    Public Property Fk_ComponenteFormacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ComponenteFormacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ComponenteFormacao, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MatrizCurricular As String = "Pk_MatrizCurricular"
        Public Shared Fk_Curso As String = "Fk_Curso"
        Public Shared Fk_ComponenteFormacao As String = "Fk_ComponenteFormacao"
    End Structure

#End Region

End Class
End Namespace
