Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' SubSonic active record for dbo LogotipoRelatorioFSE. Each row holds an auto-numbered key, an
''' optional FK_Escola value, three binary logo columns and four audit columns. Nullable integer and
''' date columns are exposed as non-nullable properties: a placeholder stands in for null, and a
''' companion HasValue property tells the two cases apart.
''' </summary>
<Serializable()> _
Public Class LogotipoRelatorioFSE
    Inherits ActiveRecord(Of LogotipoRelatorioFSE)
    ''' <summary>
    ''' Record meant for insertion. The schema comes first because defaults and column access depend
    ''' on it, then the defaults, then MarkNew so that Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' This variant bypasses SetDefaults. ForceDefaults runs only when useDatabaseDefaults is True.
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
    ''' Loads an existing row by its PK_LogotipoRelatorioFSE value, after the schema and defaults
    ''' are in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by one column and value pair. Names come from the Columns structure, for example
    ''' Columns.FK_Escola together with a school number.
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
    ''' Builds the schema on demand. Static members such as CreateQuery and the Column-suffixed
    ''' properties can therefore run before any record exists.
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
    ''' Skipped once IsSchemaInitialized reports a schema. Otherwise it declares nine columns,
    ''' stores them in BaseSchema and registers the table with ProjectosFseProvider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("LogotipoRelatorioFSE", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPKLogotipoRelatorioFSE As New TableSchema.TableColumn(schema)
            ' Columns are added in positions 0 to 8. The index-based Column-suffixed properties
            ' below depend on exactly this order.
            colvarPKLogotipoRelatorioFSE.ColumnName = "PK_LogotipoRelatorioFSE"
            colvarPKLogotipoRelatorioFSE.DataType = DbType.Int32
            colvarPKLogotipoRelatorioFSE.MaxLength = 0
            ' The database generates this key. Insert leaves it unset, and Update uses it to find
            ' the row to overwrite.
            colvarPKLogotipoRelatorioFSE.AutoIncrement = True
            colvarPKLogotipoRelatorioFSE.IsNullable = False
            colvarPKLogotipoRelatorioFSE.IsPrimaryKey = True
            colvarPKLogotipoRelatorioFSE.IsForeignKey = False
            colvarPKLogotipoRelatorioFSE.IsReadOnly = False
            schema.Columns.Add(colvarPKLogotipoRelatorioFSE)

            Dim colvarFKEscola As New TableSchema.TableColumn(schema)
            colvarFKEscola.ColumnName = "FK_Escola"
            colvarFKEscola.DataType = DbType.Int32
            colvarFKEscola.MaxLength = 0
            colvarFKEscola.AutoIncrement = False
            ' Nullable in the table. The FK_Escola property maps a null to 0, so FK_EscolaHasValue
            ' is the way to tell a null from a stored 0.
            colvarFKEscola.IsNullable = True
            colvarFKEscola.IsPrimaryKey = False
            colvarFKEscola.IsForeignKey = False
            colvarFKEscola.IsReadOnly = False
            schema.Columns.Add(colvarFKEscola)

            Dim colvarLogotipoMinisterio As New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterio.ColumnName = "LogotipoMinisterio"
            ' The three logo columns are nullable Binary columns with MaxLength 0. They are read
            ' and written as Byte() arrays.
            colvarLogotipoMinisterio.DataType = DbType.Binary
            colvarLogotipoMinisterio.MaxLength = 0
            colvarLogotipoMinisterio.AutoIncrement = False
            colvarLogotipoMinisterio.IsNullable = True
            colvarLogotipoMinisterio.IsPrimaryKey = False
            colvarLogotipoMinisterio.IsForeignKey = False
            colvarLogotipoMinisterio.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterio)

            Dim colvarLogotipoMinisterioTrabalho As New TableSchema.TableColumn(schema)
            colvarLogotipoMinisterioTrabalho.ColumnName = "LogotipoMinisterioTrabalho"
            colvarLogotipoMinisterioTrabalho.DataType = DbType.Binary
            colvarLogotipoMinisterioTrabalho.MaxLength = 0
            colvarLogotipoMinisterioTrabalho.AutoIncrement = False
            colvarLogotipoMinisterioTrabalho.IsNullable = True
            colvarLogotipoMinisterioTrabalho.IsPrimaryKey = False
            colvarLogotipoMinisterioTrabalho.IsForeignKey = False
            colvarLogotipoMinisterioTrabalho.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoMinisterioTrabalho)

            Dim colvarLogotipoFundoSocialEuropeu As New TableSchema.TableColumn(schema)
            colvarLogotipoFundoSocialEuropeu.ColumnName = "LogotipoFundoSocialEuropeu"
            colvarLogotipoFundoSocialEuropeu.DataType = DbType.Binary
            colvarLogotipoFundoSocialEuropeu.MaxLength = 0
            colvarLogotipoFundoSocialEuropeu.AutoIncrement = False
            colvarLogotipoFundoSocialEuropeu.IsNullable = True
            colvarLogotipoFundoSocialEuropeu.IsPrimaryKey = False
            colvarLogotipoFundoSocialEuropeu.IsForeignKey = False
            colvarLogotipoFundoSocialEuropeu.IsReadOnly = False
            schema.Columns.Add(colvarLogotipoFundoSocialEuropeu)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn and ModifiedOn are nullable DateTime columns. Their properties substitute
            ' 1 January 1900 for null.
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
            ' CreatedBy and ModifiedBy are non-Unicode AnsiString columns with a declared maximum
            ' of 50 characters.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("LogotipoRelatorioFSE", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query on this table. The Schema property is used, so the schema is built
    ''' first if it is missing.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Each column property carries an XmlAttribute named after its column, so XML serialization
    ''' writes the values as attributes.
    ''' </summary>
    <XmlAttribute("PK_LogotipoRelatorioFSE")> _
    Public Property PK_LogotipoRelatorioFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.PK_LogotipoRelatorioFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.PK_LogotipoRelatorioFSE, value)
        End Set
    End Property

    <XmlAttribute("FK_Escola")> _
    Public Property FK_Escola() As Integer
        Get
            ' Reads the column as Nullable(Of Integer) and returns 0 when it is null. A stored 0
            ' and a null both read as 0 here.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Escola)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assigned Integer, 0 included, is stored as a value, so this setter never makes
            ' the column null. Only FK_EscolaHasValue = False does that.
            SetColumnValue(Columns.FK_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML output by XmlIgnore. It reports whether FK_Escola currently holds a value
    ''' rather than null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FK_EscolaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Escola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores Nothing, leaving the column null. Setting True writes the
            ' placeholder 0 only when the column is null, so an existing value is kept. For
            ' example, null then True gives 0, 7 then True stays 7, and 7 then False gives null.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Escola)
            If (Not value) Then
                SetColumnValue(Columns.FK_Escola, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.FK_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raw image bytes, stored and returned as given. This class performs no size or format check
    ''' on them.
    ''' </summary>
    <XmlAttribute("LogotipoMinisterio")> _
    Public Property LogotipoMinisterio() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoMinisterio)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoMinisterio, value)
        End Set
    End Property

    <XmlAttribute("LogotipoMinisterioTrabalho")> _
    Public Property LogotipoMinisterioTrabalho() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoMinisterioTrabalho)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoMinisterioTrabalho, value)
        End Set
    End Property

    <XmlAttribute("LogotipoFundoSocialEuropeu")> _
    Public Property LogotipoFundoSocialEuropeu() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.LogotipoFundoSocialEuropeu)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.LogotipoFundoSocialEuropeu, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1900-01-01, so a stored date of 1 January 1900 looks the
            ' same as a null. CreatedOnHasValue separates the two.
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
            ' Follows the same rule as FK_EscolaHasValue. False clears the column to null. True
            ' sets 1900-01-01 only when it is null, and otherwise leaves the stored date
            ' untouched.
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
            ' The string audit columns have no placeholder and no HasValue companion; the value
            ' from GetColumnValue is returned as is.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A null ModifiedOn reads as 1 January 1900, so check ModifiedOnHasValue before
            ' relying on the date.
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
            ' False writes null. True fills in 1900-01-01 only if ModifiedOn is currently null,
            ' keeping any real date already there.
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

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Builds a new record, copies every argument into it and saves it as an insert, leaving the
    ''' key to the database. Because the parameters are non-nullable types, FK_Escola, CreatedOn and
    ''' ModifiedOn are always written as values. For example, passing 0 stores FK_Escola = 0 rather
    ''' than null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFK_Escola As Integer, ByVal varLogotipoMinisterio As Byte(), ByVal varLogotipoMinisterioTrabalho As Byte(), ByVal varLogotipoFundoSocialEuropeu As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New LogotipoRelatorioFSE()

        item.FK_Escola = varFK_Escola

        item.LogotipoMinisterio = varLogotipoMinisterio

        item.LogotipoMinisterioTrabalho = varLogotipoMinisterioTrabalho

        item.LogotipoFundoSocialEuropeu = varLogotipoFundoSocialEuropeu

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The saving user is the ASP.NET request user when an HttpContext exists, and otherwise
        ' the thread's current principal. The method therefore also runs outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all eight non-key columns of the row identified by varPK_LogotipoRelatorioFSE,
    ''' without reading that row first. Any column that should stay the same must be passed with its
    ''' current value, because every column is assigned.
    ''' </summary>
    Public Shared Sub Update(ByVal varPK_LogotipoRelatorioFSE As Integer, ByVal varFK_Escola As Integer, ByVal varLogotipoMinisterio As Byte(), ByVal varLogotipoMinisterioTrabalho As Byte(), ByVal varLogotipoFundoSocialEuropeu As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New LogotipoRelatorioFSE()

        item.PK_LogotipoRelatorioFSE = varPK_LogotipoRelatorioFSE

        item.FK_Escola = varFK_Escola

        item.LogotipoMinisterio = varLogotipoMinisterio

        item.LogotipoMinisterioTrabalho = varLogotipoMinisterioTrabalho

        item.LogotipoFundoSocialEuropeu = varLogotipoFundoSocialEuropeu

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Marks the fresh instance as existing. Save then issues an update against the primary key
        ' instead of inserting a second row.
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
    ''' Position-based lookups into Schema.Columns. Indices 0 to 8 follow the Add order in
    ''' GetTableSchema, so the two must change together.
    ''' </summary>
    Public Shared ReadOnly Property PK_LogotipoRelatorioFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property FK_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoMinisterioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoMinisterioTrabalhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property LogotipoFundoSocialEuropeuColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' The only place the column names are spelled out. The property accessors use them, and they
    ''' must match the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared PK_LogotipoRelatorioFSE As String = "PK_LogotipoRelatorioFSE"
        Public Shared FK_Escola As String = "FK_Escola"
        Public Shared LogotipoMinisterio As String = "LogotipoMinisterio"
        Public Shared LogotipoMinisterioTrabalho As String = "LogotipoMinisterioTrabalho"
        Public Shared LogotipoFundoSocialEuropeu As String = "LogotipoFundoSocialEuropeu"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

End Class
End Namespace
