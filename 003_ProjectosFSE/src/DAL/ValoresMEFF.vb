Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for dbo.ValoresMEFF: a date, a Double value and a Unicode description, optionally
''' tied to a project key. All four non-key columns are nullable. Data, Valor and Fk_Projecto each
''' pair a getter that substitutes a fixed value for NULL with a HasValue property that tests or
''' clears the column. The metadata is built once in GetTableSchema and shared by every instance.
''' </summary>
<Serializable()> _
Public Class ValoresMEFF
    Inherits ActiveRecord(Of ValoresMEFF)
    ''' <summary>
    ''' Blank record: schema first, then defaults, then marked new so that Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' The only constructor without SetDefaults. True runs the base class's ForceDefaults; False
    ''' leaves every column unset.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper over the base class's SetDefaults, used by the other three constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row with this key over the defaults just set.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column equality, e.g. (Columns.Fk_Projecto, key); the base class decides which
    ''' row is used when several match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this; after the first build, GetTableSchema does nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lets static members such as CreateQuery use the metadata before any record is constructed.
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
    ''' Registers five columns with ProjectosFseProvider once. The order of the Add calls sets the
    ''' indices 0 to 4 read by the *Column properties, so adding or moving a column here means
    ''' updating those properties too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ValoresMEFF", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkValoresMEFF As New TableSchema.TableColumn(schema)
            colvarPkValoresMEFF.ColumnName = "Pk_ValoresMEFF"
            colvarPkValoresMEFF.DataType = DbType.Int32
            colvarPkValoresMEFF.MaxLength = 0
            ' Database-generated key; Insert never sets it.
            colvarPkValoresMEFF.AutoIncrement = True
            colvarPkValoresMEFF.IsNullable = False
            colvarPkValoresMEFF.IsPrimaryKey = True
            colvarPkValoresMEFF.IsForeignKey = False
            colvarPkValoresMEFF.IsReadOnly = False
            schema.Columns.Add(colvarPkValoresMEFF)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Nullable date; the Data getter turns NULL into a placeholder value.
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarValor As New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            schema.Columns.Add(colvarValor)

            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            ' DbType.String holds Unicode text, unlike the AnsiString text columns of the other
            ' tables, here up to 500 characters.
            colvarDescricao.DataType = DbType.String
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            ' Nullable and not declared as a foreign key, so the schema carries no relation to a
            ' project table.
            colvarFkProjecto.IsNullable = True
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            ' From this assignment on, Schema returns the table without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("ValoresMEFF", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Query over this table; Schema builds the metadata first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_ValoresMEFF")> _
    Public Property Pk_ValoresMEFF() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ValoresMEFF)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ValoresMEFF, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            ' A NULL date reads as the placeholder built two lines below, so callers get a valid
            ' DateTime rather than an error. Only DataHasValue tells a NULL from a stored
            ' placeholder.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized. Writing False stores NULL. Writing True on a NULL Data stores the same
    ''' placeholder the getter already returned, so Data reads the same before and after, but the
    ''' column now holds a value. On a set Data, True changes nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
            If (Not value) Then
                SetColumnValue(Columns.Data, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            ' NULL reads as 0, which is indistinguishable from a stored 0 without ValorHasValue.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    ''' <summary>
    ''' Writing False stores NULL. Writing True stores 0.0 only if Valor is NULL, so a stored 3.75
    ''' survives.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
            If (Not value) Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            ' Text column with no HasValue companion; its value is returned as the base class
            ' gives it.
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            ' A NULL project key reads as 0; Fk_ProjectoHasValue separates the two cases.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Projecto)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    ''' <summary>
    ''' Writing False clears the key to NULL. Writing True on a NULL key stores 0; on a set key such
    ''' as 12 it keeps 12.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProjectoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Projecto).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Projecto)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Projecto, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_Projecto, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Every argument is written as given, so this method cannot leave Data, Valor or Fk_Projecto
    ''' NULL; to clear one, set its HasValue property to False on an instance before Save. The key
    ''' comes from the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varData As DateTime, ByVal varValor As Double, ByVal varDescricao As String, ByVal varFk_Projecto As Integer)
        Dim item As New ValoresMEFF()

        item.Data = varData

        item.Valor = varValor

        item.Descricao = varDescricao

        item.Fk_Projecto = varFk_Projecto

        ' Save gets the user name from the web request when there is one, otherwise from the
        ' thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all four columns of the row with this key without reading it first, so any column
    ''' not meant to change must be passed with its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ValoresMEFF As Integer, ByVal varData As DateTime, ByVal varValor As Double, ByVal varDescricao As String, ByVal varFk_Projecto As Integer)
        Dim item As New ValoresMEFF()

        item.Pk_ValoresMEFF = varPk_ValoresMEFF

        item.Data = varData

        item.Valor = varValor

        item.Descricao = varDescricao

        item.Fk_Projecto = varFk_Projecto

        ' Needed after construction; otherwise the record stays new and Save would insert another
        ' row.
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
    ''' Index 0 is the first Add in GetTableSchema; indices up to 4 follow the same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ValoresMEFFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Column names used by every property and accepted by the name-and-value constructor.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_ValoresMEFF As String = "Pk_ValoresMEFF"
        Public Shared Data As String = "Data"
        Public Shared Valor As String = "Valor"
        Public Shared Descricao As String = "Descricao"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
    End Structure

#End Region

End Class
End Namespace
