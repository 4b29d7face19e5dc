' Stands in for the school-management suite's generated data class DistribuicaoCurricular (table C_DistribuicaoCurricular).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class DistribuicaoCurricularCollection
    Inherits ActiveList(Of DistribuicaoCurricular, DistribuicaoCurricularCollection)
End Class

<Serializable()> _
Public Class DistribuicaoCurricular
    Inherits ActiveRecord(Of DistribuicaoCurricular)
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
            Dim schema As New TableSchema.Table("C_DistribuicaoCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDistribuicaoCurricular As New TableSchema.TableColumn(schema)
            colvarPkDistribuicaoCurricular.ColumnName = "Pk_DistribuicaoCurricular"
            colvarPkDistribuicaoCurricular.DataType = DbType.Int32
            colvarPkDistribuicaoCurricular.MaxLength = 0
            colvarPkDistribuicaoCurricular.AutoIncrement = True
            colvarPkDistribuicaoCurricular.IsNullable = False
            colvarPkDistribuicaoCurricular.IsPrimaryKey = True
            colvarPkDistribuicaoCurricular.IsForeignKey = False
            colvarPkDistribuicaoCurricular.IsReadOnly = False
            schema.Columns.Add(colvarPkDistribuicaoCurricular)

            Dim colvarFkMatrizCurricular As New TableSchema.TableColumn(schema)
            colvarFkMatrizCurricular.ColumnName = "Fk_MatrizCurricular"
            colvarFkMatrizCurricular.DataType = DbType.Int32
            colvarFkMatrizCurricular.MaxLength = 0
            colvarFkMatrizCurricular.AutoIncrement = False
            colvarFkMatrizCurricular.IsNullable = False
            colvarFkMatrizCurricular.IsPrimaryKey = False
            colvarFkMatrizCurricular.IsForeignKey = False
            colvarFkMatrizCurricular.IsReadOnly = False
            schema.Columns.Add(colvarFkMatrizCurricular)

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

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("C_DistribuicaoCurricular", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_DistribuicaoCurricular")> _
    Public Property Pk_DistribuicaoCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DistribuicaoCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DistribuicaoCurricular, value)
        End Set
    End Property

    <XmlAttribute("Fk_MatrizCurricular")> _
    Public Property Fk_MatrizCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_MatrizCurricular)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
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

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_DistribuicaoCurricular As String = "Pk_DistribuicaoCurricular"
        Public Shared Fk_MatrizCurricular As String = "Fk_MatrizCurricular"
        Public Shared Fk_Disciplina As String = "Fk_Disciplina"
    End Structure

#End Region

End Class
End Namespace
