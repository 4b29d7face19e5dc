Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' SubSonic active record for dbo MEFF. Each row has an auto-numbered key, a required Fk_Projecto
''' value, a required Designacao text and an optional Submetido flag.
''' </summary>
<Serializable()> _
Public Class MEFF
    Inherits ActiveRecord(Of MEFF)
    ''' <summary>
    ''' Order matters here. The schema is built before defaults are applied, and MarkNew then flags
    ''' the record so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Leaves out SetDefaults. ForceDefaults is called only when useDatabaseDefaults is True.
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
    ''' Loads the MEFF row whose Pk_MEFF equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column and value. Names are taken from the Columns structure, for example
    ''' Columns.Fk_Projecto with a project number.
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
    ''' Lazy schema accessor. CreateQuery and the static Column-suffixed properties go through it,
    ''' so they work without an instance.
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
    ''' Skipped once IsSchemaInitialized is true. Otherwise it declares four columns in index order
    ''' 0 to 3, sets BaseSchema and registers the table with ProjectosFseProvider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("MEFF", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMEFF As New TableSchema.TableColumn(schema)
            colvarPkMEFF.ColumnName = "Pk_MEFF"
            colvarPkMEFF.DataType = DbType.Int32
            colvarPkMEFF.MaxLength = 0
            ' The key is generated by the database, so Insert takes no value for it.
            colvarPkMEFF.AutoIncrement = True
            colvarPkMEFF.IsNullable = False
            colvarPkMEFF.IsPrimaryKey = True
            colvarPkMEFF.IsForeignKey = False
            colvarPkMEFF.IsReadOnly = False
            schema.Columns.Add(colvarPkMEFF)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' Designacao is a non-nullable Unicode String column with a declared maximum of 250
            ' characters.
            colvarDesignacao.DataType = DbType.String
            colvarDesignacao.MaxLength = 250
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarSubmetido As New TableSchema.TableColumn(schema)
            colvarSubmetido.ColumnName = "Submetido"
            colvarSubmetido.DataType = DbType.Boolean
            colvarSubmetido.MaxLength = 0
            colvarSubmetido.AutoIncrement = False
            ' Submetido is the only nullable column in this table. Its property reads null as
            ' False, and SubmetidoHasValue distinguishes that from a stored False.
            colvarSubmetido.IsNullable = True
            colvarSubmetido.IsPrimaryKey = False
            colvarSubmetido.IsForeignKey = False
            colvarSubmetido.IsReadOnly = False
            schema.Columns.Add(colvarSubmetido)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("MEFF", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query on MEFF, building the schema through Schema first if it does not exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_MEFF")> _
    Public Property Pk_MEFF() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MEFF)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MEFF, value)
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

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Submetido")> _
    Public Property Submetido() As Boolean
        Get
            ' Reads the column as Nullable(Of Boolean). A null and a stored False both return
            ' False.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Submetido)
            If Not (tempValue.HasValue) Then
                Return False
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores False, not null. Only SubmetidoHasValue = False clears the
            ' column.
            SetColumnValue(Columns.Submetido, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubmetidoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Submetido).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True writes False only when the column is null, so
            ' a stored True survives. For example, null then True becomes False, and True then
            ' True stays True.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Submetido)
            If (Not value) Then
                SetColumnValue(Columns.Submetido, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Submetido, False)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a new MEFF row. Because Submetido is a non-nullable parameter, a new row always gets
    ''' True or False, never null. Save receives the HTTP request user's name if a request exists,
    ''' and otherwise the thread principal's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varDesignacao As String, ByVal varSubmetido As Boolean)
        Dim item As New MEFF()

        item.Fk_Projecto = varFk_Projecto

        item.Designacao = varDesignacao

        item.Submetido = varSubmetido

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates the row with key varPk_MEFF by overwriting the other three columns with the given
    ''' values. The row is not read first, so every column takes the supplied value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MEFF As Integer, ByVal varFk_Projecto As Integer, ByVal varDesignacao As String, ByVal varSubmetido As Boolean)
        Dim item As New MEFF()

        item.Pk_MEFF = varPk_MEFF

        item.Fk_Projecto = varFk_Projecto

        item.Designacao = varDesignacao

        item.Submetido = varSubmetido

        ' Without this line, Save would treat the fresh instance as new and insert it instead of
        ' updating the existing row.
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
    ''' Indices 0 to 3 mirror the Add order in GetTableSchema. Changing one without the other
    ''' returns the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MEFFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property SubmetidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Column-name constants that the properties pass to GetColumnValue and SetColumnValue. They
    ''' must match the names declared in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MEFF As String = "Pk_MEFF"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared Designacao As String = "Designacao"
        Public Shared Submetido As String = "Submetido"
    End Structure

#End Region

End Class
End Namespace
