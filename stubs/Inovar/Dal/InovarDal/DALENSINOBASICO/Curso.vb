' Stands in for the school-management suite's generated data class Curso (table C_Curso).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALENSINOBASICO
<Serializable()> _
Public Class Curso
    Inherits ActiveRecord(Of Curso)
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

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("C_Curso", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkCurso As New TableSchema.TableColumn(schema)
            colvarPkCurso.ColumnName = "Pk_Curso"
            colvarPkCurso.DataType = DbType.Int32
            colvarPkCurso.MaxLength = 0
            colvarPkCurso.AutoIncrement = True
            colvarPkCurso.IsNullable = False
            colvarPkCurso.IsPrimaryKey = True
            colvarPkCurso.IsForeignKey = False
            colvarPkCurso.IsReadOnly = False
            schema.Columns.Add(colvarPkCurso)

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

            Dim colvarFkNivelEnsino As New TableSchema.TableColumn(schema)
            colvarFkNivelEnsino.ColumnName = "Fk_NivelEnsino"
            colvarFkNivelEnsino.DataType = DbType.Int32
            colvarFkNivelEnsino.MaxLength = 0
            colvarFkNivelEnsino.AutoIncrement = False
            colvarFkNivelEnsino.IsNullable = False
            colvarFkNivelEnsino.IsPrimaryKey = False
            colvarFkNivelEnsino.IsForeignKey = False
            colvarFkNivelEnsino.IsReadOnly = False
            schema.Columns.Add(colvarFkNivelEnsino)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_Curso", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Curso")> _
    Public Property Pk_Curso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Curso)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Curso, value)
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

    <XmlAttribute("Fk_NivelEnsino")> _
    Public Property Fk_NivelEnsino() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_NivelEnsino)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NivelEnsino, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Curso As String = "Pk_Curso"
        Public Shared Nome As String = "Nome"
        Public Shared Fk_NivelEnsino As String = "Fk_NivelEnsino"
    End Structure

#End Region

End Class
End Namespace
