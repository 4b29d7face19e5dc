Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' ActiveRecord for the dbo MesesImputacao table. A row points to a project through Fk_Projecto and
''' carries a month name, a month number and a blocked flag, and those three may be null.
''' </summary>
<Serializable()> _
Public Class MesesImputacao
    Inherits ActiveRecord(Of MesesImputacao)
    ''' <summary>
    ''' Makes sure the schema exists, applies SetDefaults and marks the record new, so that Save
    ''' performs an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' If useDatabaseDefaults is True, ForceDefaults runs instead of SetDefaults. If it is False,
    ''' no defaults are applied at all. The record is marked new either way.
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
    ''' Loads by primary key Pk_Mes. The defaults set just before are replaced by the loaded row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one named column against a value. Use a name from the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor, so the shared schema exists before any column
    ''' access.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Building the schema lazily here lets CreateQuery and the XxxColumn accessors be used before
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

    ''' <summary>
    ''' Runs its body only once, guarded by IsSchemaInitialized. The columns are added in a fixed
    ''' order that the XxxColumn properties rely on by index, so reordering the Adds shifts what
    ''' those properties return.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("MesesImputacao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkMes As New TableSchema.TableColumn(schema)
            colvarPkMes.ColumnName = "Pk_Mes"
            colvarPkMes.DataType = DbType.Int32
            colvarPkMes.MaxLength = 0
            ' Key generated by the database, so Insert leaves it unset.
            colvarPkMes.AutoIncrement = True
            colvarPkMes.IsNullable = False
            colvarPkMes.IsPrimaryKey = True
            colvarPkMes.IsForeignKey = False
            colvarPkMes.IsReadOnly = False
            schema.Columns.Add(colvarPkMes)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            ' Fk_Projecto is declared with IsForeignKey False, so the schema records no relation.
            ' It is only a required integer whose value the caller must supply.
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarNomeMes As New TableSchema.TableColumn(schema)
            colvarNomeMes.ColumnName = "NomeMes"
            ' DbType.String is Unicode text, unlike the AnsiString columns of Medida. NomeMes
            ' holds up to 50 characters.
            colvarNomeMes.DataType = DbType.String
            colvarNomeMes.MaxLength = 50
            colvarNomeMes.AutoIncrement = False
            colvarNomeMes.IsNullable = True
            colvarNomeMes.IsPrimaryKey = False
            colvarNomeMes.IsForeignKey = False
            colvarNomeMes.IsReadOnly = False
            schema.Columns.Add(colvarNomeMes)

            Dim colvarNumeracaoMes As New TableSchema.TableColumn(schema)
            colvarNumeracaoMes.ColumnName = "NumeracaoMes"
            colvarNumeracaoMes.DataType = DbType.Int32
            colvarNumeracaoMes.MaxLength = 0
            colvarNumeracaoMes.AutoIncrement = False
            colvarNumeracaoMes.IsNullable = True
            colvarNumeracaoMes.IsPrimaryKey = False
            colvarNumeracaoMes.IsForeignKey = False
            colvarNumeracaoMes.IsReadOnly = False
            schema.Columns.Add(colvarNumeracaoMes)

            Dim colvarBloqueado As New TableSchema.TableColumn(schema)
            colvarBloqueado.ColumnName = "Bloqueado"
            colvarBloqueado.DataType = DbType.Boolean
            colvarBloqueado.MaxLength = 0
            colvarBloqueado.AutoIncrement = False
            colvarBloqueado.IsNullable = True
            colvarBloqueado.IsPrimaryKey = False
            colvarBloqueado.IsForeignKey = False
            colvarBloqueado.IsReadOnly = False
            schema.Columns.Add(colvarBloqueado)

            ' Stores the schema in BaseSchema and registers it with the provider under the table
            ' name, so queries built elsewhere can resolve it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("MesesImputacao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a fresh query over this table on each call.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_Mes")> _
    Public Property Pk_Mes() As Integer
        Get
            ' Non-nullable key column, read directly as Integer.
            Return GetColumnValue(Of Integer)(Columns.Pk_Mes)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Mes, value)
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

    <XmlAttribute("NomeMes")> _
    Public Property NomeMes() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeMes)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeMes, value)
        End Set
    End Property

    <XmlAttribute("NumeracaoMes")> _
    Public Property NumeracaoMes() As Integer
        Get
            ' A null month number is returned as 0, so this getter alone cannot tell null from a
            ' stored 0. Use NumeracaoMesHasValue for that.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeracaoMes)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Always stores a value. To store null, set NumeracaoMesHasValue to False.
            SetColumnValue(Columns.NumeracaoMes, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether NumeracaoMes holds a non-null value. XmlIgnore keeps it out of XML
    ''' serialization.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeracaoMesHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeracaoMes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null. Setting True fills in 0 only when the column is null. For
            ' example, if the column holds 7, True keeps 7 and False clears it. If the column is
            ' null, True stores 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeracaoMes)
            If (Not value) Then
                SetColumnValue(Columns.NumeracaoMes, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumeracaoMes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Bloqueado")> _
    Public Property Bloqueado() As Boolean
        Get
            ' A null Bloqueado is returned as False, so the getter alone cannot tell null from a
            ' stored False. BloqueadoHasValue tells them apart.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado)
            If Not (tempValue.HasValue) Then
                Return False
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Bloqueado, value)
        End Set
    End Property

    ''' <summary>
    ''' True when Bloqueado is not null. Setting False clears the column. Setting True stores False
    ''' only when the column is currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property BloqueadoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bloqueado)
            If (Not value) Then
                SetColumnValue(Columns.Bloqueado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Bloqueado, False)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' NumeracaoMes and Bloqueado are passed as non-nullable values, so rows inserted through this
    ''' method never have null in those columns. Passing 0 and False stores 0 and False.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varNomeMes As String, ByVal varNumeracaoMes As Integer, ByVal varBloqueado As Boolean)
        Dim item As New MesesImputacao()

        item.Fk_Projecto = varFk_Projecto

        item.NomeMes = varNomeMes

        item.NumeracaoMes = varNumeracaoMes

        item.Bloqueado = varBloqueado

        ' Uses the web request's user name when there is a request, and otherwise the current
        ' thread's principal name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all four non-key columns of row varPk_Mes from the arguments, without reading the
    ''' row first. Through this path the two nullable columns also receive values, never null.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Mes As Integer, ByVal varFk_Projecto As Integer, ByVal varNomeMes As String, ByVal varNumeracaoMes As Integer, ByVal varBloqueado As Boolean)
        Dim item As New MesesImputacao()

        item.Pk_Mes = varPk_Mes

        item.Fk_Projecto = varFk_Projecto

        item.NomeMes = varNomeMes

        item.NumeracaoMes = varNumeracaoMes

        item.Bloqueado = varBloqueado

        ' Clearing IsNew makes Save update the existing row for this key instead of inserting one.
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
    ''' These positional accessors return Columns(0) to Columns(4) in the order the columns were
    ''' added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NomeMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeracaoMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property BloqueadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Name constants passed to GetColumnValue and SetColumnValue. They must match the ColumnName
    ''' strings in the schema exactly.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_Mes As String = "Pk_Mes"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared NomeMes As String = "NomeMes"
        Public Shared NumeracaoMes As String = "NumeracaoMes"
        Public Shared Bloqueado As String = "Bloqueado"
    End Structure

#End Region

End Class
End Namespace
