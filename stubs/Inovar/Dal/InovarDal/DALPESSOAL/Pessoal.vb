' Stands in for the school-management suite's generated data class Pessoal (table Pessoal).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALPESSOAL
<Serializable()> _
Public Class PessoalCollection
    Inherits ActiveList(Of Pessoal, PessoalCollection)
End Class

<Serializable()> _
Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)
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

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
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
            Dim schema As New TableSchema.Table("Pessoal", TableType.Table, DataService.GetInstance("SubSonicProviderPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkPessoal As New TableSchema.TableColumn(schema)
            colvarPkPessoal.ColumnName = "Pk_Pessoal"
            colvarPkPessoal.DataType = DbType.Int32
            colvarPkPessoal.MaxLength = 0
            colvarPkPessoal.AutoIncrement = True
            colvarPkPessoal.IsNullable = False
            colvarPkPessoal.IsPrimaryKey = True
            colvarPkPessoal.IsForeignKey = False
            colvarPkPessoal.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoal)

            Dim colvarNumproc As New TableSchema.TableColumn(schema)
            colvarNumproc.ColumnName = "Numproc"
            colvarNumproc.DataType = DbType.Int32
            colvarNumproc.MaxLength = 0
            colvarNumproc.AutoIncrement = False
            colvarNumproc.IsNullable = False
            colvarNumproc.IsPrimaryKey = False
            colvarNumproc.IsForeignKey = False
            colvarNumproc.IsReadOnly = False
            schema.Columns.Add(colvarNumproc)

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

            Dim colvarCf As New TableSchema.TableColumn(schema)
            colvarCf.ColumnName = "Cf"
            colvarCf.DataType = DbType.Int32
            colvarCf.MaxLength = 0
            colvarCf.AutoIncrement = False
            colvarCf.IsNullable = False
            colvarCf.IsPrimaryKey = False
            colvarCf.IsForeignKey = False
            colvarCf.IsReadOnly = False
            schema.Columns.Add(colvarCf)

            Dim colvarNumeroIdentificacao As New TableSchema.TableColumn(schema)
            colvarNumeroIdentificacao.ColumnName = "NumeroIdentificacao"
            colvarNumeroIdentificacao.DataType = DbType.AnsiString
            colvarNumeroIdentificacao.MaxLength = 255
            colvarNumeroIdentificacao.AutoIncrement = False
            colvarNumeroIdentificacao.IsNullable = True
            colvarNumeroIdentificacao.IsPrimaryKey = False
            colvarNumeroIdentificacao.IsForeignKey = False
            colvarNumeroIdentificacao.IsReadOnly = False
            schema.Columns.Add(colvarNumeroIdentificacao)

            Dim colvarDocente As New TableSchema.TableColumn(schema)
            colvarDocente.ColumnName = "Docente"
            colvarDocente.DataType = DbType.AnsiString
            colvarDocente.MaxLength = 255
            colvarDocente.AutoIncrement = False
            colvarDocente.IsNullable = True
            colvarDocente.IsPrimaryKey = False
            colvarDocente.IsForeignKey = False
            colvarDocente.IsReadOnly = False
            schema.Columns.Add(colvarDocente)

            Dim colvarIdCategoria As New TableSchema.TableColumn(schema)
            colvarIdCategoria.ColumnName = "Id_Categoria"
            colvarIdCategoria.DataType = DbType.Int32
            colvarIdCategoria.MaxLength = 0
            colvarIdCategoria.AutoIncrement = False
            colvarIdCategoria.IsNullable = False
            colvarIdCategoria.IsPrimaryKey = False
            colvarIdCategoria.IsForeignKey = False
            colvarIdCategoria.IsReadOnly = False
            schema.Columns.Add(colvarIdCategoria)

            Dim colvarMorada As New TableSchema.TableColumn(schema)
            colvarMorada.ColumnName = "Morada"
            colvarMorada.DataType = DbType.AnsiString
            colvarMorada.MaxLength = 255
            colvarMorada.AutoIncrement = False
            colvarMorada.IsNullable = True
            colvarMorada.IsPrimaryKey = False
            colvarMorada.IsForeignKey = False
            colvarMorada.IsReadOnly = False
            schema.Columns.Add(colvarMorada)

            Dim colvarIdCodPostal As New TableSchema.TableColumn(schema)
            colvarIdCodPostal.ColumnName = "Id_CodPostal"
            colvarIdCodPostal.DataType = DbType.Int32
            colvarIdCodPostal.MaxLength = 0
            colvarIdCodPostal.AutoIncrement = False
            colvarIdCodPostal.IsNullable = False
            colvarIdCodPostal.IsPrimaryKey = False
            colvarIdCodPostal.IsForeignKey = False
            colvarIdCodPostal.IsReadOnly = False
            schema.Columns.Add(colvarIdCodPostal)

            Dim colvarEmail As New TableSchema.TableColumn(schema)
            colvarEmail.ColumnName = "Email"
            colvarEmail.DataType = DbType.AnsiString
            colvarEmail.MaxLength = 255
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False
            schema.Columns.Add(colvarEmail)

            Dim colvarTelemovel As New TableSchema.TableColumn(schema)
            colvarTelemovel.ColumnName = "Telemovel"
            colvarTelemovel.DataType = DbType.AnsiString
            colvarTelemovel.MaxLength = 255
            colvarTelemovel.AutoIncrement = False
            colvarTelemovel.IsNullable = True
            colvarTelemovel.IsPrimaryKey = False
            colvarTelemovel.IsForeignKey = False
            colvarTelemovel.IsReadOnly = False
            schema.Columns.Add(colvarTelemovel)

            Dim colvarDeleted As New TableSchema.TableColumn(schema)
            colvarDeleted.ColumnName = "Deleted"
            colvarDeleted.DataType = DbType.Boolean
            colvarDeleted.MaxLength = 0
            colvarDeleted.AutoIncrement = False
            colvarDeleted.IsNullable = False
            colvarDeleted.IsPrimaryKey = False
            colvarDeleted.IsForeignKey = False
            colvarDeleted.IsReadOnly = False
            schema.Columns.Add(colvarDeleted)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderPessoal").AddSchema("Pessoal", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Pessoal")> _
    Public Property Pk_Pessoal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Pessoal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Pessoal, value)
        End Set
    End Property

    <XmlAttribute("Numproc")> _
    Public Property Numproc() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Numproc)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Numproc, value)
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

    <XmlAttribute("Cf")> _
    Public Property Cf() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Cf)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Cf, value)
        End Set
    End Property

    <XmlAttribute("NumeroIdentificacao")> _
    Public Property NumeroIdentificacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroIdentificacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroIdentificacao, value)
        End Set
    End Property

    <XmlAttribute("Docente")> _
    Public Property Docente() As String
        Get
            Return GetColumnValue(Of String)(Columns.Docente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Docente, value)
        End Set
    End Property

    <XmlAttribute("Id_Categoria")> _
    Public Property Id_Categoria() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_Categoria)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Categoria, value)
        End Set
    End Property

    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property

    <XmlAttribute("Id_CodPostal")> _
    Public Property Id_CodPostal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_CodPostal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_CodPostal, value)
        End Set
    End Property

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property

    <XmlAttribute("Deleted")> _
    Public Property Deleted() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.Deleted)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Deleted, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Pessoal As String = "Pk_Pessoal"
        Public Shared Numproc As String = "Numproc"
        Public Shared Nome As String = "Nome"
        Public Shared Cf As String = "Cf"
        Public Shared NumeroIdentificacao As String = "NumeroIdentificacao"
        Public Shared Docente As String = "Docente"
        Public Shared Id_Categoria As String = "Id_Categoria"
        Public Shared Morada As String = "Morada"
        Public Shared Id_CodPostal As String = "Id_CodPostal"
        Public Shared Email As String = "Email"
        Public Shared Telemovel As String = "Telemovel"
        Public Shared Deleted As String = "Deleted"
    End Structure

#End Region

End Class
End Namespace
