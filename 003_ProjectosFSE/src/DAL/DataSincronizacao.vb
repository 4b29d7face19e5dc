Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active-record mapping of one DataSincronizacao row. Constructors, property accessors and the
''' static Insert/Update helpers all read and write column values by the names in the Columns
''' structure, against a schema that GetTableSchema builds once.
''' </summary>
<Serializable()> _
Public Class DataSincronizacao
    Inherits ActiveRecord(Of DataSincronizacao)
    ''' <summary>
    ''' Builds a blank record. The schema is ensured first, then column defaults are applied, and
    ''' the record is flagged new so that a later Save inserts it rather than updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs in place of SetDefaults. When it is
    ''' False, no defaults are applied at all before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the inherited SetDefaults; it is shared by the constructors that apply defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the existing row whose Pk_DataSincronizacao equals keyID, once the schema and defaults
    ''' are in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any single column; columnName should be one of the Columns names, for example
    ''' Columns.Localizacao.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this first, because the column accessors and loaders need the table
    ''' schema to exist.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first use. This lets static callers such as CreateQuery and the *Column
    ''' properties work before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The body runs only while IsSchemaInitialized is False, so the repeated calls from each
    ''' constructor do nothing after the first. It describes four dbo columns through the
    ''' ProjectosFseProvider data provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DataSincronizacao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDataSincronizacao As New TableSchema.TableColumn(schema)
            colvarPkDataSincronizacao.ColumnName = "Pk_DataSincronizacao"
            colvarPkDataSincronizacao.DataType = DbType.Int32
            colvarPkDataSincronizacao.MaxLength = 0
            ' The database generates the key, which is why Insert never sets Pk_DataSincronizacao.
            colvarPkDataSincronizacao.AutoIncrement = True
            colvarPkDataSincronizacao.IsNullable = False
            colvarPkDataSincronizacao.IsPrimaryKey = True
            colvarPkDataSincronizacao.IsForeignKey = False
            colvarPkDataSincronizacao.IsReadOnly = False
            schema.Columns.Add(colvarPkDataSincronizacao)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Data is stored as a required string of at most 50 characters, not as a date type.
            colvarData.DataType = DbType.String
            colvarData.MaxLength = 50
            colvarData.AutoIncrement = False
            colvarData.IsNullable = False
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarLocalizacao As New TableSchema.TableColumn(schema)
            colvarLocalizacao.ColumnName = "Localizacao"
            colvarLocalizacao.DataType = DbType.String
            colvarLocalizacao.MaxLength = 100
            colvarLocalizacao.AutoIncrement = False
            colvarLocalizacao.IsNullable = False
            colvarLocalizacao.IsPrimaryKey = False
            colvarLocalizacao.IsForeignKey = False
            colvarLocalizacao.IsReadOnly = False
            schema.Columns.Add(colvarLocalizacao)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            ' Fk_Projecto is a required Int32 that this schema marks with IsForeignKey = False, so
            ' nothing here checks what it refers to.
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            ' Once BaseSchema is set, the Schema property returns this object instead of
            ' rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DataSincronizacao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query over this table, built from the lazily initialized schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Each accessor reads or writes only the in-memory column value by name; nothing reaches the
    ''' database until Save.
    ''' </summary>
    <XmlAttribute("Pk_DataSincronizacao")> _
    Public Property Pk_DataSincronizacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DataSincronizacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DataSincronizacao, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("Localizacao")> _
    Public Property Localizacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Localizacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Localizacao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Projecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates and saves a new row in one call and leaves the key for the database. The user name
    ''' passed to Save comes from the web request when an HttpContext exists, and otherwise from the
    ''' current thread principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varData As String, ByVal varLocalizacao As String, ByVal varFk_Projecto As Integer)
        Dim item As New DataSincronizacao()

        item.Data = varData

        item.Localizacao = varLocalizacao

        item.Fk_Projecto = varFk_Projecto

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every non-key column of the row identified by varPk_DataSincronizacao without
    ''' reading it first, so each argument replaces the stored value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DataSincronizacao As Integer, ByVal varData As String, ByVal varLocalizacao As String, ByVal varFk_Projecto As Integer)
        Dim item As New DataSincronizacao()

        item.Pk_DataSincronizacao = varPk_DataSincronizacao

        item.Data = varData

        item.Localizacao = varLocalizacao

        item.Fk_Projecto = varFk_Projecto

        ' Marking the record as not new makes Save update the existing row instead of inserting
        ' another.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' The indexes 0 to 3 follow the order in which GetTableSchema adds the columns. Reordering
    ''' those additions would make these accessors return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DataSincronizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property LocalizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Column names as shared strings, used by the property accessors and by callers of the
    ''' column-based constructor.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member; this otherwise
        ''' unused field meets that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DataSincronizacao As String = "Pk_DataSincronizacao"
        Public Shared Data As String = "Data"
        Public Shared Localizacao As String = "Localizacao"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
    End Structure

#End Region

End Class
End Namespace
