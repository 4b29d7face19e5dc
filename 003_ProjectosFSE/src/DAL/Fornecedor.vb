Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Each instance holds one row of the dbo Fornecedor table. Constructors build the shared schema
''' first and then either mark the record as new or load it. Properties go through the column names
''' in Columns, and the nullable Fk_FornecedorGestContEsc is exposed as an Integer plus a HasValue
''' flag.
''' </summary>
<Serializable()> _
Public Class Fornecedor
    Inherits ActiveRecord(Of Fornecedor)
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults; ForceDefaults runs only when useDatabaseDefaults is True, and MarkNew
    ''' still makes a later Save insert a row.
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
    ''' Loads the row whose Pk_Fornecedor equals keyID, after the schema is ready and SetDefaults
    ''' has run.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column and value, for example ("NIF", someNif), instead of by the key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Creates the schema lazily, so shared members such as CreateQuery and NIFColumn can be used
    ''' before any instance exists.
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
    ''' Builds the table only once, guarded by IsSchemaInitialized. The Add order fixes the indexes
    ''' used by the ...Column properties: 0 Pk_Fornecedor, 1 Designacao, 2 Fk_FornecedorGestContEsc,
    ''' 3 NIF.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Fornecedor", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkFornecedor As New TableSchema.TableColumn(schema)
            colvarPkFornecedor.ColumnName = "Pk_Fornecedor"
            colvarPkFornecedor.DataType = DbType.Int32
            colvarPkFornecedor.MaxLength = 0
            ' The key is an identity column filled by the database, which is why Insert takes no
            ' key argument.
            colvarPkFornecedor.AutoIncrement = True
            colvarPkFornecedor.IsNullable = False
            colvarPkFornecedor.IsPrimaryKey = True
            colvarPkFornecedor.IsForeignKey = False
            colvarPkFornecedor.IsReadOnly = False
            schema.Columns.Add(colvarPkFornecedor)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' Designacao is required non-Unicode text of at most 500 characters.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 500
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarFkFornecedorGestContEsc As New TableSchema.TableColumn(schema)
            colvarFkFornecedorGestContEsc.ColumnName = "Fk_FornecedorGestContEsc"
            colvarFkFornecedorGestContEsc.DataType = DbType.Int32
            colvarFkFornecedorGestContEsc.MaxLength = 0
            colvarFkFornecedorGestContEsc.AutoIncrement = False
            ' This integer may be null, and the schema declares no relation for it.
            colvarFkFornecedorGestContEsc.IsNullable = True
            colvarFkFornecedorGestContEsc.IsPrimaryKey = False
            colvarFkFornecedorGestContEsc.IsForeignKey = False
            colvarFkFornecedorGestContEsc.IsReadOnly = False
            schema.Columns.Add(colvarFkFornecedorGestContEsc)

            Dim colvarNIF As New TableSchema.TableColumn(schema)
            colvarNIF.ColumnName = "NIF"
            colvarNIF.DataType = DbType.AnsiString
            ' NIF is non-Unicode text of at most 20 characters and may be null.
            colvarNIF.MaxLength = 20
            colvarNIF.AutoIncrement = False
            colvarNIF.IsNullable = True
            colvarNIF.IsPrimaryKey = False
            colvarNIF.IsForeignKey = False
            colvarNIF.IsReadOnly = False
            schema.Columns.Add(colvarNIF)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("Fornecedor", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a fresh query over the Fornecedor schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_Fornecedor")> _
    Public Property Pk_Fornecedor() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Fornecedor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Fornecedor, value)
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

    <XmlAttribute("Fk_FornecedorGestContEsc")> _
    Public Property Fk_FornecedorGestContEsc() As Integer
        Get
            ' A NULL column reads as 0, so this getter cannot tell 0 apart from no value; use
            ' Fk_FornecedorGestContEscHasValue for that check.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FornecedorGestContEsc)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_FornecedorGestContEsc, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper flag out of the XML output; only the real columns are
    ''' serialized.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FornecedorGestContEscHasValue As Boolean
        Get
            ' Returns True whenever the column holds any value, including 0.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FornecedorGestContEsc).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes NULL. Setting True on a null column writes 0, while setting
            ' True when a value already exists leaves it as it is, so 12 stays 12.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FornecedorGestContEsc)
            If (Not value) Then
                SetColumnValue(Columns.Fk_FornecedorGestContEsc, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_FornecedorGestContEsc, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NIF")> _
    Public Property NIF() As String
        Get
            Return GetColumnValue(Of String)(Columns.NIF)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NIF, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The foreign value goes through the Integer setter, so passing 0 stores 0 rather than NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varDesignacao As String, ByVal varFk_FornecedorGestContEsc As Integer, ByVal varNIF As String)
        Dim item As New Fornecedor()

        item.Designacao = varDesignacao

        item.Fk_FornecedorGestContEsc = varFk_FornecedorGestContEsc

        item.NIF = varNIF

        ' In a web request the request user's name is passed to Save; otherwise the thread
        ' principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes the given values to the row whose key is varPk_Fornecedor, with no read beforehand.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Fornecedor As Integer, ByVal varDesignacao As String, ByVal varFk_FornecedorGestContEsc As Integer, ByVal varNIF As String)
        Dim item As New Fornecedor()

        item.Pk_Fornecedor = varPk_Fornecedor

        item.Designacao = varDesignacao

        item.Fk_FornecedorGestContEsc = varFk_FornecedorGestContEsc

        item.NIF = varNIF

        ' Clears the new-row flag that the constructor set, so Save updates the existing row
        ' rather than inserting one.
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
    ''' Returns the column by position, which relies on the Add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FornecedorGestContEscColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NIFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names as shared strings and serves as the key for every GetColumnValue and
    ''' SetColumnValue call.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' VB requires a structure to have an instance member, so this field exists to let Columns
        ''' compile.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Fornecedor As String = "Pk_Fornecedor"
        Public Shared Designacao As String = "Designacao"
        Public Shared Fk_FornecedorGestContEsc As String = "Fk_FornecedorGestContEsc"
        Public Shared NIF As String = "NIF"
    End Structure

#End Region

End Class
End Namespace
