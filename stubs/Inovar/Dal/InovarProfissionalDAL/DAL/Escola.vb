' Stands in for the school-management suite's generated data class Escola (table Escola).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarProfissionalDAL.DAL
<Serializable()> _
Public Class Escola
    Inherits ActiveRecord(Of Escola)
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
            Dim schema As New TableSchema.Table("Escola", TableType.Table, DataService.GetInstance("SubSonicProviderProfissional"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkEscola As New TableSchema.TableColumn(schema)
            colvarPkEscola.ColumnName = "Pk_Escola"
            colvarPkEscola.DataType = DbType.Int32
            colvarPkEscola.MaxLength = 0
            colvarPkEscola.AutoIncrement = True
            colvarPkEscola.IsNullable = False
            colvarPkEscola.IsPrimaryKey = True
            colvarPkEscola.IsForeignKey = False
            colvarPkEscola.IsReadOnly = False
            schema.Columns.Add(colvarPkEscola)

            Dim colvarCodigoEscola As New TableSchema.TableColumn(schema)
            colvarCodigoEscola.ColumnName = "CodigoEscola"
            colvarCodigoEscola.DataType = DbType.Int32
            colvarCodigoEscola.MaxLength = 0
            colvarCodigoEscola.AutoIncrement = False
            colvarCodigoEscola.IsNullable = False
            colvarCodigoEscola.IsPrimaryKey = False
            colvarCodigoEscola.IsForeignKey = False
            colvarCodigoEscola.IsReadOnly = False
            schema.Columns.Add(colvarCodigoEscola)

            Dim colvarNomeImpressao As New TableSchema.TableColumn(schema)
            colvarNomeImpressao.ColumnName = "NomeImpressao"
            colvarNomeImpressao.DataType = DbType.AnsiString
            colvarNomeImpressao.MaxLength = 255
            colvarNomeImpressao.AutoIncrement = False
            colvarNomeImpressao.IsNullable = True
            colvarNomeImpressao.IsPrimaryKey = False
            colvarNomeImpressao.IsForeignKey = False
            colvarNomeImpressao.IsReadOnly = False
            schema.Columns.Add(colvarNomeImpressao)

            Dim colvarNif As New TableSchema.TableColumn(schema)
            colvarNif.ColumnName = "Nif"
            colvarNif.DataType = DbType.Int32
            colvarNif.MaxLength = 0
            colvarNif.AutoIncrement = False
            colvarNif.IsNullable = False
            colvarNif.IsPrimaryKey = False
            colvarNif.IsForeignKey = False
            colvarNif.IsReadOnly = False
            schema.Columns.Add(colvarNif)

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

            Dim colvarFkCodigoPostal As New TableSchema.TableColumn(schema)
            colvarFkCodigoPostal.ColumnName = "Fk_CodigoPostal"
            colvarFkCodigoPostal.DataType = DbType.Int32
            colvarFkCodigoPostal.MaxLength = 0
            colvarFkCodigoPostal.AutoIncrement = False
            colvarFkCodigoPostal.IsNullable = False
            colvarFkCodigoPostal.IsPrimaryKey = False
            colvarFkCodigoPostal.IsForeignKey = False
            colvarFkCodigoPostal.IsReadOnly = False
            schema.Columns.Add(colvarFkCodigoPostal)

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

            Dim colvarFax As New TableSchema.TableColumn(schema)
            colvarFax.ColumnName = "Fax"
            colvarFax.DataType = DbType.AnsiString
            colvarFax.MaxLength = 255
            colvarFax.AutoIncrement = False
            colvarFax.IsNullable = True
            colvarFax.IsPrimaryKey = False
            colvarFax.IsForeignKey = False
            colvarFax.IsReadOnly = False
            schema.Columns.Add(colvarFax)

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

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderProfissional").AddSchema("Escola", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_Escola")> _
    Public Property Pk_Escola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Escola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Escola, value)
        End Set
    End Property

    <XmlAttribute("CodigoEscola")> _
    Public Property CodigoEscola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.CodigoEscola)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoEscola, value)
        End Set
    End Property

    <XmlAttribute("NomeImpressao")> _
    Public Property NomeImpressao() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeImpressao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeImpressao, value)
        End Set
    End Property

    <XmlAttribute("Nif")> _
    Public Property Nif() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Nif)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Nif, value)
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

    <XmlAttribute("Fk_CodigoPostal")> _
    Public Property Fk_CodigoPostal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_CodigoPostal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_CodigoPostal, value)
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

    <XmlAttribute("Fax")> _
    Public Property Fax() As String
        Get
            Return GetColumnValue(Of String)(Columns.Fax)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax, value)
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

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Escola As String = "Pk_Escola"
        Public Shared CodigoEscola As String = "CodigoEscola"
        Public Shared NomeImpressao As String = "NomeImpressao"
        Public Shared Nif As String = "Nif"
        Public Shared Morada As String = "Morada"
        Public Shared Fk_CodigoPostal As String = "Fk_CodigoPostal"
        Public Shared Telefone As String = "Telefone"
        Public Shared Fax As String = "Fax"
        Public Shared Email As String = "Email"
    End Structure

#End Region

End Class
End Namespace
