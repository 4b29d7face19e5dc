Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' SubSonic active record for one row of dbo.TabelaEscalaoPreco: an Escalao label and a Double
''' Valor, optionally tied to a project key. The column metadata is built once in GetTableSchema and
''' shared by every instance. The typed properties read and write column values by the names held in
''' the Columns structure.
''' </summary>
<Serializable()> _
Public Class TabelaEscalaoPreco
    Inherits ActiveRecord(Of TabelaEscalaoPreco)
    ''' <summary>
    ''' Blank record for insertion. The schema comes first so that the base class has the column
    ''' list before defaults are applied, and MarkNew makes Save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the other constructors, this one never calls InitSetDefaults. True applies the base
    ''' class's ForceDefaults instead; False leaves the columns unset before the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper around the base class's SetDefaults, called by each constructor except the Boolean
    ''' one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row with this primary key; the defaults set just before are then overwritten by
    ''' the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column equality, e.g. (Columns.Escalao, label); the base class's LoadByParam
    ''' decides which row is used when several match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor starts here. After the first build it costs little, because GetTableSchema
    ''' skips its body once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily built metadata, so static members such as CreateQuery and the *Column properties work
    ''' before any instance has been constructed.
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
    ''' Builds the table description once and registers it with ProjectosFseProvider under the table
    ''' name, so that queries by that name can resolve it. The order of the Columns.Add calls fixes
    ''' the indices read by the *Column properties at the end of the class, so a column added or
    ''' moved here must be matched there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("TabelaEscalaoPreco", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPKTabelaEscalaoPreco As New TableSchema.TableColumn(schema)
            colvarPKTabelaEscalaoPreco.ColumnName = "PK_TabelaEscalaoPreco"
            colvarPKTabelaEscalaoPreco.DataType = DbType.Int32
            colvarPKTabelaEscalaoPreco.MaxLength = 0
            ' The database generates this key, which is why Insert never assigns it.
            colvarPKTabelaEscalaoPreco.AutoIncrement = True
            colvarPKTabelaEscalaoPreco.IsNullable = False
            colvarPKTabelaEscalaoPreco.IsPrimaryKey = True
            colvarPKTabelaEscalaoPreco.IsForeignKey = False
            colvarPKTabelaEscalaoPreco.IsReadOnly = False
            schema.Columns.Add(colvarPKTabelaEscalaoPreco)

            Dim colvarFKProjecto As New TableSchema.TableColumn(schema)
            colvarFKProjecto.ColumnName = "FK_Projecto"
            colvarFKProjecto.DataType = DbType.Int32
            colvarFKProjecto.MaxLength = 0
            colvarFKProjecto.AutoIncrement = False
            ' Nullable, hence the FK_ProjectoHasValue companion. IsForeignKey is False, so the
            ' schema declares no relation to a project table.
            colvarFKProjecto.IsNullable = True
            colvarFKProjecto.IsPrimaryKey = False
            colvarFKProjecto.IsForeignKey = False
            colvarFKProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFKProjecto)

            Dim colvarEscalao As New TableSchema.TableColumn(schema)
            colvarEscalao.ColumnName = "Escalao"
            colvarEscalao.DataType = DbType.AnsiString
            colvarEscalao.MaxLength = 255
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False
            schema.Columns.Add(colvarEscalao)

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

            ' Assigned only after all four columns are added; from here on Schema returns this
            ' table without calling SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("TabelaEscalaoPreco", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Reading Schema here builds the metadata if needed before the query is created over it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("PK_TabelaEscalaoPreco")> _
    Public Property PK_TabelaEscalaoPreco() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.PK_TabelaEscalaoPreco)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.PK_TabelaEscalaoPreco, value)
        End Set
    End Property

    <XmlAttribute("FK_Projecto")> _
    Public Property FK_Projecto() As Integer
        Get
            ' A NULL project key reads as 0, so this getter cannot tell NULL from a stored 0;
            ' FK_ProjectoHasValue can.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Projecto)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FK_Projecto, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized. Writing False stores NULL. Writing True stores 0 only when the column is
    ''' NULL: with FK_Projecto at 7, True leaves 7, but False then True leaves 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FK_ProjectoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Projecto).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_Projecto)
            If (Not value) Then
                SetColumnValue(Columns.FK_Projecto, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.FK_Projecto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Escalao")> _
    Public Property Escalao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Escalao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Escalao, value)
        End Set
    End Property

    <XmlAttribute("Valor")> _
    Public Property Valor() As Double
        Get
            ' Same NULL-to-0 rule as FK_Projecto, and 0 is also a possible amount, so check
            ' ValorHasValue before treating 0 as stored.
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
    ''' Writing True on a NULL Valor stores 0.0; on a set Valor such as 12.5 it changes nothing.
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

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The constructor marks the record new, so Save inserts and the database assigns the key.
    ''' Every argument is written as given, so an FK_Projecto of 0 is stored as 0, not NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFK_Projecto As Integer, ByVal varEscalao As String, ByVal varValor As Double)
        Dim item As New TabelaEscalaoPreco()

        item.FK_Projecto = varFK_Projecto

        item.Escalao = varEscalao

        item.Valor = varValor

        ' Inside an ASP.NET request, Save gets the request user's name; otherwise it gets the name
        ' of the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites a row without reading it first. Every column is taken from the arguments, so none
    ''' can be kept at its old value or set to NULL through this method.
    ''' </summary>
    Public Shared Sub Update(ByVal varPK_TabelaEscalaoPreco As Integer, ByVal varFK_Projecto As Integer, ByVal varEscalao As String, ByVal varValor As Double)
        Dim item As New TabelaEscalaoPreco()

        item.PK_TabelaEscalaoPreco = varPK_TabelaEscalaoPreco

        item.FK_Projecto = varFK_Projecto

        item.Escalao = varEscalao

        item.Valor = varValor

        ' Without this line the record stays marked new by its constructor, and Save would insert
        ' a second row instead of updating the row with this key.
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
    ''' Index 0 matches the first Columns.Add in GetTableSchema; these four properties depend on
    ''' that order.
    ''' </summary>
    Public Shared ReadOnly Property PK_TabelaEscalaoPrecoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property FK_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Column names shared by every property getter and setter; they can also be passed to the
    ''' name-and-value constructor.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared PK_TabelaEscalaoPreco As String = "PK_TabelaEscalaoPreco"
        Public Shared FK_Projecto As String = "FK_Projecto"
        Public Shared Escalao As String = "Escalao"
        Public Shared Valor As String = "Valor"
    End Structure

#End Region

End Class
End Namespace
