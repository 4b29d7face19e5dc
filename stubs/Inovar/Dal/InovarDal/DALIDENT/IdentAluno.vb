' Stands in for the school-management suite's generated data class IdentAluno (table I_IdentAluno).
Imports SubSonic
Imports System.Xml.Serialization
Namespace InovarDal.DALIDENT
<Serializable()> _
Public Class IdentAlunoCollection
    Inherits ActiveList(Of IdentAluno, IdentAlunoCollection)
End Class

''' <summary>
''' Unlike a class made from SubSonic's standard record template, this stub has no shared FetchAll,
''' FetchByID, Insert or Update helpers and no constructor taking useDatabaseDefaults; it only
''' builds the schema, loads by key or by one column, and reads or writes the columns listed here.
''' </summary>
<Serializable()> _
Public Class IdentAluno
    Inherits ActiveRecord(Of IdentAluno)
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
            Dim schema As New TableSchema.Table("I_IdentAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkIdentAluno As New TableSchema.TableColumn(schema)
            colvarPkIdentAluno.ColumnName = "Pk_IdentAluno"
            colvarPkIdentAluno.DataType = DbType.Int32
            colvarPkIdentAluno.MaxLength = 0
            colvarPkIdentAluno.AutoIncrement = True
            colvarPkIdentAluno.IsNullable = False
            colvarPkIdentAluno.IsPrimaryKey = True
            colvarPkIdentAluno.IsForeignKey = False
            colvarPkIdentAluno.IsReadOnly = False
            schema.Columns.Add(colvarPkIdentAluno)

            Dim colvarNumeroProcesso As New TableSchema.TableColumn(schema)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = False
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schema.Columns.Add(colvarNumeroProcesso)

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

            Dim colvarNFiscal As New TableSchema.TableColumn(schema)
            colvarNFiscal.ColumnName = "NFiscal"
            colvarNFiscal.DataType = DbType.AnsiString
            colvarNFiscal.MaxLength = 255
            colvarNFiscal.AutoIncrement = False
            colvarNFiscal.IsNullable = True
            colvarNFiscal.IsPrimaryKey = False
            colvarNFiscal.IsForeignKey = False
            colvarNFiscal.IsReadOnly = False
            schema.Columns.Add(colvarNFiscal)

            Dim colvarIdTipoDocIdent As New TableSchema.TableColumn(schema)
            colvarIdTipoDocIdent.ColumnName = "Id_TipoDocIdent"
            colvarIdTipoDocIdent.DataType = DbType.Int32
            colvarIdTipoDocIdent.MaxLength = 0
            colvarIdTipoDocIdent.AutoIncrement = False
            colvarIdTipoDocIdent.IsNullable = False
            colvarIdTipoDocIdent.IsPrimaryKey = False
            colvarIdTipoDocIdent.IsForeignKey = False
            colvarIdTipoDocIdent.IsReadOnly = False
            schema.Columns.Add(colvarIdTipoDocIdent)

            Dim colvarBi As New TableSchema.TableColumn(schema)
            colvarBi.ColumnName = "Bi"
            colvarBi.DataType = DbType.AnsiString
            colvarBi.MaxLength = 255
            colvarBi.AutoIncrement = False
            colvarBi.IsNullable = True
            colvarBi.IsPrimaryKey = False
            colvarBi.IsForeignKey = False
            colvarBi.IsReadOnly = False
            schema.Columns.Add(colvarBi)

            Dim colvarOutroDocIdent As New TableSchema.TableColumn(schema)
            colvarOutroDocIdent.ColumnName = "OutroDocIdent"
            colvarOutroDocIdent.DataType = DbType.AnsiString
            colvarOutroDocIdent.MaxLength = 255
            colvarOutroDocIdent.AutoIncrement = False
            colvarOutroDocIdent.IsNullable = True
            colvarOutroDocIdent.IsPrimaryKey = False
            colvarOutroDocIdent.IsForeignKey = False
            colvarOutroDocIdent.IsReadOnly = False
            schema.Columns.Add(colvarOutroDocIdent)

            Dim colvarNascimento As New TableSchema.TableColumn(schema)
            colvarNascimento.ColumnName = "Nascimento"
            colvarNascimento.DataType = DbType.DateTime
            colvarNascimento.MaxLength = 0
            colvarNascimento.AutoIncrement = False
            colvarNascimento.IsNullable = False
            colvarNascimento.IsPrimaryKey = False
            colvarNascimento.IsForeignKey = False
            colvarNascimento.IsReadOnly = False
            schema.Columns.Add(colvarNascimento)

            Dim colvarSexo As New TableSchema.TableColumn(schema)
            colvarSexo.ColumnName = "Sexo"
            colvarSexo.DataType = DbType.AnsiString
            colvarSexo.MaxLength = 255
            colvarSexo.AutoIncrement = False
            colvarSexo.IsNullable = True
            colvarSexo.IsPrimaryKey = False
            colvarSexo.IsForeignKey = False
            colvarSexo.IsReadOnly = False
            schema.Columns.Add(colvarSexo)

            Dim colvarIdNacionalidade As New TableSchema.TableColumn(schema)
            colvarIdNacionalidade.ColumnName = "Id_Nacionalidade"
            colvarIdNacionalidade.DataType = DbType.Int32
            colvarIdNacionalidade.MaxLength = 0
            colvarIdNacionalidade.AutoIncrement = False
            colvarIdNacionalidade.IsNullable = False
            colvarIdNacionalidade.IsPrimaryKey = False
            colvarIdNacionalidade.IsForeignKey = False
            colvarIdNacionalidade.IsReadOnly = False
            schema.Columns.Add(colvarIdNacionalidade)

            Dim colvarResidencia As New TableSchema.TableColumn(schema)
            colvarResidencia.ColumnName = "Residencia"
            colvarResidencia.DataType = DbType.AnsiString
            colvarResidencia.MaxLength = 255
            colvarResidencia.AutoIncrement = False
            colvarResidencia.IsNullable = True
            colvarResidencia.IsPrimaryKey = False
            colvarResidencia.IsForeignKey = False
            colvarResidencia.IsReadOnly = False
            schema.Columns.Add(colvarResidencia)

            Dim colvarIdCodigoPostal As New TableSchema.TableColumn(schema)
            colvarIdCodigoPostal.ColumnName = "Id_Codigo_Postal"
            colvarIdCodigoPostal.DataType = DbType.Int32
            colvarIdCodigoPostal.MaxLength = 0
            colvarIdCodigoPostal.AutoIncrement = False
            colvarIdCodigoPostal.IsNullable = False
            colvarIdCodigoPostal.IsPrimaryKey = False
            colvarIdCodigoPostal.IsForeignKey = False
            colvarIdCodigoPostal.IsReadOnly = False
            schema.Columns.Add(colvarIdCodigoPostal)

            Dim colvarTELEFONE1 As New TableSchema.TableColumn(schema)
            colvarTELEFONE1.ColumnName = "TELEFONE1"
            colvarTELEFONE1.DataType = DbType.AnsiString
            colvarTELEFONE1.MaxLength = 255
            colvarTELEFONE1.AutoIncrement = False
            colvarTELEFONE1.IsNullable = True
            colvarTELEFONE1.IsPrimaryKey = False
            colvarTELEFONE1.IsForeignKey = False
            colvarTELEFONE1.IsReadOnly = False
            schema.Columns.Add(colvarTELEFONE1)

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

            Dim colvarEmailInstitucional As New TableSchema.TableColumn(schema)
            colvarEmailInstitucional.ColumnName = "EmailInstitucional"
            colvarEmailInstitucional.DataType = DbType.AnsiString
            colvarEmailInstitucional.MaxLength = 255
            colvarEmailInstitucional.AutoIncrement = False
            colvarEmailInstitucional.IsNullable = True
            colvarEmailInstitucional.IsPrimaryKey = False
            colvarEmailInstitucional.IsForeignKey = False
            colvarEmailInstitucional.IsReadOnly = False
            schema.Columns.Add(colvarEmailInstitucional)

            Dim colvarSubsidioNumero As New TableSchema.TableColumn(schema)
            colvarSubsidioNumero.ColumnName = "SubsidioNumero"
            colvarSubsidioNumero.DataType = DbType.AnsiString
            colvarSubsidioNumero.MaxLength = 255
            colvarSubsidioNumero.AutoIncrement = False
            colvarSubsidioNumero.IsNullable = True
            colvarSubsidioNumero.IsPrimaryKey = False
            colvarSubsidioNumero.IsForeignKey = False
            colvarSubsidioNumero.IsReadOnly = False
            schema.Columns.Add(colvarSubsidioNumero)

            Dim colvarNElementosAgregado As New TableSchema.TableColumn(schema)
            colvarNElementosAgregado.ColumnName = "NElementosAgregado"
            colvarNElementosAgregado.DataType = DbType.Int32
            colvarNElementosAgregado.MaxLength = 0
            colvarNElementosAgregado.AutoIncrement = False
            colvarNElementosAgregado.IsNullable = False
            colvarNElementosAgregado.IsPrimaryKey = False
            colvarNElementosAgregado.IsForeignKey = False
            colvarNElementosAgregado.IsReadOnly = False
            schema.Columns.Add(colvarNElementosAgregado)

            Dim colvarNib As New TableSchema.TableColumn(schema)
            colvarNib.ColumnName = "Nib"
            colvarNib.DataType = DbType.AnsiString
            colvarNib.MaxLength = 255
            colvarNib.AutoIncrement = False
            colvarNib.IsNullable = True
            colvarNib.IsPrimaryKey = False
            colvarNib.IsForeignKey = False
            colvarNib.IsReadOnly = False
            schema.Columns.Add(colvarNib)

            Dim colvarIban As New TableSchema.TableColumn(schema)
            colvarIban.ColumnName = "Iban"
            colvarIban.DataType = DbType.AnsiString
            colvarIban.MaxLength = 255
            colvarIban.AutoIncrement = False
            colvarIban.IsNullable = True
            colvarIban.IsPrimaryKey = False
            colvarIban.IsForeignKey = False
            colvarIban.IsReadOnly = False
            schema.Columns.Add(colvarIban)

            Dim colvarSwiftBic As New TableSchema.TableColumn(schema)
            colvarSwiftBic.ColumnName = "Swift_Bic"
            colvarSwiftBic.DataType = DbType.AnsiString
            colvarSwiftBic.MaxLength = 255
            colvarSwiftBic.AutoIncrement = False
            colvarSwiftBic.IsNullable = True
            colvarSwiftBic.IsPrimaryKey = False
            colvarSwiftBic.IsForeignKey = False
            colvarSwiftBic.IsReadOnly = False
            schema.Columns.Add(colvarSwiftBic)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_IdentAluno", schema)
        End If
    End Sub

#Region "Props"
    <XmlAttribute("Pk_IdentAluno")> _
    Public Property Pk_IdentAluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_IdentAluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_IdentAluno, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")> _
    Public Property NumeroProcesso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumeroProcesso)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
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

    <XmlAttribute("NFiscal")> _
    Public Property NFiscal() As String
        Get
            Return GetColumnValue(Of String)(Columns.NFiscal)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NFiscal, value)
        End Set
    End Property

    <XmlAttribute("Id_TipoDocIdent")> _
    Public Property Id_TipoDocIdent() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_TipoDocIdent)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_TipoDocIdent, value)
        End Set
    End Property

    <XmlAttribute("Bi")> _
    Public Property Bi() As String
        Get
            Return GetColumnValue(Of String)(Columns.Bi)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Bi, value)
        End Set
    End Property

    <XmlAttribute("OutroDocIdent")> _
    Public Property OutroDocIdent() As String
        Get
            Return GetColumnValue(Of String)(Columns.OutroDocIdent)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.OutroDocIdent, value)
        End Set
    End Property

    <XmlAttribute("Nascimento")> _
    Public Property Nascimento() As DateTime
        Get
            Return GetColumnValue(Of DateTime)(Columns.Nascimento)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Nascimento, value)
        End Set
    End Property

    <XmlAttribute("Sexo")> _
    Public Property Sexo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property

    <XmlAttribute("Id_Nacionalidade")> _
    Public Property Id_Nacionalidade() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_Nacionalidade)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Nacionalidade, value)
        End Set
    End Property

    <XmlAttribute("Residencia")> _
    Public Property Residencia() As String
        Get
            Return GetColumnValue(Of String)(Columns.Residencia)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Residencia, value)
        End Set
    End Property

    <XmlAttribute("Id_Codigo_Postal")> _
    Public Property Id_Codigo_Postal() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id_Codigo_Postal)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Codigo_Postal, value)
        End Set
    End Property

    <XmlAttribute("TELEFONE1")> _
    Public Property TELEFONE1() As String
        Get
            Return GetColumnValue(Of String)(Columns.TELEFONE1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TELEFONE1, value)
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

    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    <XmlAttribute("EmailInstitucional")> _
    Public Property EmailInstitucional() As String
        Get
            Return GetColumnValue(Of String)(Columns.EmailInstitucional)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EmailInstitucional, value)
        End Set
    End Property

    <XmlAttribute("SubsidioNumero")> _
    Public Property SubsidioNumero() As String
        Get
            Return GetColumnValue(Of String)(Columns.SubsidioNumero)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SubsidioNumero, value)
        End Set
    End Property

    <XmlAttribute("NElementosAgregado")> _
    Public Property NElementosAgregado() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NElementosAgregado)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NElementosAgregado, value)
        End Set
    End Property

    <XmlAttribute("Nib")> _
    Public Property Nib() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property

    <XmlAttribute("Iban")> _
    Public Property Iban() As String
        Get
            Return GetColumnValue(Of String)(Columns.Iban)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Iban, value)
        End Set
    End Property

    <XmlAttribute("Swift_Bic")> _
    Public Property Swift_Bic() As String
        Get
            Return GetColumnValue(Of String)(Columns.Swift_Bic)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Swift_Bic, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_IdentAluno As String = "Pk_IdentAluno"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        Public Shared Nome As String = "Nome"
        Public Shared NFiscal As String = "NFiscal"
        Public Shared Id_TipoDocIdent As String = "Id_TipoDocIdent"
        Public Shared Bi As String = "Bi"
        Public Shared OutroDocIdent As String = "OutroDocIdent"
        Public Shared Nascimento As String = "Nascimento"
        Public Shared Sexo As String = "Sexo"
        Public Shared Id_Nacionalidade As String = "Id_Nacionalidade"
        Public Shared Residencia As String = "Residencia"
        Public Shared Id_Codigo_Postal As String = "Id_Codigo_Postal"
        Public Shared TELEFONE1 As String = "TELEFONE1"
        Public Shared Telemovel As String = "Telemovel"
        Public Shared Email As String = "Email"
        Public Shared EmailInstitucional As String = "EmailInstitucional"
        Public Shared SubsidioNumero As String = "SubsidioNumero"
        Public Shared NElementosAgregado As String = "NElementosAgregado"
        Public Shared Nib As String = "Nib"
        Public Shared Iban As String = "Iban"
        Public Shared Swift_Bic As String = "Swift_Bic"
    End Structure

#End Region

End Class
End Namespace
