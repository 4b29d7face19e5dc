Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active-record mapping of the dbo.ControloAcessosFSE table, reached through the
''' "SubSonicProviderImagens" provider. The shared schema is built once, on first use, by
''' GetTableSchema. Typed properties read and write values through GetColumnValue and
''' SetColumnValue, using the column names held in Columns. The shared Insert and Update helpers
''' fill a fresh instance and save it under the current user's name. The Serializable and
''' XmlAttribute markings let an instance be serialized with each column as an attribute.
''' </summary>
<Serializable()> _
Public Class ControloAcessosFSE
    Inherits ActiveRecord(Of ControloAcessosFSE)
    ''' <summary>
    ''' Default constructor. The schema is set up first, then the base defaults are applied, then
    ''' MarkNew flags the record as new, so that a later Save inserts a row. Insert and Update both
    ''' start from this constructor.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Applies no SetDefaults. When useDatabaseDefaults is True, ForceDefaults runs instead. When
    ''' it is False, neither default routine runs, and columns keep whatever the base class starts
    ''' them with. Either way the record ends up marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Single point through which the constructors reach the base SetDefaults, so they all apply
    ''' defaults the same way.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied before the load, so columns the
    ''' load fills are overwritten. MarkNew is not called here; the new or loaded state is left to
    ''' LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column/value pair. columnName should be one of the names in Columns, for
    ''' example Columns.EnderecoIP, so that it matches a column declared in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and by the Schema property. The real work happens
    ''' in GetTableSchema, which does nothing once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing. Because of this, shared members
    ''' such as CreateQuery and the *Column properties work before any instance has been
    ''' constructed.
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
    ''' Builds the table definition only while IsSchemaInitialized is False. The order in which
    ''' columns are added fixes their indexes, 0 for Pk_ControloAcessosFSE up to 11 for DeletedBy,
    ''' and the *Column properties below rely on those positions. Inserting or reordering a column
    ''' here shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ControloAcessosFSE", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkControloAcessosFSE As New TableSchema.TableColumn(schema)
            colvarPkControloAcessosFSE.ColumnName = "Pk_ControloAcessosFSE"
            colvarPkControloAcessosFSE.DataType = DbType.Int32
            colvarPkControloAcessosFSE.MaxLength = 0
            ' AutoIncrement with IsPrimaryKey: the database assigns the key on insert. For that
            ' reason Insert never sets Pk_ControloAcessosFSE, while Update must supply it.
            colvarPkControloAcessosFSE.AutoIncrement = True
            colvarPkControloAcessosFSE.IsNullable = False
            colvarPkControloAcessosFSE.IsPrimaryKey = True
            colvarPkControloAcessosFSE.IsForeignKey = False
            colvarPkControloAcessosFSE.IsReadOnly = False
            schema.Columns.Add(colvarPkControloAcessosFSE)

            Dim colvarFkUtilizador As New TableSchema.TableColumn(schema)
            colvarFkUtilizador.ColumnName = "Fk_Utilizador"
            colvarFkUtilizador.DataType = DbType.Int32
            colvarFkUtilizador.MaxLength = 0
            colvarFkUtilizador.AutoIncrement = False
            ' Nullable integer. IsForeignKey is False, so the schema declares no relation for this
            ' column. Only the Fk_Utilizador and Fk_UtilizadorHasValue properties give access to
            ' its NULL state.
            colvarFkUtilizador.IsNullable = True
            colvarFkUtilizador.IsPrimaryKey = False
            colvarFkUtilizador.IsForeignKey = False
            colvarFkUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarFkUtilizador)

            Dim colvarTipoUtilizador As New TableSchema.TableColumn(schema)
            colvarTipoUtilizador.ColumnName = "TipoUtilizador"
            ' AnsiString is a non-Unicode string type, with MaxLength 255 for this column and for
            ' EnderecoIP.
            colvarTipoUtilizador.DataType = DbType.AnsiString
            colvarTipoUtilizador.MaxLength = 255
            colvarTipoUtilizador.AutoIncrement = False
            colvarTipoUtilizador.IsNullable = True
            colvarTipoUtilizador.IsPrimaryKey = False
            colvarTipoUtilizador.IsForeignKey = False
            colvarTipoUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarTipoUtilizador)

            Dim colvarEnderecoIP As New TableSchema.TableColumn(schema)
            colvarEnderecoIP.ColumnName = "EnderecoIP"
            colvarEnderecoIP.DataType = DbType.AnsiString
            colvarEnderecoIP.MaxLength = 255
            colvarEnderecoIP.AutoIncrement = False
            colvarEnderecoIP.IsNullable = True
            colvarEnderecoIP.IsPrimaryKey = False
            colvarEnderecoIP.IsForeignKey = False
            colvarEnderecoIP.IsReadOnly = False
            schema.Columns.Add(colvarEnderecoIP)

            Dim colvarDataEntrada As New TableSchema.TableColumn(schema)
            colvarDataEntrada.ColumnName = "DataEntrada"
            ' Every DateTime column is nullable, and each typed getter maps NULL to 1900-01-01.
            ' The matching *HasValue property is the only way to tell a stored NULL from that
            ' date.
            colvarDataEntrada.DataType = DbType.DateTime
            colvarDataEntrada.MaxLength = 0
            colvarDataEntrada.AutoIncrement = False
            colvarDataEntrada.IsNullable = True
            colvarDataEntrada.IsPrimaryKey = False
            colvarDataEntrada.IsForeignKey = False
            colvarDataEntrada.IsReadOnly = False
            schema.Columns.Add(colvarDataEntrada)

            Dim colvarDataSaida As New TableSchema.TableColumn(schema)
            colvarDataSaida.ColumnName = "DataSaida"
            colvarDataSaida.DataType = DbType.DateTime
            colvarDataSaida.MaxLength = 0
            colvarDataSaida.AutoIncrement = False
            colvarDataSaida.IsNullable = True
            colvarDataSaida.IsPrimaryKey = False
            colvarDataSaida.IsForeignKey = False
            colvarDataSaida.IsReadOnly = False
            schema.Columns.Add(colvarDataSaida)

            ' The audit columns follow: the On columns are nullable DateTime, and the By columns
            ' are AnsiString limited to 100 characters.
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("ControloAcessosFSE", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Goes through the Schema property rather than BaseSchema, so the schema is built if no
    ''' instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The primary-key value. Update sets it to pick which row Save writes, and Insert leaves it
    ''' unset for the database to fill.
    ''' </summary>
    <XmlAttribute("Pk_ControloAcessosFSE")> _
    Public Property Pk_ControloAcessosFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ControloAcessosFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ControloAcessosFSE, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter returns 0 when the column is NULL, so 0 here cannot be told apart from NULL
    ''' without Fk_UtilizadorHasValue. The setter always stores an integer, so NULL can be written
    ''' only through Fk_UtilizadorHasValue = False.
    ''' </summary>
    <XmlAttribute("Fk_Utilizador")> _
    Public Property Fk_Utilizador() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Utilizador)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Utilizador, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of serialization; only the value property appears as an
    ''' attribute. The getter is True exactly when the column is non-NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_UtilizadorHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Utilizador).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Utilizador)
            ' Setting False writes Nothing, which clears the column to NULL.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Utilizador, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_Utilizador, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TipoUtilizador")> _
    Public Property TipoUtilizador() As String
        Get
            ' String columns pass the stored value through unchanged, with no placeholder for
            ' NULL, unlike the integer and date properties.
            Return GetColumnValue(Of String)(Columns.TipoUtilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoUtilizador, value)
        End Set
    End Property

    <XmlAttribute("EnderecoIP")> _
    Public Property EnderecoIP() As String
        Get
            Return GetColumnValue(Of String)(Columns.EnderecoIP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EnderecoIP, value)
        End Set
    End Property

    <XmlAttribute("DataEntrada")> _
    Public Property DataEntrada() As DateTime
        Get
            ' A NULL DataEntrada reads as 1900-01-01 00:00. A stored value of exactly that moment
            ' reads the same, so check DataEntradaHasValue when the difference matters.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEntrada)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEntrada, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataEntradaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEntrada).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern as Fk_UtilizadorHasValue. False clears the column to NULL, and True on
            ' a NULL column stores 1900-01-01, the same value the getter would have shown.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEntrada)
            If (Not value) Then
                SetColumnValue(Columns.DataEntrada, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataEntrada, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DataSaida")> _
    Public Property DataSaida() As DateTime
        Get
            ' NULL reads as 1900-01-01, so a row with no exit time still yields a DateTime. Use
            ' DataSaidaHasValue to detect it.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSaida)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataSaida, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataSaidaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSaida).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills 1900-01-01 only if the column is currently NULL, and
            ' leaves a real exit time untouched.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataSaida)
            If (Not value) Then
                SetColumnValue(Columns.DataSaida, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataSaida, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' NULL maps to 1900-01-01, as for the other date columns.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Uses the same NULL and 1900-01-01 rules as the other *HasValue setters.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returns Nothing when the column is NULL.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' NULL maps to 1900-01-01. ModifiedOnHasValue tells the two apart.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears to NULL, and True fills 1900-01-01 only when the column is empty.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' NULL maps to 1900-01-01. DeletedOnHasValue tells the two apart.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears to NULL, and True fills 1900-01-01 only when the column is empty.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If (Not value) Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates a new record and copies every column except the auto-increment key. The date and
    ''' Fk_Utilizador parameters are non-nullable and are written through setters that store them
    ''' directly, so this helper writes a value to every one of those columns and never NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Utilizador As Integer, ByVal varTipoUtilizador As String, ByVal varEnderecoIP As String, ByVal varDataEntrada As DateTime, ByVal varDataSaida As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New ControloAcessosFSE()

        item.Fk_Utilizador = varFk_Utilizador

        item.TipoUtilizador = varTipoUtilizador

        item.EnderecoIP = varEnderecoIP

        item.DataEntrada = varDataEntrada

        item.DataSaida = varDataSaida

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside a web request the save is made under the request user's name. Otherwise, for
        ' example on a background thread, it is made under the thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a whole row by key without reading it first. Every column is overwritten with the
    ''' supplied values, so any column the caller wants kept must be passed in with its current
    ''' value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ControloAcessosFSE As Integer, ByVal varFk_Utilizador As Integer, ByVal varTipoUtilizador As String, ByVal varEnderecoIP As String, ByVal varDataEntrada As DateTime, ByVal varDataSaida As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New ControloAcessosFSE()

        ' The key chooses which existing row Save changes, since none is loaded from the database.
        item.Pk_ControloAcessosFSE = varPk_ControloAcessosFSE

        item.Fk_Utilizador = varFk_Utilizador

        item.TipoUtilizador = varTipoUtilizador

        item.EnderecoIP = varEnderecoIP

        item.DataEntrada = varDataEntrada

        item.DataSaida = varDataSaida

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The default constructor marked the record new. Clearing IsNew makes Save update the row
        ' with this key instead of inserting a new one.
        item.IsNew = False

        ' Same user-name choice as in Insert: the request user when HttpContext exists, else the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ControloAcessosFSEColumn() As TableSchema.TableColumn
        Get
            ' Looks the column up by position, not by name. Index 0 is correct only while
            ' Pk_ControloAcessosFSE is the first column added in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second column added, Fk_Utilizador. Each following property uses
            ' the next index in the same order.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property TipoUtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataEntradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataSaidaColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is DataSaida, the sixth column added.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 11 is the last column added, DeletedBy. Adding a column at the end of the
            ' schema would take index 12.
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Shared column-name strings used by every property accessor, and available to callers for
    ''' LoadByParam and queries. Each value equals the ColumnName given to that column in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one non-shared member, and shared fields
        ''' do not count, so this instance field lets the structure compile.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_ControloAcessosFSE As String = "Pk_ControloAcessosFSE"
        Public Shared Fk_Utilizador As String = "Fk_Utilizador"
        Public Shared TipoUtilizador As String = "TipoUtilizador"
        Public Shared EnderecoIP As String = "EnderecoIP"
        Public Shared DataEntrada As String = "DataEntrada"
        Public Shared DataSaida As String = "DataSaida"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

#End Region

End Class
End Namespace
