Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active-record class for DocumentoDaAccao: a row with its own generated key plus two required
''' integers, Fk_Documento and Fk_Accao. All access goes through the Columns names and the schema
''' from GetTableSchema.
''' </summary>
<Serializable()> _
Public Class DocumentoDaAccao
    Inherits ActiveRecord(Of DocumentoDaAccao)
    ''' <summary>
    ''' Produces an empty record with defaults applied, flagged new so that Save performs an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' False skips every default; True applies ForceDefaults instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose Pk_DocumentoDaAccao equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column, for example New DocumentoDaAccao(Columns.Fk_Accao, 7) to load
    ''' by an Fk_Accao value of 7.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Ensures the shared schema exists; each constructor calls it before anything else.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on demand when no instance has yet done so.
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
    ''' Guarded by IsSchemaInitialized, so the three column definitions are built and handed to the
    ''' provider only once.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoDaAccao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoDaAccao As New TableSchema.TableColumn(schema)
            colvarPkDocumentoDaAccao.ColumnName = "Pk_DocumentoDaAccao"
            colvarPkDocumentoDaAccao.DataType = DbType.Int32
            colvarPkDocumentoDaAccao.MaxLength = 0
            ' The database generates this key on insert, so Insert takes no key argument.
            colvarPkDocumentoDaAccao.AutoIncrement = True
            colvarPkDocumentoDaAccao.IsNullable = False
            colvarPkDocumentoDaAccao.IsPrimaryKey = True
            colvarPkDocumentoDaAccao.IsForeignKey = False
            colvarPkDocumentoDaAccao.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoDaAccao)

            ' Both link columns are required Int32 values without a foreign-key flag in this
            ' schema, so nothing here checks that the referenced rows exist.
            Dim colvarFkDocumento As New TableSchema.TableColumn(schema)
            colvarFkDocumento.ColumnName = "Fk_Documento"
            colvarFkDocumento.DataType = DbType.Int32
            colvarFkDocumento.MaxLength = 0
            colvarFkDocumento.AutoIncrement = False
            colvarFkDocumento.IsNullable = False
            colvarFkDocumento.IsPrimaryKey = False
            colvarFkDocumento.IsForeignKey = False
            colvarFkDocumento.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumento)

            Dim colvarFkAccao As New TableSchema.TableColumn(schema)
            colvarFkAccao.ColumnName = "Fk_Accao"
            colvarFkAccao.DataType = DbType.Int32
            colvarFkAccao.MaxLength = 0
            colvarFkAccao.AutoIncrement = False
            colvarFkAccao.IsNullable = False
            colvarFkAccao.IsPrimaryKey = False
            colvarFkAccao.IsForeignKey = False
            colvarFkAccao.IsReadOnly = False
            schema.Columns.Add(colvarFkAccao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoDaAccao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a query on the DocumentoDaAccao table.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' These accessors change only the in-memory values; Save writes them.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoDaAccao")> _
    Public Property Pk_DocumentoDaAccao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoDaAccao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoDaAccao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Documento")> _
    Public Property Fk_Documento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Documento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Documento, value)
        End Set
    End Property

    <XmlAttribute("Fk_Accao")> _
    Public Property Fk_Accao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Accao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Accao, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a new pairing of the given Fk_Documento and Fk_Accao. It saves under the web user's
    ''' name when an HttpContext exists, and otherwise under the thread principal's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Documento As Integer, ByVal varFk_Accao As Integer)
        Dim item As New DocumentoDaAccao()

        item.Fk_Documento = varFk_Documento

        item.Fk_Accao = varFk_Accao

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes both link columns of the row with key varPk_DocumentoDaAccao without loading it
    ''' first, so both stored values are replaced.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoDaAccao As Integer, ByVal varFk_Documento As Integer, ByVal varFk_Accao As Integer)
        Dim item As New DocumentoDaAccao()

        item.Pk_DocumentoDaAccao = varPk_DocumentoDaAccao

        item.Fk_Documento = varFk_Documento

        item.Fk_Accao = varFk_Accao

        ' Without this, Save would treat the record as new and insert a second row instead of
        ' updating the existing one.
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
    ''' Columns(0) to Columns(2) depend on the order in which GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoDaAccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Column-name constants for this table, used by the accessors above.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a structure to have at least one instance field; this one exists
        ''' only for that reason.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoDaAccao As String = "Pk_DocumentoDaAccao"
        Public Shared Fk_Documento As String = "Fk_Documento"
        Public Shared Fk_Accao As String = "Fk_Accao"
    End Structure

#End Region

End Class
End Namespace
