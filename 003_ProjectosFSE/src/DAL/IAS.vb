Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active-record mapping of dbo.IAS: one instance per row, with Ano, ValorIAS and the CreatedOn,
''' ModifiedOn, CreatedBy and ModifiedBy columns, every one nullable except the key.
''' </summary>
<Serializable()> _
Public Class IAS
    Inherits ActiveRecord(Of IAS)
    ''' <summary>
    ''' Creates a fresh unsaved row: the schema comes first, then SetDefaults, then MarkNew so that
    ''' Save will insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults entirely. ForceDefaults fills the columns only when useDatabaseDefaults is
    ''' True; otherwise the row starts empty.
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
    ''' Loads one row by the Pk_IAS value in keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose columnName column equals columnValue; pass a Columns name such as
    ''' Columns.Ano.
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
    ''' Returns the shared schema, building it first if BaseSchema is still Nothing.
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
    ''' Runs only while IsSchemaInitialized is false. It defines seven columns, and their Add order
    ''' sets the indexes 0 to 6 used by the accessors in the Columns Struct region.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("IAS", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkIAS As New TableSchema.TableColumn(schema)
            colvarPkIAS.ColumnName = "Pk_IAS"
            colvarPkIAS.DataType = DbType.Int32
            colvarPkIAS.MaxLength = 0
            ' The database generates Pk_IAS, so Insert takes no key argument.
            colvarPkIAS.AutoIncrement = True
            colvarPkIAS.IsNullable = False
            colvarPkIAS.IsPrimaryKey = True
            colvarPkIAS.IsForeignKey = False
            colvarPkIAS.IsReadOnly = False
            schema.Columns.Add(colvarPkIAS)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            ' Ano is nullable, which is why its property has a HasValue companion.
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarValorIAS As New TableSchema.TableColumn(schema)
            colvarValorIAS.ColumnName = "ValorIAS"
            ' Stored as a floating-point Double, so decimal amounts are subject to binary
            ' rounding.
            colvarValorIAS.DataType = DbType.Double
            colvarValorIAS.MaxLength = 0
            colvarValorIAS.AutoIncrement = False
            colvarValorIAS.IsNullable = True
            colvarValorIAS.IsPrimaryKey = False
            colvarValorIAS.IsForeignKey = False
            colvarValorIAS.IsReadOnly = False
            schema.Columns.Add(colvarValorIAS)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' Both date columns are nullable; their getters substitute a fixed sentinel DateTime
            ' for null.
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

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

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' Non-Unicode text of up to 250 characters, the same as ModifiedBy.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Storing BaseSchema lets the Schema property return without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("IAS", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query builder bound to the IAS schema, which is built on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_IAS")> _
    Public Property Pk_IAS() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_IAS)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_IAS, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Reads Ano as a nullable so that a database null can be detected. Null is reported as
            ' 0, so a stored 0 and a missing Ano look the same here; check AnoHasValue to tell
            ' them apart.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assignment, including 0, makes the column non-null.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the serialised output alongside Ano.
    ''' </summary>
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
            ' Setting False clears Ano to null. Setting True only fills in 0 when Ano is null, so
            ' an Ano of 7 stays 7, while a null Ano becomes 0 and AnoHasValue reads True.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If (Not value) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorIAS")> _
    Public Property ValorIAS() As Double
        Get
            ' Uses the same null-to-0 mapping as Ano: a ValorIAS of null and one of 0.0 both read
            ' 0, and ValorIASHasValue distinguishes them.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIAS)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorIAS, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorIASHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIAS).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False nulls the column. True on a null column writes 0, while True on an existing
            ' value such as 12.5 leaves it unchanged.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIAS)
            If (Not value) Then
                SetColumnValue(Columns.ValorIAS, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.ValorIAS, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn comes back as the fixed sentinel built on the next branch rather
            ' than failing, so callers must treat that value as not set or check
            ' CreatedOnHasValue.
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
            ' Turning the flag on for a null CreatedOn stores the same sentinel the getter
            ' returns, so the getter's output is unchanged while CreatedOnHasValue becomes True.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Mirrors CreatedOn: a null value reads as the same sentinel DateTime.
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
            ' False clears ModifiedOn; True writes the sentinel only if the column is currently
            ' null.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Unlike the numeric and date properties, no substitute value is applied here.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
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
    ''' Builds a new IAS row from the six arguments and saves it under the current identity name.
    ''' That name comes from the ASP.NET request user when HttpContext.Current exists, and from the
    ''' thread principal otherwise.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAno As Integer, ByVal varValorIAS As Double, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New IAS()

        ' Each assignment goes through a property setter, so every nullable column is non-null
        ' after Insert; this helper has no way to insert a null Ano or ValorIAS.
        item.Ano = varAno

        item.ValorIAS = varValorIAS

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes all seven columns of row varPk_IAS from the arguments without loading the row, so any
    ''' column that should not change must be passed its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_IAS As Integer, ByVal varAno As Integer, ByVal varValorIAS As Double, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
        Dim item As New IAS()

        item.Pk_IAS = varPk_IAS

        item.Ano = varAno

        item.ValorIAS = varValorIAS

        item.CreatedOn = varCreatedOn

        item.ModifiedOn = varModifiedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew turns Save into an update of the row keyed by Pk_IAS; if IsNew were left
        ' True, Save would attempt an insert instead.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_IASColumn() As TableSchema.TableColumn
        Get
            ' Index 0 matches the first Add in GetTableSchema; reordering those Adds would shift
            ' every accessor here.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ValorIASColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is the last column added, ModifiedBy.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' Required because a Visual Basic Structure needs at least one instance member; the Shared
        ''' names are the constants passed to GetColumnValue and SetColumnValue.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_IAS As String = "Pk_IAS"
        Public Shared Ano As String = "Ano"
        Public Shared ValorIAS As String = "ValorIAS"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

End Class
End Namespace
