Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Maps the dbo table BancoDeHoras, through the ProjectosFseProvider data provider, to a SubSonic
''' active record with one typed property per column. Every column but the key can be NULL. Each
''' nullable value or date column is exposed twice: a plain property that turns NULL into a fixed
''' default (0, False or 1900-01-01), and a companion HasValue property that tells NULL apart from
''' that default and can set NULL. String columns have only the plain property. The shared Insert
''' and Update methods save a whole row in one call.
''' </summary>
<Serializable()> _
Public Class BancoDeHoras
    Inherits ActiveRecord(Of BancoDeHoras)
    ''' <summary>
    ''' Builds an unsaved record: the schema is loaded first, then the SetDefaults defaults are
    ''' applied, and MarkNew flags the record so a later Save inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults applies the defaults instead of SetDefaults.
    ''' When it is False, neither SetDefaults nor ForceDefaults runs, so the record is only marked
    ''' new, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so that the three constructors not taking useDatabaseDefaults apply
    ''' defaults the same way, always after SetSQLProps has loaded the schema.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row through LoadByKey, using the value given as the primary key. MarkNew
    ''' is not called here, unlike the constructors that build an unsaved record.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record through LoadByParam, matching the value against the named column. The
    ''' column name should be one of the strings in Columns, so that it matches a column in the
    ''' schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this first, so the table schema is registered before any column value
    ''' is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is still Nothing, so shared members such
    ''' as CreateQuery and the Column properties work before any instance has been created.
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
    ''' Runs its body only while IsSchemaInitialized is False, so the schema is built and registered
    ''' with the provider once. The order in which columns are added is the order that the Column
    ''' properties below read by position.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("BancoDeHoras", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkBancoDeHoras As New TableSchema.TableColumn(schema)
            colvarPkBancoDeHoras.ColumnName = "Pk_BancoDeHoras"
            colvarPkBancoDeHoras.DataType = DbType.Int32
            colvarPkBancoDeHoras.MaxLength = 0
            colvarPkBancoDeHoras.AutoIncrement = True
            colvarPkBancoDeHoras.IsNullable = False
            colvarPkBancoDeHoras.IsPrimaryKey = True
            colvarPkBancoDeHoras.IsForeignKey = False
            colvarPkBancoDeHoras.IsReadOnly = False
            schema.Columns.Add(colvarPkBancoDeHoras)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = True
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            ' NIF is held as a 32-bit integer, so a value above 2147483647 cannot be stored in it,
            ' and leading zeros are not kept.
            Dim colvarNIF As New TableSchema.TableColumn(schema)
            colvarNIF.ColumnName = "NIF"
            colvarNIF.DataType = DbType.Int32
            colvarNIF.MaxLength = 0
            colvarNIF.AutoIncrement = False
            colvarNIF.IsNullable = True
            colvarNIF.IsPrimaryKey = False
            colvarNIF.IsForeignKey = False
            colvarNIF.IsReadOnly = False
            schema.Columns.Add(colvarNIF)

            ' NumHoras is a Double, so fractional hours such as 7.5 are kept, unlike the
            ' whole-number Meses and Ano columns.
            Dim colvarNumHoras As New TableSchema.TableColumn(schema)
            colvarNumHoras.ColumnName = "NumHoras"
            colvarNumHoras.DataType = DbType.Double
            colvarNumHoras.MaxLength = 0
            colvarNumHoras.AutoIncrement = False
            colvarNumHoras.IsNullable = True
            colvarNumHoras.IsPrimaryKey = False
            colvarNumHoras.IsForeignKey = False
            colvarNumHoras.IsReadOnly = False
            schema.Columns.Add(colvarNumHoras)

            Dim colvarMeses As New TableSchema.TableColumn(schema)
            colvarMeses.ColumnName = "Meses"
            colvarMeses.DataType = DbType.Int32
            colvarMeses.MaxLength = 0
            colvarMeses.AutoIncrement = False
            colvarMeses.IsNullable = True
            colvarMeses.IsPrimaryKey = False
            colvarMeses.IsForeignKey = False
            colvarMeses.IsReadOnly = False
            schema.Columns.Add(colvarMeses)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarProcessado As New TableSchema.TableColumn(schema)
            colvarProcessado.ColumnName = "Processado"
            colvarProcessado.DataType = DbType.Boolean
            colvarProcessado.MaxLength = 0
            colvarProcessado.AutoIncrement = False
            colvarProcessado.IsNullable = True
            colvarProcessado.IsPrimaryKey = False
            colvarProcessado.IsForeignKey = False
            colvarProcessado.IsReadOnly = False
            schema.Columns.Add(colvarProcessado)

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
            ' The three audit name columns (CreatedBy, ModifiedBy and DeletedBy) are ANSI strings
            ' with a MaxLength of 255.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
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
            colvarDeletedBy.MaxLength = 255
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the schema is registered, so the Schema property
            ' returns it from this point on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("BancoDeHoras", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query on this table. It goes through the Schema property, so the schema is built
    ''' first if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The key column is not nullable, so it is read directly as an Integer, with no NULL fallback
    ''' and no HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_BancoDeHoras")> _
    Public Property Pk_BancoDeHoras() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_BancoDeHoras)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_BancoDeHoras, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            ' A NULL Fk_Projecto is read as 0, so the getter alone cannot tell a missing project
            ' from a stored 0. Use Fk_ProjectoHasValue to tell the two apart.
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
    ''' Setting False writes NULL. Setting True writes 0 only when the column is NULL and leaves any
    ''' stored value alone. For example, with Fk_Projecto 12, setting True keeps 12; with NULL it
    ''' becomes 0.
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

    <XmlAttribute("NIF")> _
    Public Property NIF() As Integer
        Get
            ' Follows the Fk_Projecto pattern: a NULL NIF comes back as 0, and NIFHasValue below
            ' tells the two apart.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NIF)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NIF, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Fk_ProjectoHasValue: False clears NIF to NULL, and True fills in 0 only when no
    ''' value is stored.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NIFHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NIF).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NIF)
            If (Not value) Then
                SetColumnValue(Columns.NIF, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NIF, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NumHoras")> _
    Public Property NumHoras() As Double
        Get
            ' A NULL NumHoras is read as 0.0, the same value as a stored zero hours.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHoras, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumHorasHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL NumHoras stores 0. A stored value such as 7.5 is left
            ' unchanged.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras)
            If (Not value) Then
                SetColumnValue(Columns.NumHoras, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumHoras, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Meses")> _
    Public Property Meses() As Integer
        Get
            ' A NULL Meses is read as 0, which is also outside the usual month range, so 0 may
            ' mean either NULL or a stored 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Meses)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Meses, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesesHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Meses).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Meses)
            If (Not value) Then
                SetColumnValue(Columns.Meses, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Meses, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A NULL Ano is read as 0. AnoHasValue tells this apart from a stored 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If (Not value) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Processado")> _
    Public Property Processado() As Boolean
        Get
            ' A NULL Processado is read as False, so an unset flag and an explicit False look the
            ' same unless ProcessadoHasValue is checked.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Processado)
            If Not (tempValue.HasValue) Then
                Return False
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Processado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProcessadoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Processado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL Processado stores False rather than True. The HasValue setter
            ' only makes the column non-NULL and never sets the flag itself.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Processado)
            If (Not value) Then
                SetColumnValue(Columns.Processado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Processado, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL CreatedOn is read as 1900-01-01. Assigning that date through the setter
            ' stores it as a real value, so the column is then no longer NULL.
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
            ' Setting True on a NULL CreatedOn stores 1900-01-01. Setting False clears it to NULL.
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
            ' String columns have no HasValue companion. The getter returns whatever
            ' GetColumnValue gives for the column, with no default put in its place.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' ModifiedOn uses the same 1900-01-01 fallback as CreatedOn. ModifiedOnHasValue tells
            ' a real date apart from NULL.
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
            ' DeletedOn uses the same 1900-01-01 fallback. A caller checking whether a row is
            ' deleted should use DeletedOnHasValue, since the plain property never returns
            ' Nothing.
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
    ''' Builds a new record, assigns every column except the generated key, and saves it as an
    ''' insert. Each date is assigned through its property, so none of the three date columns can be
    ''' left NULL by this method. Passing New DateTime(1900, 1, 1) for DeletedOn stores that date
    ''' rather than NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varNIF As Integer, ByVal varNumHoras As Double, ByVal varMeses As Integer, ByVal varAno As Integer, ByVal varProcessado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New BancoDeHoras()

        item.Fk_Projecto = varFk_Projecto

        item.NIF = varNIF

        item.NumHoras = varNumHoras

        item.Meses = varMeses

        item.Ano = varAno

        item.Processado = varProcessado

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Save is given a user name: the web request's user when a current HTTP context exists,
        ' otherwise the name of the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a record without loading it, assigns the key and every other column, then saves it as
    ''' an update. Because every column is assigned, callers must pass the current values for any
    ''' columns they mean to keep, not only the ones that change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_BancoDeHoras As Integer, ByVal varFk_Projecto As Integer, ByVal varNIF As Integer, ByVal varNumHoras As Double, ByVal varMeses As Integer, ByVal varAno As Integer, ByVal varProcessado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New BancoDeHoras()

        item.Pk_BancoDeHoras = varPk_BancoDeHoras

        item.Fk_Projecto = varFk_Projecto

        item.NIF = varNIF

        item.NumHoras = varNumHoras

        item.Meses = varMeses

        item.Ano = varAno

        item.Processado = varProcessado

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Setting IsNew to False makes Save update the row with the given key instead of inserting
        ' a new one.
        item.IsNew = False

        ' The user name passed to Save is chosen the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each Column property reads the schema by position, so the indexes 0 to 12 rely on the order
    ''' the columns are added in GetTableSchema. Reordering those additions without changing these
    ''' indexes would return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_BancoDeHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NIFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ProcessadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names used as keys by GetColumnValue and SetColumnValue. Each string must
    ''' match a ColumnName in GetTableSchema exactly, or the properties would refer to a column the
    ''' schema does not have.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_BancoDeHoras As String = "Pk_BancoDeHoras"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared NIF As String = "NIF"
        Public Shared NumHoras As String = "NumHoras"
        Public Shared Meses As String = "Meses"
        Public Shared Ano As String = "Ano"
        Public Shared Processado As String = "Processado"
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
