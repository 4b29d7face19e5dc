' Maps one row of the dbo Documento table onto a SubSonic ActiveRecord and exposes each of its 21
' columns as a typed property that reads and writes through the base class's GetColumnValue and
' SetColumnValue. The table schema is built only once, by GetTableSchema. It is stored in
' BaseSchema and registered with the ProjectosFseProvider data provider. Every constructor reaches
' that build through SetSQLProps, and the Schema property, CreateQuery and the typed column
' accessors reach it through Schema. Nullable date and integer columns read as plain values, with
' 1 January 1900 or 0 returned for a null, and each has a companion HasValue property that reads
' and sets the null state. The shared Insert and Update methods fill a fresh instance from their
' arguments and save it under the current web or thread user's name, while the positional column
' accessors and the Columns names both depend on the order and spelling fixed in the schema.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization


Namespace DAL
''' <summary>
''' Active record class for the Documento table.
''' </summary>
<Serializable()> _
Public Class Documento
     Inherits ActiveRecord(Of Documento)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema if needed, applies column defaults through SetDefaults, then marks the
    ''' instance new so that a later Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults is applied instead of SetDefaults. With False, neither default
    ''' routine runs. In both cases the instance is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the key-loading and parameter-loading constructors a shared call into the base
    ''' SetDefaults before they load.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey, so the values loaded for the row replace them rather
    ''' than the other way round.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column match. Passing a name from the Columns structure, such as
    ''' Columns.NumeroDocGeral, keeps columnName spelled as it is in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor. The once-only guard lives in GetTableSchema, so calls
    ''' after the first do no more than check IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"
    ''' <summary>
    ''' Lazily initialised, so shared members can use the schema before any Documento instance has
    ''' been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' A Nothing here means no constructor or earlier Schema read has built the table yet,
            ' so the build is triggered on demand.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' IsSchemaInitialized and BaseSchema come from the ActiveRecord base class. Once BaseSchema is
    ''' assigned below, this whole block is skipped for every later constructor call.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim schemaTable As New TableSchema.Table("Documento", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' The table is bound to the ProjectosFseProvider data service. The registration at the
            ' end of this method uses the same provider name, so both must be changed together to
            ' keep the table and its registration on one provider.
            schemaTable.Columns = New TableSchema.TableColumnCollection
            schemaTable.SchemaName = "dbo"
            ' Every column is built and added the same way. The order of the Add calls fixes each
            ' column's index in Schema.Columns, so Pk_Documento becomes index 0 and FK_RDF, the
            ' twenty-first Add, becomes index 20.
            Dim colvarPk_Documento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_Documento.ColumnName = "Pk_Documento"
            colvarPk_Documento.DataType = DbType.Int32
            colvarPk_Documento.MaxLength = 0
            ' AutoIncrement marks Pk_Documento as an identity column filled by the database, which
            ' is why Insert never assigns it.
            colvarPk_Documento.AutoIncrement = True
            colvarPk_Documento.IsNullable = False
            colvarPk_Documento.IsPrimaryKey = True
            colvarPk_Documento.IsForeignKey = False
            colvarPk_Documento.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_Documento)
            Dim colvarFk_Projecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Projecto.ColumnName = "Fk_Projecto"
            colvarFk_Projecto.DataType = DbType.Int32
            colvarFk_Projecto.MaxLength = 0
            colvarFk_Projecto.AutoIncrement = False
            colvarFk_Projecto.IsNullable = False
            colvarFk_Projecto.IsPrimaryKey = False
            ' No column in this schema, the Fk_ ones included, is flagged IsForeignKey, so the
            ' schema declares no relation from this table to any other.
            colvarFk_Projecto.IsForeignKey = False
            colvarFk_Projecto.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Projecto)
            Dim colvarFk_SubRubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_SubRubrica.ColumnName = "Fk_SubRubrica"
            colvarFk_SubRubrica.DataType = DbType.Int32
            colvarFk_SubRubrica.MaxLength = 0
            colvarFk_SubRubrica.AutoIncrement = False
            colvarFk_SubRubrica.IsNullable = False
            colvarFk_SubRubrica.IsPrimaryKey = False
            colvarFk_SubRubrica.IsForeignKey = False
            colvarFk_SubRubrica.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_SubRubrica)
            Dim colvarFk_Fornecedor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Fornecedor.ColumnName = "Fk_Fornecedor"
            colvarFk_Fornecedor.DataType = DbType.Int32
            colvarFk_Fornecedor.MaxLength = 0
            colvarFk_Fornecedor.AutoIncrement = False
            colvarFk_Fornecedor.IsNullable = False
            colvarFk_Fornecedor.IsPrimaryKey = False
            colvarFk_Fornecedor.IsForeignKey = False
            colvarFk_Fornecedor.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Fornecedor)
            Dim colvarFk_MEFF As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_MEFF.ColumnName = "Fk_MEFF"
            colvarFk_MEFF.DataType = DbType.Int32
            colvarFk_MEFF.MaxLength = 0
            colvarFk_MEFF.AutoIncrement = False
            colvarFk_MEFF.IsNullable = False
            colvarFk_MEFF.IsPrimaryKey = False
            colvarFk_MEFF.IsForeignKey = False
            colvarFk_MEFF.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_MEFF)
            Dim colvarNumeroDocGeral As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroDocGeral.ColumnName = "NumeroDocGeral"
            colvarNumeroDocGeral.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 50 records a non-Unicode text column of at most 50
            ' characters. NIPCFornecedor and TaxaImputacao share that limit, the document, payment
            ' and account numbers allow 150, and DescricaoDespesa allows 250.
            colvarNumeroDocGeral.MaxLength = 50
            colvarNumeroDocGeral.AutoIncrement = False
            colvarNumeroDocGeral.IsNullable = False
            colvarNumeroDocGeral.IsPrimaryKey = False
            colvarNumeroDocGeral.IsForeignKey = False
            colvarNumeroDocGeral.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroDocGeral)
            Dim colvarDataDocGeral As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataDocGeral.ColumnName = "DataDocGeral"
            colvarDataDocGeral.DataType = DbType.DateTime
            colvarDataDocGeral.MaxLength = 0
            colvarDataDocGeral.AutoIncrement = False
            ' DataDocGeral is nullable. Its property returns 1 January 1900 for a null, and
            ' DataDocGeralHasValue exposes the real null state. DataDocDespesa, DataDocPagamento,
            ' TipoDocPagamento and FK_RDF follow the same pattern.
            colvarDataDocGeral.IsNullable = True
            colvarDataDocGeral.IsPrimaryKey = False
            colvarDataDocGeral.IsForeignKey = False
            colvarDataDocGeral.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataDocGeral)
            Dim colvarNIPCFornecedor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNIPCFornecedor.ColumnName = "NIPCFornecedor"
            colvarNIPCFornecedor.DataType = DbType.AnsiString
            colvarNIPCFornecedor.MaxLength = 50
            colvarNIPCFornecedor.AutoIncrement = False
            ' This column is nullable text, and unlike the nullable dates and integers it has no
            ' HasValue companion property.
            colvarNIPCFornecedor.IsNullable = True
            colvarNIPCFornecedor.IsPrimaryKey = False
            colvarNIPCFornecedor.IsForeignKey = False
            colvarNIPCFornecedor.IsReadOnly = False
            schemaTable.Columns.Add(colvarNIPCFornecedor)
            Dim colvarFornecedorEEstrangeiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFornecedorEEstrangeiro.ColumnName = "FornecedorEEstrangeiro"
            ' A required Boolean, read and written directly with no null mapping.
            colvarFornecedorEEstrangeiro.DataType = DbType.Boolean
            colvarFornecedorEEstrangeiro.MaxLength = 0
            colvarFornecedorEEstrangeiro.AutoIncrement = False
            colvarFornecedorEEstrangeiro.IsNullable = False
            colvarFornecedorEEstrangeiro.IsPrimaryKey = False
            colvarFornecedorEEstrangeiro.IsForeignKey = False
            colvarFornecedorEEstrangeiro.IsReadOnly = False
            schemaTable.Columns.Add(colvarFornecedorEEstrangeiro)
            Dim colvarDescricaoDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoDespesa.ColumnName = "DescricaoDespesa"
            colvarDescricaoDespesa.DataType = DbType.AnsiString
            colvarDescricaoDespesa.MaxLength = 250
            colvarDescricaoDespesa.AutoIncrement = False
            colvarDescricaoDespesa.IsNullable = False
            colvarDescricaoDespesa.IsPrimaryKey = False
            colvarDescricaoDespesa.IsForeignKey = False
            colvarDescricaoDespesa.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescricaoDespesa)
            Dim colvarNumeroDocDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroDocDespesa.ColumnName = "NumeroDocDespesa"
            colvarNumeroDocDespesa.DataType = DbType.AnsiString
            colvarNumeroDocDespesa.MaxLength = 150
            colvarNumeroDocDespesa.AutoIncrement = False
            colvarNumeroDocDespesa.IsNullable = False
            colvarNumeroDocDespesa.IsPrimaryKey = False
            colvarNumeroDocDespesa.IsForeignKey = False
            colvarNumeroDocDespesa.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroDocDespesa)
            Dim colvarDataDocDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataDocDespesa.ColumnName = "DataDocDespesa"
            colvarDataDocDespesa.DataType = DbType.DateTime
            colvarDataDocDespesa.MaxLength = 0
            colvarDataDocDespesa.AutoIncrement = False
            colvarDataDocDespesa.IsNullable = True
            colvarDataDocDespesa.IsPrimaryKey = False
            colvarDataDocDespesa.IsForeignKey = False
            colvarDataDocDespesa.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataDocDespesa)
            Dim colvarTipoDocDespesa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoDocDespesa.ColumnName = "TipoDocDespesa"
            ' TipoDocDespesa is a required integer, whereas the matching TipoDocPagamento further
            ' down is nullable and gets the 0-for-null mapping.
            colvarTipoDocDespesa.DataType = DbType.Int32
            colvarTipoDocDespesa.MaxLength = 0
            colvarTipoDocDespesa.AutoIncrement = False
            colvarTipoDocDespesa.IsNullable = False
            colvarTipoDocDespesa.IsPrimaryKey = False
            colvarTipoDocDespesa.IsForeignKey = False
            colvarTipoDocDespesa.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoDocDespesa)
            Dim colvarNumeroDocPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroDocPagamento.ColumnName = "NumeroDocPagamento"
            colvarNumeroDocPagamento.DataType = DbType.AnsiString
            colvarNumeroDocPagamento.MaxLength = 150
            colvarNumeroDocPagamento.AutoIncrement = False
            colvarNumeroDocPagamento.IsNullable = True
            colvarNumeroDocPagamento.IsPrimaryKey = False
            colvarNumeroDocPagamento.IsForeignKey = False
            colvarNumeroDocPagamento.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroDocPagamento)
            Dim colvarDataDocPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataDocPagamento.ColumnName = "DataDocPagamento"
            colvarDataDocPagamento.DataType = DbType.DateTime
            colvarDataDocPagamento.MaxLength = 0
            colvarDataDocPagamento.AutoIncrement = False
            colvarDataDocPagamento.IsNullable = True
            colvarDataDocPagamento.IsPrimaryKey = False
            colvarDataDocPagamento.IsForeignKey = False
            colvarDataDocPagamento.IsReadOnly = False
            schemaTable.Columns.Add(colvarDataDocPagamento)
            Dim colvarTipoDocPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoDocPagamento.ColumnName = "TipoDocPagamento"
            colvarTipoDocPagamento.DataType = DbType.Int32
            colvarTipoDocPagamento.MaxLength = 0
            colvarTipoDocPagamento.AutoIncrement = False
            colvarTipoDocPagamento.IsNullable = True
            colvarTipoDocPagamento.IsPrimaryKey = False
            colvarTipoDocPagamento.IsForeignKey = False
            colvarTipoDocPagamento.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoDocPagamento)
            Dim colvarNumeroContaContabGeral As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroContaContabGeral.ColumnName = "NumeroContaContabGeral"
            colvarNumeroContaContabGeral.DataType = DbType.AnsiString
            colvarNumeroContaContabGeral.MaxLength = 150
            colvarNumeroContaContabGeral.AutoIncrement = False
            colvarNumeroContaContabGeral.IsNullable = True
            colvarNumeroContaContabGeral.IsPrimaryKey = False
            colvarNumeroContaContabGeral.IsForeignKey = False
            colvarNumeroContaContabGeral.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroContaContabGeral)
            Dim colvarValorDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorDocumento.ColumnName = "ValorDocumento"
            ' ValorDocumento and the following ValorImputado are both required Double columns,
            ' read and written without any conversion.
            colvarValorDocumento.DataType = DbType.Double
            colvarValorDocumento.MaxLength = 0
            colvarValorDocumento.AutoIncrement = False
            colvarValorDocumento.IsNullable = False
            colvarValorDocumento.IsPrimaryKey = False
            colvarValorDocumento.IsForeignKey = False
            colvarValorDocumento.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorDocumento)
            Dim colvarValorImputado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorImputado.ColumnName = "ValorImputado"
            colvarValorImputado.DataType = DbType.Double
            colvarValorImputado.MaxLength = 0
            colvarValorImputado.AutoIncrement = False
            colvarValorImputado.IsNullable = False
            colvarValorImputado.IsPrimaryKey = False
            colvarValorImputado.IsForeignKey = False
            colvarValorImputado.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorImputado)
            Dim colvarTaxaImputacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTaxaImputacao.ColumnName = "TaxaImputacao"
            ' TaxaImputacao is stored as text of up to 50 characters rather than as a number, so
            ' any arithmetic with it has to parse the string first.
            colvarTaxaImputacao.DataType = DbType.AnsiString
            colvarTaxaImputacao.MaxLength = 50
            colvarTaxaImputacao.AutoIncrement = False
            colvarTaxaImputacao.IsNullable = False
            colvarTaxaImputacao.IsPrimaryKey = False
            colvarTaxaImputacao.IsForeignKey = False
            colvarTaxaImputacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarTaxaImputacao)
            Dim colvarFK_RDF As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFK_RDF.ColumnName = "FK_RDF"
            colvarFK_RDF.DataType = DbType.Int32
            colvarFK_RDF.MaxLength = 0
            colvarFK_RDF.AutoIncrement = False
            ' FK_RDF is nullable. Its property returns 0 for a null, and FK_RDFHasValue separates
            ' the two cases.
            colvarFK_RDF.IsNullable = True
            colvarFK_RDF.IsPrimaryKey = False
            colvarFK_RDF.IsForeignKey = False
            colvarFK_RDF.IsReadOnly = False
            schemaTable.Columns.Add(colvarFK_RDF)

            ' BaseSchema is assigned before the provider registration, so from this point the
            ' Schema property returns the built table. The registration lets provider-level
            ' queries look the table up by the name Documento.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("Documento", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Reading Schema rather than BaseSchema ensures the table is built even if no Documento has
    ''' been constructed yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The primary key property. Update sets it to pick the row to overwrite, while Insert leaves
    ''' it for the database to assign.
    ''' </summary>
    <XmlAttribute("Pk_Documento")> _
    Public Property Pk_Documento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Documento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Documento, value)
        End Set
    End Property

    ''' <summary>
    ''' Required integer columns are read with GetColumnValue(Of Integer) directly, with no null
    ''' handling, because the schema marks them not nullable.
    ''' </summary>
    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Projecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    <XmlAttribute("Fk_SubRubrica")> _
    Public Property Fk_SubRubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_SubRubrica)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_SubRubrica, value)
        End Set
    End Property

    <XmlAttribute("Fk_Fornecedor")> _
    Public Property Fk_Fornecedor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Fornecedor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Fornecedor, value)
        End Set
    End Property

    <XmlAttribute("Fk_MEFF")> _
    Public Property Fk_MEFF() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_MEFF)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MEFF, value)
        End Set
    End Property

    ''' <summary>
    ''' Every property addresses its column through the Columns structure rather than a literal, so
    ''' each name there must match the ColumnName given in GetTableSchema.
    ''' </summary>
    <XmlAttribute("NumeroDocGeral")> _
    Public Property NumeroDocGeral() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocGeral)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocGeral, value)
        End Set
    End Property

    ''' <summary>
    ''' The XmlAttribute name is what XML serialization writes. The HasValue companions carry
    ''' XmlIgnore, so a null DataDocGeral is serialized through this getter as 1 January 1900.
    ''' </summary>
    <XmlAttribute("DataDocGeral")> _
    Public Property DataDocGeral() As DateTime
        Get
            ' Reading as DateTime? lets a null come back as Nothing. The getter then returns 1
            ' January 1900, which cannot be told apart from a stored 1 January 1900 without
            ' DataDocGeralHasValue.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocGeral)
            If dateValue Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return dateValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Always writes a real date and so makes the column non-null. Storing a null requires
            ' setting DataDocGeralHasValue to False.
            SetColumnValue(Columns.DataDocGeral, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports and controls the null state of DataDocGeral, which the date property above cannot
    ''' express.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataDocGeralHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataDocGeral) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so the True branch can tell whether the column is
            ' already filled.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocGeral)
            ' False always writes Nothing, clearing any date that was there.
            If Not value Then
                SetColumnValue(Columns.DataDocGeral, Nothing)
            ElseIf value And dateValue Is Nothing Then
                SetColumnValue(Columns.DataDocGeral, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable text with no mapping: whatever GetColumnValue(Of String) yields for the column is
    ''' returned as is.
    ''' </summary>
    <XmlAttribute("NIPCFornecedor")> _
    Public Property NIPCFornecedor() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIPCFornecedor)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIPCFornecedor, value)
        End Set
    End Property

    <XmlAttribute("FornecedorEEstrangeiro")> _
    Public Property FornecedorEEstrangeiro() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.FornecedorEEstrangeiro)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.FornecedorEEstrangeiro, value)
        End Set
    End Property

    ''' <summary>
    ''' DescricaoDespesa is required in the schema, and its 250-character limit is the widest of the
    ''' text columns.
    ''' </summary>
    <XmlAttribute("DescricaoDespesa")> _
    Public Property DescricaoDespesa() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoDespesa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoDespesa, value)
        End Set
    End Property

    <XmlAttribute("NumeroDocDespesa")> _
    Public Property NumeroDocDespesa() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocDespesa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocDespesa, value)
        End Set
    End Property

    <XmlAttribute("DataDocDespesa")> _
    Public Property DataDocDespesa() As DateTime
        Get
            ' Uses the same null mapping as DataDocGeral, so a null DataDocDespesa also reads as 1
            ' January 1900. Use DataDocDespesaHasValue to tell a missing date from a real one.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocDespesa)
            If dateValue Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return dateValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any assignment here leaves the column non-null. Only DataDocDespesaHasValue set to
            ' False writes a null.
            SetColumnValue(Columns.DataDocDespesa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataDocDespesaHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataDocDespesa) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False nulls the column. True writes 1 January 1900 only when the column is currently
            ' null and keeps any date already present.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocDespesa)
            If Not value Then
                SetColumnValue(Columns.DataDocDespesa, Nothing)
            ElseIf value And dateValue Is Nothing Then
                SetColumnValue(Columns.DataDocDespesa, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("TipoDocDespesa")> _
    Public Property TipoDocDespesa() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.TipoDocDespesa)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoDocDespesa, value)
        End Set
    End Property

    <XmlAttribute("NumeroDocPagamento")> _
    Public Property NumeroDocPagamento() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroDocPagamento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocPagamento, value)
        End Set
    End Property

    <XmlAttribute("DataDocPagamento")> _
    Public Property DataDocPagamento() As DateTime
        Get
            ' A null DataDocPagamento reads as 1 January 1900, just as the other two nullable
            ' dates do.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocPagamento)
            If dateValue Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return dateValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataDocPagamento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataDocPagamentoHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.DataDocPagamento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as the other date setters. False clears the column, and True fills it
            ' with 1 January 1900 only if it is null.
            Dim dateValue? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataDocPagamento)
            If Not value Then
                SetColumnValue(Columns.DataDocPagamento, Nothing)
            ElseIf value And dateValue Is Nothing Then
                SetColumnValue(Columns.DataDocPagamento, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("TipoDocPagamento")> _
    Public Property TipoDocPagamento() As Integer
        Get
            ' A null reads as 0, so a stored 0 and a null look the same here.
            ' TipoDocPagamentoHasValue is the only way to separate them.
            Dim intValue? As Integer = GetColumnValue(Of Integer?)(Columns.TipoDocPagamento)
            If intValue Is Nothing Then
                Return 0
            Else
                Return intValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoDocPagamento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoDocPagamentoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoDocPagamento) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null column writes 0, which the getter returns unchanged. Setting
            ' False writes Nothing, after which the getter still returns 0 but HasValue reports
            ' False.
            Dim intValue? As Integer = GetColumnValue(Of Integer?)(Columns.TipoDocPagamento)
            If Not value Then
                SetColumnValue(Columns.TipoDocPagamento, Nothing)
            ElseIf value And intValue Is Nothing Then
                SetColumnValue(Columns.TipoDocPagamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable text of up to 150 characters, returned without any null mapping.
    ''' </summary>
    <XmlAttribute("NumeroContaContabGeral")> _
    Public Property NumeroContaContabGeral() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroContaContabGeral)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroContaContabGeral, value)
        End Set
    End Property

    ''' <summary>
    ''' Read as a plain Double because the schema marks the column required.
    ''' </summary>
    <XmlAttribute("ValorDocumento")> _
    Public Property ValorDocumento() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.ValorDocumento)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDocumento, value)
        End Set
    End Property

    <XmlAttribute("ValorImputado")> _
    Public Property ValorImputado() As Double
        Get
            Return GetColumnValue(Of Double)(Columns.ValorImputado)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorImputado, value)
        End Set
    End Property

    ''' <summary>
    ''' Returned and stored as a string. No numeric validation or conversion takes place in this
    ''' class.
    ''' </summary>
    <XmlAttribute("TaxaImputacao")> _
    Public Property TaxaImputacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.TaxaImputacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TaxaImputacao, value)
        End Set
    End Property

    <XmlAttribute("FK_RDF")> _
    Public Property FK_RDF() As Integer
        Get
            ' A null FK_RDF reads as 0, so FK_RDFHasValue is needed to tell no value from a stored
            ' 0.
            Dim intValue? As Integer = GetColumnValue(Of Integer?)(Columns.FK_RDF)
            If intValue Is Nothing Then
                Return 0
            Else
                Return intValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FK_RDF, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FK_RDFHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.FK_RDF) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column stores 0. False stores Nothing. An existing value is left
            ' untouched by True.
            Dim intValue? As Integer = GetColumnValue(Of Integer?)(Columns.FK_RDF)
            If Not value Then
                SetColumnValue(Columns.FK_RDF, Nothing)
            ElseIf value And intValue Is Nothing Then
                SetColumnValue(Columns.FK_RDF, 0)
            End If
        End Set
    End Property

#End Region

#Region "Inserts, Updates, and Deletes"

    ''' <summary>
    ''' Inserts a record
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varFk_SubRubrica As Integer, ByVal varFk_Fornecedor As Integer, ByVal varFk_MEFF As Integer, ByVal varNumeroDocGeral As String, ByVal varDataDocGeral As DateTime, ByVal varNIPCFornecedor As String, ByVal varFornecedorEEstrangeiro As Boolean, ByVal varDescricaoDespesa As String, ByVal varNumeroDocDespesa As String, ByVal varDataDocDespesa As DateTime, ByVal varTipoDocDespesa As Integer, ByVal varNumeroDocPagamento As String, ByVal varDataDocPagamento As DateTime, ByVal varTipoDocPagamento As Integer, ByVal varNumeroContaContabGeral As String, ByVal varValorDocumento As Double, ByVal varValorImputado As Double, ByVal varTaxaImputacao As String, ByVal varFK_RDF As Integer)
        ' Starts from New(), so defaults have been applied and the instance is marked new. Save
        ' therefore inserts, and Pk_Documento is left for the identity column.
        Dim item As New Documento()

        item.Fk_Projecto = varFk_Projecto
        item.Fk_SubRubrica = varFk_SubRubrica
        item.Fk_Fornecedor = varFk_Fornecedor
        item.Fk_MEFF = varFk_MEFF
        item.NumeroDocGeral = varNumeroDocGeral
        ' All date and integer parameters are non-nullable values, so Insert always writes
        ' something to the nullable columns too. DataDocGeral, DataDocDespesa, DataDocPagamento,
        ' TipoDocPagamento and FK_RDF are never left null, and passing 0 for FK_RDF stores 0
        ' rather than a null.
        item.DataDocGeral = varDataDocGeral
        item.NIPCFornecedor = varNIPCFornecedor
        item.FornecedorEEstrangeiro = varFornecedorEEstrangeiro
        item.DescricaoDespesa = varDescricaoDespesa
        item.NumeroDocDespesa = varNumeroDocDespesa
        item.DataDocDespesa = varDataDocDespesa
        item.TipoDocDespesa = varTipoDocDespesa
        item.NumeroDocPagamento = varNumeroDocPagamento
        item.DataDocPagamento = varDataDocPagamento
        item.TipoDocPagamento = varTipoDocPagamento
        item.NumeroContaContabGeral = varNumeroContaContabGeral
        item.ValorDocumento = varValorDocumento
        item.ValorImputado = varValorImputado
        item.TaxaImputacao = varTaxaImputacao
        item.FK_RDF = varFK_RDF

        ' Inside a web request, the request user's identity name is passed to Save. Outside one,
        ' for example in a background job or a test, the current thread principal's name is used.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

        End If
    End Sub

    ''' <summary>
    ''' Updates a record
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Documento As Integer, ByVal varFk_Projecto As Integer, ByVal varFk_SubRubrica As Integer, ByVal varFk_Fornecedor As Integer, ByVal varFk_MEFF As Integer, ByVal varNumeroDocGeral As String, ByVal varDataDocGeral As DateTime, ByVal varNIPCFornecedor As String, ByVal varFornecedorEEstrangeiro As Boolean, ByVal varDescricaoDespesa As String, ByVal varNumeroDocDespesa As String, ByVal varDataDocDespesa As DateTime, ByVal varTipoDocDespesa As Integer, ByVal varNumeroDocPagamento As String, ByVal varDataDocPagamento As DateTime, ByVal varTipoDocPagamento As Integer, ByVal varNumeroContaContabGeral As String, ByVal varValorDocumento As Double, ByVal varValorImputado As Double, ByVal varTaxaImputacao As String, ByVal varFK_RDF As Integer)
        ' Builds a fresh instance instead of loading the existing row, so every column, nullable
        ' ones included, is written from the arguments. Any value the caller does not supply is
        ' not kept from the database.
        Dim item As New Documento()

        ' The primary key is what tells Save which existing row to update.
        item.Pk_Documento = varPk_Documento
        item.Fk_Projecto = varFk_Projecto
        item.Fk_SubRubrica = varFk_SubRubrica
        item.Fk_Fornecedor = varFk_Fornecedor
        item.Fk_MEFF = varFk_MEFF
        item.NumeroDocGeral = varNumeroDocGeral
        item.DataDocGeral = varDataDocGeral
        item.NIPCFornecedor = varNIPCFornecedor
        item.FornecedorEEstrangeiro = varFornecedorEEstrangeiro
        item.DescricaoDespesa = varDescricaoDespesa
        item.NumeroDocDespesa = varNumeroDocDespesa
        item.DataDocDespesa = varDataDocDespesa
        item.TipoDocDespesa = varTipoDocDespesa
        item.NumeroDocPagamento = varNumeroDocPagamento
        item.DataDocPagamento = varDataDocPagamento
        item.TipoDocPagamento = varTipoDocPagamento
        item.NumeroContaContabGeral = varNumeroContaContabGeral
        item.ValorDocumento = varValorDocumento
        item.ValorImputado = varValorImputado
        item.TaxaImputacao = varTaxaImputacao
        ' As in Insert, the non-nullable parameters mean the nullable date and integer columns are
        ' always written with a value, never a null.
        item.FK_RDF = varFK_RDF
        ' Clearing IsNew, which New() had set through MarkNew, makes Save issue an update keyed on
        ' Pk_Documento. Without it the instance would be inserted as a new row.
        item.IsNew = False

        ' Same identity choice as Insert: the web request user when an HttpContext exists,
        ' otherwise the thread principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The typed column accessors read Schema.Columns by position, so they depend on the Add order
    ''' in GetTableSchema. Inserting or reordering a column there shifts every index after it and
    ''' makes these accessors return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_SubRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MEFFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DataDocGeralColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is the seventh Add in GetTableSchema: after Pk_Documento, the four Fk_
            ' columns and NumeroDocGeral comes DataDocGeral.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NIPCFornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property FornecedorEEstrangeiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DataDocDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property TipoDocDespesaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroDocPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DataDocPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Index 15 is TipoDocPagamento, the sixteenth column added, which comes directly after
    ''' DataDocPagamento.
    ''' </summary>
    Public Shared ReadOnly Property TipoDocPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroContaContabGeralColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property ValorImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaImputacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property FK_RDFColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is the last column added, FK_RDF. Schema.Columns holds 21 entries, so this
            ' is the highest valid index.
            Return Schema.Columns(20)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds each column name as a shared string, used by the properties for GetColumnValue and
    ''' SetColumnValue and usable by callers for LoadByParam. Each value is spelled exactly as the
    ''' ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' The names below are Shared and so are not instance members, and a Visual Basic Structure
        ''' must declare at least one instance field or event; this declaration is the structure's
        ''' only instance field.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Documento As String = "Pk_Documento"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared Fk_SubRubrica As String = "Fk_SubRubrica"
        Public Shared Fk_Fornecedor As String = "Fk_Fornecedor"
        Public Shared Fk_MEFF As String = "Fk_MEFF"
        Public Shared NumeroDocGeral As String = "NumeroDocGeral"
        Public Shared DataDocGeral As String = "DataDocGeral"
        Public Shared NIPCFornecedor As String = "NIPCFornecedor"
        Public Shared FornecedorEEstrangeiro As String = "FornecedorEEstrangeiro"
        Public Shared DescricaoDespesa As String = "DescricaoDespesa"
        Public Shared NumeroDocDespesa As String = "NumeroDocDespesa"
        Public Shared DataDocDespesa As String = "DataDocDespesa"
        Public Shared TipoDocDespesa As String = "TipoDocDespesa"
        Public Shared NumeroDocPagamento As String = "NumeroDocPagamento"
        Public Shared DataDocPagamento As String = "DataDocPagamento"
        Public Shared TipoDocPagamento As String = "TipoDocPagamento"
        Public Shared NumeroContaContabGeral As String = "NumeroContaContabGeral"
        Public Shared ValorDocumento As String = "ValorDocumento"
        Public Shared ValorImputado As String = "ValorImputado"
        Public Shared TaxaImputacao As String = "TaxaImputacao"
        ''' <summary>
        ''' FK_RDF keeps an upper-case prefix, unlike the other Fk_ names, because it matches the
        ''' ColumnName in the schema exactly.
        ''' </summary>
        Public Shared FK_RDF As String = "FK_RDF"
    End Structure

#End Region
End Class
End Namespace
