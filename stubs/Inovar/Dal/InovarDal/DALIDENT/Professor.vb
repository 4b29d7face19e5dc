' Stands in for the school-management suite's generated data class Professor (table I_Professor).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIDENT
<Serializable()> _
Public Class ProfessorCollection
    Inherits ActiveList(Of Professor, ProfessorCollection)
End Class

''' <summary>
''' Unlike a class made from SubSonic's standard record template, this stub has no shared Schema
''' property, no FetchByID, Insert or Update helpers, and no constructor that loads by a column name
''' and value; only the default and key constructors and the six column properties exist.
''' </summary>
<Serializable()> _
Public Class Professor
    Inherits ActiveRecord(Of Professor)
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

    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("I_Professor", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProfessor As New TableSchema.TableColumn(schema)
            colvarPkProfessor.ColumnName = "Pk_Professor"
            colvarPkProfessor.DataType = DbType.Int32
            colvarPkProfessor.MaxLength = 0
            colvarPkProfessor.AutoIncrement = True
            colvarPkProfessor.IsNullable = False
            colvarPkProfessor.IsPrimaryKey = True
            colvarPkProfessor.IsForeignKey = False
            colvarPkProfessor.IsReadOnly = False
            schema.Columns.Add(colvarPkProfessor)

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

            Dim colvarNumeroContribuinte As New TableSchema.TableColumn(schema)
            colvarNumeroContribuinte.ColumnName = "NumeroContribuinte"
            colvarNumeroContribuinte.DataType = DbType.AnsiString
            colvarNumeroContribuinte.MaxLength = 255
            colvarNumeroContribuinte.AutoIncrement = False
            colvarNumeroContribuinte.IsNullable = True
            colvarNumeroContribuinte.IsPrimaryKey = False
            colvarNumeroContribuinte.IsForeignKey = False
            colvarNumeroContribuinte.IsReadOnly = False
            schema.Columns.Add(colvarNumeroContribuinte)

            Dim colvarNumID As New TableSchema.TableColumn(schema)
            colvarNumID.ColumnName = "NumID"
            colvarNumID.DataType = DbType.AnsiString
            colvarNumID.MaxLength = 255
            colvarNumID.AutoIncrement = False
            colvarNumID.IsNullable = True
            colvarNumID.IsPrimaryKey = False
            colvarNumID.IsForeignKey = False
            colvarNumID.IsReadOnly = False
            schema.Columns.Add(colvarNumID)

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

            Dim colvarTelefone As New TableSchema.TableColumn(schema)
            colvarTelefone.ColumnName = "Telefone"
            colvarTelefone.DataType = DbType.AnsiString
            colvarTelefone.MaxLength = 255
            colvarTelefone.AutoIncrement = False
            colvarTelefone.IsNullable = True
            colvarTelefone.IsPrimaryKey = False
            colvarTelefone.IsForeignKey = False
            colvarTelefone.IsReadOnly = False
            schema.Columns.Add(colvarTelefone)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_Professor", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Professor")> _
    Public Property Pk_Professor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Professor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Professor, value)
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

    <XmlAttribute("NumeroContribuinte")> _
    Public Property NumeroContribuinte() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroContribuinte)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroContribuinte, value)
        End Set
    End Property

    <XmlAttribute("NumID")> _
    Public Property NumID() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumID)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumID, value)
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

    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Professor As String = "Pk_Professor"
        Public Shared Nome As String = "Nome"
        Public Shared NumeroContribuinte As String = "NumeroContribuinte"
        Public Shared NumID As String = "NumID"
        Public Shared Email As String = "Email"
        Public Shared Telefone As String = "Telefone"
    End Structure

#End Region

End Class
End Namespace
