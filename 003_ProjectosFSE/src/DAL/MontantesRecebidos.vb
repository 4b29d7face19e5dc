Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' ActiveRecord for the dbo MontantesRecebidos table. Each row records an amount for a project,
''' identified by Fk_PRojecto, with a text Data, a Double Valor and a Descricao. Every column except
''' the key and Fk_PRojecto may be null.
''' </summary>
<Serializable()> _
Public Class MontantesRecebidos
    Inherits ActiveRecord(Of MontantesRecebidos)
    ''' <summary>
    ''' Ensures the schema, applies SetDefaults and marks the record new, so the first Save inserts
    ''' a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True runs ForceDefaults, and False applies no defaults at all. The record is then marked
    ''' new.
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
    ''' Loads the row whose key Pk_MontantesRecebidos equals keyID, replacing the defaults set just
    ''' before.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one named column and value. The name should come from the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before any column access, because the column store is looked up
    ''' through the shared schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first read if needed, so the shared members work before any instance is
    ''' created.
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
    ''' Defines the five columns once, guarded by IsSchemaInitialized. The index-based XxxColumn
    ''' properties depend on the order of these Adds.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("MontantesRecebidos", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMontantesRecebidos As New TableSchema.TableColumn(schema)
            colvarPkMontantesRecebidos.ColumnName = "Pk_MontantesRecebidos"
            colvarPkMontantesRecebidos.DataType = DbType.Int32
            colvarPkMontantesRecebidos.MaxLength = 0
            ' The database generates this key, so Insert never sets it.
            colvarPkMontantesRecebidos.AutoIncrement = True
            colvarPkMontantesRecebidos.IsNullable = False
            colvarPkMontantesRecebidos.IsPrimaryKey = True
            colvarPkMontantesRecebidos.IsForeignKey = False
            colvarPkMontantesRecebidos.IsReadOnly = False
            schema.Columns.Add(colvarPkMontantesRecebidos)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Data is declared as Unicode text of up to 500 characters, not as a date type. The
            ' database does not check its format, so callers decide how it is written and read.
            colvarData.DataType = DbType.String
            colvarData.MaxLength = 500
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            Dim colvarValor As New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            ' Valor is a binary floating-point Double. Sums of decimal amounts can therefore carry
            ' small rounding differences.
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
            colvarDescricao.DataType = DbType.String
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

            Dim colvarFkPRojecto As New TableSchema.TableColumn(schema)
            ' The name keeps the capital R as "Fk_PRojecto". The Columns entry and the property
            ' use the same spelling, and renaming one without the others breaks the lookup by
            ' name.
            colvarFkPRojecto.ColumnName = "Fk_PRojecto"
            colvarFkPRojecto.DataType = DbType.Int32
            colvarFkPRojecto.MaxLength = 0
            colvarFkPRojecto.AutoIncrement = False
            colvarFkPRojecto.IsNullable = False
            colvarFkPRojecto.IsPrimaryKey = False
            colvarFkPRojecto.IsForeignKey = False
            colvarFkPRojecto.IsReadOnly = False
            schema.Columns.Add(colvarFkPRojecto)

            ' Publishes the schema in BaseSchema and registers it with the provider under the
            ' table name for later queries.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("MontantesRecebidos", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new query over this table's schema on each call.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_MontantesRecebidos")> _
    Public Property Pk_MontantesRecebidos() As Integer
        Get
            ' Required integer key, read without null handling.
            Return GetColumnValue(Of Integer)(Columns.Pk_MontantesRecebidos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MontantesRecebidos, value)
        End Set
    End Property

    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            ' A null Valor is returned as 0, so 0 and null look the same through this getter.
            ' ValorHasValue tells them apart.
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
    ''' True when Valor is not null. XmlIgnore keeps it out of XML serialization.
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
            ' False stores null. True stores 0 only when Valor is currently null. For example, a
            ' stored 12.5 stays 12.5 when this is set to True, and becomes null when it is set to
            ' False.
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
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("Fk_PRojecto")> _
    Public Property Fk_PRojecto() As Integer
        Get
            ' Required integer with no declared foreign-key relation, so the caller must supply a
            ' valid project number.
            Return GetColumnValue(Of Integer)(Columns.Fk_PRojecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PRojecto, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts one row. Valor is a non-nullable Double here, so this path always stores a number
    ''' and never null. The key comes from the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varData As String, ByVal varValor As Double, ByVal varDescricao As String, ByVal varFk_PRojecto As Integer)
        Dim item As New MontantesRecebidos()

        item.Data = varData

        item.Valor = varValor

        item.Descricao = varDescricao

        item.Fk_PRojecto = varFk_PRojecto

        ' The name passed to Save comes from the web request's user if there is a request, and
        ' otherwise from the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites all four non-key columns of the row with key varPk_MontantesRecebidos from the
    ''' arguments, without loading the row first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_MontantesRecebidos As Integer, ByVal varData As String, ByVal varValor As Double, ByVal varDescricao As String, ByVal varFk_PRojecto As Integer)
        Dim item As New MontantesRecebidos()

        item.Pk_MontantesRecebidos = varPk_MontantesRecebidos

        item.Data = varData

        item.Valor = varValor

        item.Descricao = varDescricao

        item.Fk_PRojecto = varFk_PRojecto

        ' New() marked the record new. Resetting IsNew turns the Save below into an update of the
        ' existing key instead of an insert.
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
    ''' Index 0 holds the key only because that column was added first in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MontantesRecebidosColumn() As TableSchema.TableColumn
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

    ''' <summary>
    ''' Index 4 is the last column added, Fk_PRojecto.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PRojectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used for every property read and write. Each must equal the ColumnName
    ''' set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_MontantesRecebidos As String = "Pk_MontantesRecebidos"
        Public Shared Data As String = "Data"
        Public Shared Valor As String = "Valor"
        Public Shared Descricao As String = "Descricao"
        Public Shared Fk_PRojecto As String = "Fk_PRojecto"
    End Structure

#End Region

End Class
End Namespace
