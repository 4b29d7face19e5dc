' Stands in for the school-management suite's generated data class LinhaMatricula (table M_LinhaMatricula).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class LinhaMatricula
    Inherits ActiveRecord(Of LinhaMatricula)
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
            Dim schema As New TableSchema.Table("M_LinhaMatricula", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLinhaMatricula As New TableSchema.TableColumn(schema)
            colvarPkLinhaMatricula.ColumnName = "Pk_LinhaMatricula"
            colvarPkLinhaMatricula.DataType = DbType.Int32
            colvarPkLinhaMatricula.MaxLength = 0
            colvarPkLinhaMatricula.AutoIncrement = True
            colvarPkLinhaMatricula.IsNullable = False
            colvarPkLinhaMatricula.IsPrimaryKey = True
            colvarPkLinhaMatricula.IsForeignKey = False
            colvarPkLinhaMatricula.IsReadOnly = False
            schema.Columns.Add(colvarPkLinhaMatricula)

            Dim colvarFkMatricula As New TableSchema.TableColumn(schema)
            colvarFkMatricula.ColumnName = "Fk_Matricula"
            colvarFkMatricula.DataType = DbType.Int32
            colvarFkMatricula.MaxLength = 0
            colvarFkMatricula.AutoIncrement = False
            colvarFkMatricula.IsNullable = False
            colvarFkMatricula.IsPrimaryKey = False
            colvarFkMatricula.IsForeignKey = False
            colvarFkMatricula.IsReadOnly = False
            schema.Columns.Add(colvarFkMatricula)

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

            Dim colvarFkSituacaoMatricula As New TableSchema.TableColumn(schema)
            colvarFkSituacaoMatricula.ColumnName = "Fk_SituacaoMatricula"
            colvarFkSituacaoMatricula.DataType = DbType.Int32
            colvarFkSituacaoMatricula.MaxLength = 0
            colvarFkSituacaoMatricula.AutoIncrement = False
            colvarFkSituacaoMatricula.IsNullable = False
            colvarFkSituacaoMatricula.IsPrimaryKey = False
            colvarFkSituacaoMatricula.IsForeignKey = False
            colvarFkSituacaoMatricula.IsReadOnly = False
            schema.Columns.Add(colvarFkSituacaoMatricula)

            Dim colvarDataSituacao As New TableSchema.TableColumn(schema)
            colvarDataSituacao.ColumnName = "DataSituacao"
            colvarDataSituacao.DataType = DbType.DateTime
            colvarDataSituacao.MaxLength = 0
            colvarDataSituacao.AutoIncrement = False
            colvarDataSituacao.IsNullable = False
            colvarDataSituacao.IsPrimaryKey = False
            colvarDataSituacao.IsForeignKey = False
            colvarDataSituacao.IsReadOnly = False
            schema.Columns.Add(colvarDataSituacao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("M_LinhaMatricula", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_LinhaMatricula")> _
    Public Property Pk_LinhaMatricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LinhaMatricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LinhaMatricula, value)
        End Set
    End Property

    <XmlAttribute("Fk_Matricula")> _
    Public Property Fk_Matricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Matricula, value)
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

    <XmlAttribute("Fk_SituacaoMatricula")> _
    Public Property Fk_SituacaoMatricula() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_SituacaoMatricula)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_SituacaoMatricula, value)
        End Set
    End Property

    <XmlAttribute("DataSituacao")> _
    Public Property DataSituacao() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.DataSituacao)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSituacao, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_LinhaMatricula As String = "Pk_LinhaMatricula"
        Public Shared Fk_Matricula As String = "Fk_Matricula"
        Public Shared Fk_OfertaTurno As String = "Fk_OfertaTurno"
        Public Shared Fk_SituacaoMatricula As String = "Fk_SituacaoMatricula"
        Public Shared DataSituacao As String = "DataSituacao"
    End Structure

#End Region

End Class
End Namespace
