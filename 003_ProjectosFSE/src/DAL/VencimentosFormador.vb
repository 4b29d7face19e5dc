Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' One row of the dbo.VencimentosFormador table reached through the "ProjectosFseProvider" data
''' service; every property reads and writes its column through the name strings in Columns, and
''' every constructor builds the shared schema before touching a column.
''' </summary>
<Serializable()> _
Public Class VencimentosFormador
    Inherits ActiveRecord(Of VencimentosFormador)
    ''' <summary>
    ''' A blank record with the schema's defaults, marked new so that Save inserts a row instead of
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the parameterless
    ''' constructor; either way the record is marked new.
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
    ''' Defaults are set first and then overwritten by the values of the row whose
    ''' Pk_VencimentosFormador equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row whose column columnName holds columnValue, after setting defaults.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any column is read or written, since BaseSchema stays Nothing until
    ''' GetTableSchema builds it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first use, so the shared column accessors and CreateQuery work before
    ''' any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard keeps the schema from being rebuilt and registered with the provider again on
        ' each construction.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentosFormador", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkVencimentosFormador As New TableSchema.TableColumn(schema)
            colvarPkVencimentosFormador.ColumnName = "Pk_VencimentosFormador"
            colvarPkVencimentosFormador.DataType = DbType.Int32
            colvarPkVencimentosFormador.MaxLength = 0
            ' The database assigns the key on insert; Insert therefore never sets it.
            colvarPkVencimentosFormador.AutoIncrement = True
            colvarPkVencimentosFormador.IsNullable = False
            colvarPkVencimentosFormador.IsPrimaryKey = True
            colvarPkVencimentosFormador.IsForeignKey = False
            colvarPkVencimentosFormador.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimentosFormador)

            ' Fk_Projecto, Fk_Mes and Ano are all required integers with no foreign-key mapping in
            ' this schema.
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

            Dim colvarFkMes As New TableSchema.TableColumn(schema)
            colvarFkMes.ColumnName = "Fk_Mes"
            colvarFkMes.DataType = DbType.Int32
            colvarFkMes.MaxLength = 0
            colvarFkMes.AutoIncrement = False
            colvarFkMes.IsNullable = False
            colvarFkMes.IsPrimaryKey = False
            colvarFkMes.IsForeignKey = False
            colvarFkMes.IsReadOnly = False
            schema.Columns.Add(colvarFkMes)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = False
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            ' The payment date is kept as nullable text of up to 50 characters, not as a date
            ' type, so its format is whatever callers store.
            Dim colvarDataPagamento As New TableSchema.TableColumn(schema)
            colvarDataPagamento.ColumnName = "DataPagamento"
            colvarDataPagamento.DataType = DbType.String
            colvarDataPagamento.MaxLength = 50
            colvarDataPagamento.AutoIncrement = False
            colvarDataPagamento.IsNullable = True
            colvarDataPagamento.IsPrimaryKey = False
            colvarDataPagamento.IsForeignKey = False
            colvarDataPagamento.IsReadOnly = False
            schema.Columns.Add(colvarDataPagamento)

            ' BaseSchema is set before registration so that Schema no longer rebuilds it, and
            ' registering by table name lets the provider resolve queries on
            ' "VencimentosFormador".
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("VencimentosFormador", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' A new SubSonic query over this table, built from the lazily created schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_VencimentosFormador")> _
    Public Property Pk_VencimentosFormador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentosFormador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentosFormador, value)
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

    <XmlAttribute("Fk_Mes")> _
    Public Property Fk_Mes() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Mes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Mes, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Ano)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlAttribute("DataPagamento")> _
    Public Property DataPagamento() As String
        Get
            ' Can return Nothing, because the column is nullable.
            Return GetColumnValue(Of String)(Columns.DataPagamento)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataPagamento, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Saves a new row with the given values; the database supplies Pk_VencimentosFormador.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varFk_Mes As Integer, ByVal varAno As Integer, ByVal varDataPagamento As String)
        Dim item As New VencimentosFormador()

        item.Fk_Projecto = varFk_Projecto

        item.Fk_Mes = varFk_Mes

        item.Ano = varAno

        item.DataPagamento = varDataPagamento

        ' The name handed to Save is the web user's inside an HTTP request, and otherwise the
        ' current thread principal's, as in a service or a desktop process.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row with key varPk_VencimentosFormador without loading it first,
    ''' so each value must be passed, including an unchanged DataPagamento, or it is overwritten.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentosFormador As Integer, ByVal varFk_Projecto As Integer, ByVal varFk_Mes As Integer, ByVal varAno As Integer, ByVal varDataPagamento As String)
        Dim item As New VencimentosFormador()

        item.Pk_VencimentosFormador = varPk_VencimentosFormador

        item.Fk_Projecto = varFk_Projecto

        item.Fk_Mes = varFk_Mes

        item.Ano = varAno

        item.DataPagamento = varDataPagamento

        ' Without this the record stays marked new from its constructor and Save would insert a
        ' second row instead of updating.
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
    ''' Each index must match the order in which GetTableSchema adds the columns: 0 is the key, 4 is
    ''' DataPagamento.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentosFormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' The column names used by the property accessors and for building queries; they must equal
    ''' the ColumnName values set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_VencimentosFormador As String = "Pk_VencimentosFormador"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared Fk_Mes As String = "Fk_Mes"
        Public Shared Ano As String = "Ano"
        Public Shared DataPagamento As String = "DataPagamento"
    End Structure

#End Region

End Class
End Namespace
