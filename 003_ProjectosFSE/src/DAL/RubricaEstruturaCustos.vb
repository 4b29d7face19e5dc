Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for the dbo table "RubricaEstruturaCustos", reached through
''' "ProjectosFseProvider". Every constructor calls SetSQLProps before touching any column, so the
''' shared schema is always in place first.
''' </summary>
<Serializable()> _
Public Class RubricaEstruturaCustos
    Inherits ActiveRecord(Of RubricaEstruturaCustos)
    ''' <summary>
    ''' A blank record gets defaults from SetDefaults, and MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is applied instead of SetDefaults. When it
    ''' is False, no defaults are applied before MarkNew.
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
    ''' Defaults are set first and then LoadByKey fills the record from the row whose
    ''' Pk_RubricaEstruturaCustos equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column against a value, for example ("Rubrica", someCode).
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
    ''' Builds the schema on demand when BaseSchema is Nothing, so CreateQuery and the *Column
    ''' properties work without an instance.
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
    ''' The IsSchemaInitialized guard means this runs once. The Add order fixes indexes
    ''' Pk_RubricaEstruturaCustos 0, Rubrica 1 and Designacao 2, which the Columns Struct properties
    ''' depend on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("RubricaEstruturaCustos", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkRubricaEstruturaCustos As New TableSchema.TableColumn(schema)
            colvarPkRubricaEstruturaCustos.ColumnName = "Pk_RubricaEstruturaCustos"
            colvarPkRubricaEstruturaCustos.DataType = DbType.Int32
            colvarPkRubricaEstruturaCustos.MaxLength = 0
            ' The identity key is assigned by the database on insert, which is why Insert takes no
            ' key argument.
            colvarPkRubricaEstruturaCustos.AutoIncrement = True
            colvarPkRubricaEstruturaCustos.IsNullable = False
            colvarPkRubricaEstruturaCustos.IsPrimaryKey = True
            colvarPkRubricaEstruturaCustos.IsForeignKey = False
            colvarPkRubricaEstruturaCustos.IsReadOnly = False
            schema.Columns.Add(colvarPkRubricaEstruturaCustos)

            Dim colvarRubrica As New TableSchema.TableColumn(schema)
            colvarRubrica.ColumnName = "Rubrica"
            colvarRubrica.DataType = DbType.AnsiString
            ' Rubrica is a required non-Unicode string of at most 50 characters.
            colvarRubrica.MaxLength = 50
            colvarRubrica.AutoIncrement = False
            colvarRubrica.IsNullable = False
            colvarRubrica.IsPrimaryKey = False
            colvarRubrica.IsForeignKey = False
            colvarRubrica.IsReadOnly = False
            schema.Columns.Add(colvarRubrica)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            ' Designacao here allows up to 400 characters, while the column of the same name in
            ' Nacionalidade allows 350.
            colvarDesignacao.MaxLength = 400
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("RubricaEstruturaCustos", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns an unfiltered query over this table, bound to the lazily built schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_RubricaEstruturaCustos")> _
    Public Property Pk_RubricaEstruturaCustos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RubricaEstruturaCustos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_RubricaEstruturaCustos, value)
        End Set
    End Property

    <XmlAttribute("Rubrica")> _
    Public Property Rubrica() As String
        Get
            Return GetColumnValue(Of String)(Columns.Rubrica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Rubrica, value)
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

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates a record from the two required strings and saves it as a new row. The user name
    ''' given to Save comes from the web request when there is one, otherwise from the thread
    ''' principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varRubrica As String, ByVal varDesignacao As String)
        Dim item As New RubricaEstruturaCustos()

        item.Rubrica = varRubrica

        item.Designacao = varDesignacao

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The existing row is not loaded. The key and both strings are set from the arguments, so that
    ''' row's Rubrica and Designacao are replaced by the values passed in.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_RubricaEstruturaCustos As Integer, ByVal varRubrica As String, ByVal varDesignacao As String)
        Dim item As New RubricaEstruturaCustos()

        item.Pk_RubricaEstruturaCustos = varPk_RubricaEstruturaCustos

        item.Rubrica = varRubrica

        item.Designacao = varDesignacao

        ' Clearing IsNew makes Save treat the record as existing; without it the record would stay
        ' new and Save would insert a row.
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
    ''' Index 0 matches the first column added in GetTableSchema; RubricaColumn and DesignacaoColumn
    ''' use indexes 1 and 2 in the same order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RubricaEstruturaCustosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member; x provides it, and
        ''' the shared strings carry the column names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These names must match the ColumnName values set in GetTableSchema, because the
        ''' properties read and write values by name.
        ''' </summary>
        Public Shared Pk_RubricaEstruturaCustos As String = "Pk_RubricaEstruturaCustos"
        Public Shared Rubrica As String = "Rubrica"
        Public Shared Designacao As String = "Designacao"
    End Structure

#End Region

End Class
End Namespace
