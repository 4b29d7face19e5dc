' Stands in for the school-management suite's generated data class Turma (table M_Turma).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALEducacaoFormacaoAdultos
<Serializable()> _
Public Class Turma
    Inherits ActiveRecord(Of Turma)
    ''' <summary>
    ''' Turma is the only stub here that also loads by key, through the keyID constructor.
    ''' SubSonic's generated classes further offer constructors that take a useDatabaseDefaults flag
    ''' or a column name and value, and this stub does not have those.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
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
            Dim schema As New TableSchema.Table("M_Turma", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkTurma As New TableSchema.TableColumn(schema)
            colvarPkTurma.ColumnName = "Pk_Turma"
            colvarPkTurma.DataType = DbType.Int32
            colvarPkTurma.MaxLength = 0
            colvarPkTurma.AutoIncrement = True
            colvarPkTurma.IsNullable = False
            colvarPkTurma.IsPrimaryKey = True
            colvarPkTurma.IsForeignKey = False
            colvarPkTurma.IsReadOnly = False
            schema.Columns.Add(colvarPkTurma)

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

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 255
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarInicio As New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            colvarInicio.DataType = DbType.DateTime
            colvarInicio.MaxLength = 0
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = False
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schema.Columns.Add(colvarInicio)

            Dim colvarFim As New TableSchema.TableColumn(schema)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.DateTime
            colvarFim.MaxLength = 0
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = False
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schema.Columns.Add(colvarFim)

            Dim colvarCodigoReferenciaUFCD As New TableSchema.TableColumn(schema)
            colvarCodigoReferenciaUFCD.ColumnName = "CodigoReferenciaUFCD"
            colvarCodigoReferenciaUFCD.DataType = DbType.Int32
            colvarCodigoReferenciaUFCD.MaxLength = 0
            colvarCodigoReferenciaUFCD.AutoIncrement = False
            colvarCodigoReferenciaUFCD.IsNullable = False
            colvarCodigoReferenciaUFCD.IsPrimaryKey = False
            colvarCodigoReferenciaUFCD.IsForeignKey = False
            colvarCodigoReferenciaUFCD.IsReadOnly = False
            schema.Columns.Add(colvarCodigoReferenciaUFCD)

            Dim colvarFinanciamento As New TableSchema.TableColumn(schema)
            colvarFinanciamento.ColumnName = "Financiamento"
            colvarFinanciamento.DataType = DbType.Int32
            colvarFinanciamento.MaxLength = 0
            colvarFinanciamento.AutoIncrement = False
            colvarFinanciamento.IsNullable = False
            colvarFinanciamento.IsPrimaryKey = False
            colvarFinanciamento.IsForeignKey = False
            colvarFinanciamento.IsReadOnly = False
            schema.Columns.Add(colvarFinanciamento)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema("M_Turma", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Turma")> _
    Public Property Pk_Turma() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Turma)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Turma, value)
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

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Inicio")> _
    Public Property Inicio() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Inicio)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    <XmlAttribute("Fim")> _
    Public Property Fim() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Fim)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Fim, value)
        End Set
    End Property

    <XmlAttribute("CodigoReferenciaUFCD")> _
    Public Property CodigoReferenciaUFCD() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.CodigoReferenciaUFCD)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoReferenciaUFCD, value)
        End Set
    End Property

    <XmlAttribute("Financiamento")> _
    Public Property Financiamento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Financiamento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Financiamento, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' This stub has a static column accessor only for the key, at index 0. SubSonic's generated
    ''' classes expose one accessor for every column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Turma As String = "Pk_Turma"
        Public Shared Nome As String = "Nome"
        Public Shared Designacao As String = "Designacao"
        Public Shared Inicio As String = "Inicio"
        Public Shared Fim As String = "Fim"
        Public Shared CodigoReferenciaUFCD As String = "CodigoReferenciaUFCD"
        Public Shared Financiamento As String = "Financiamento"
    End Structure

#End Region

End Class
End Namespace
