Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' ActiveRecord for the dbo Medida table, reached through the provider named
''' "ProjectosFseProvider". Each instance holds one row's column values, and the shared members
''' build and expose the table schema.
''' </summary>
<Serializable()> _
Public Class Medida
    Inherits ActiveRecord(Of Medida)
    ''' <summary>
    ''' Makes sure the schema exists, applies SetDefaults, then marks the record new so that a later
    ''' Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs in place of SetDefaults. When it is
    ''' False, neither runs, so the columns start unset. The record is marked new in both cases.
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
    ''' Loads the row whose key Pk_Medida equals keyID. Defaults are set first and then replaced by
    ''' the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by comparing columnName with columnValue. The name should be one of the strings in the
    ''' Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, because reading or writing a column by name needs the
    ''' shared schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first read, so CreateQuery and the column accessors work before any
    ''' Medida has been constructed.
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
    ''' Builds the column definitions only once, guarded by IsSchemaInitialized. The order of the
    ''' Adds fixes indexes 0 to 4 used by the XxxColumn properties below. A new column must be
    ''' appended at the end, or those indexes must change with it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Medida", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMedida As New TableSchema.TableColumn(schema)
            colvarPkMedida.ColumnName = "Pk_Medida"
            colvarPkMedida.DataType = DbType.Int32
            colvarPkMedida.MaxLength = 0
            ' The database assigns the key on insert, which is why Insert never sets Pk_Medida.
            colvarPkMedida.AutoIncrement = True
            colvarPkMedida.IsNullable = False
            colvarPkMedida.IsPrimaryKey = True
            colvarPkMedida.IsForeignKey = False
            colvarPkMedida.IsReadOnly = False
            schema.Columns.Add(colvarPkMedida)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' AnsiString maps to a non-Unicode text type. Designacao holds up to 500 characters
            ' and may not be null.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 500
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarAbreviatura As New TableSchema.TableColumn(schema)
            colvarAbreviatura.ColumnName = "Abreviatura"
            colvarAbreviatura.DataType = DbType.AnsiString
            colvarAbreviatura.MaxLength = 50
            colvarAbreviatura.AutoIncrement = False
            colvarAbreviatura.IsNullable = False
            colvarAbreviatura.IsPrimaryKey = False
            colvarAbreviatura.IsForeignKey = False
            colvarAbreviatura.IsReadOnly = False
            schema.Columns.Add(colvarAbreviatura)

            Dim colvarCodigo As New TableSchema.TableColumn(schema)
            colvarCodigo.ColumnName = "Codigo"
            colvarCodigo.DataType = DbType.AnsiString
            colvarCodigo.MaxLength = 50
            colvarCodigo.AutoIncrement = False
            colvarCodigo.IsNullable = False
            colvarCodigo.IsPrimaryKey = False
            colvarCodigo.IsForeignKey = False
            colvarCodigo.IsReadOnly = False
            schema.Columns.Add(colvarCodigo)

            Dim colvarNovaMedida2016 As New TableSchema.TableColumn(schema)
            colvarNovaMedida2016.ColumnName = "NovaMedida2016"
            colvarNovaMedida2016.DataType = DbType.AnsiString
            colvarNovaMedida2016.MaxLength = 50
            colvarNovaMedida2016.AutoIncrement = False
            ' NovaMedida2016 is the only nullable column in this table. Its property is a plain
            ' String, so a null comes back as Nothing.
            colvarNovaMedida2016.IsNullable = True
            colvarNovaMedida2016.IsPrimaryKey = False
            colvarNovaMedida2016.IsForeignKey = False
            colvarNovaMedida2016.IsReadOnly = False
            schema.Columns.Add(colvarNovaMedida2016)

            ' BaseSchema is set before registration. Registering the schema with the provider
            ' under the table name lets queries built elsewhere find it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("Medida", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Each call returns a separate query bound to this table's schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_Medida")> _
    Public Property Pk_Medida() As Integer
        Get
            ' Reads from the record's column store by name. The names come from the Columns
            ' structure and must equal the ColumnName values set in GetTableSchema.
            Return GetColumnValue(Of Integer)(Columns.Pk_Medida)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Medida, value)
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

    <XmlAttribute("Abreviatura")> _
    Public Property Abreviatura() As String
        Get
            Return GetColumnValue(Of String)(Columns.Abreviatura)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Abreviatura, value)
        End Set
    End Property

    <XmlAttribute("Codigo")> _
    Public Property Codigo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Codigo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Codigo, value)
        End Set
    End Property

    <XmlAttribute("NovaMedida2016")> _
    Public Property NovaMedida2016() As String
        Get
            Return GetColumnValue(Of String)(Columns.NovaMedida2016)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NovaMedida2016, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts one row in a single call. The key is left to the database, and Save receives the
    ''' current user's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varDesignacao As String, ByVal varAbreviatura As String, ByVal varCodigo As String, ByVal varNovaMedida2016 As String)
        Dim item As New Medida()

        item.Designacao = varDesignacao

        item.Abreviatura = varAbreviatura

        item.Codigo = varCodigo

        item.NovaMedida2016 = varNovaMedida2016

        ' Inside a web request, the name comes from the request's user. Outside one, it comes from
        ' the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes all four non-key columns from the arguments without reading the row first. A caller
    ''' must therefore pass the current value of any column it does not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Medida As Integer, ByVal varDesignacao As String, ByVal varAbreviatura As String, ByVal varCodigo As String, ByVal varNovaMedida2016 As String)
        Dim item As New Medida()

        item.Pk_Medida = varPk_Medida

        item.Designacao = varDesignacao

        item.Abreviatura = varAbreviatura

        item.Codigo = varCodigo

        item.NovaMedida2016 = varNovaMedida2016

        ' New() marked the record as new. Clearing IsNew makes Save update the row with key
        ' varPk_Medida instead of inserting a row.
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
    ''' Index 0 is Pk_Medida only because that column was added first in GetTableSchema. The same
    ''' holds for indexes 1 to 4 below.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MedidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AbreviaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NovaMedida2016Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Column-name constants used by the property accessors and by callers building queries. Each
    ''' string must equal the ColumnName given in the schema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Medida As String = "Pk_Medida"
        Public Shared Designacao As String = "Designacao"
        Public Shared Abreviatura As String = "Abreviatura"
        Public Shared Codigo As String = "Codigo"
        Public Shared NovaMedida2016 As String = "NovaMedida2016"
    End Structure

#End Region

End Class
End Namespace
