Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' SubSonic active record for the dbo LigacaoNacionalidades table. Each row pairs one
''' Fk_NacionalidadesMISI value with one Fk_NacionalidadeFSE value under an auto-incremented key.
''' </summary>
<Serializable()> _
Public Class LigacaoNacionalidades
    Inherits ActiveRecord(Of LigacaoNacionalidades)
    ''' <summary>
    ''' Blank record for insertion. The schema is built first because SetDefaults and every later
    ''' column access depend on it, and MarkNew makes the next Save perform an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' This constructor skips InitSetDefaults. Column defaults are applied only when
    ''' useDatabaseDefaults is True, through ForceDefaults.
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
    ''' Loads the row whose primary key equals keyID. Schema and defaults are prepared first, so the
    ''' loaded values land on a fully initialized record.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matched by a single column and value. The Columns constants supply valid
    ''' column names, for example Columns.Fk_NacionalidadeFSE.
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
    ''' Builds the schema on first access. Because of this, the shared Columns accessors and
    ''' CreateQuery work before any instance has been created.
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
    ''' Once IsSchemaInitialized reports a schema, this method does nothing. Otherwise it declares
    ''' the three columns, keeps the result in BaseSchema and hands it to the ProjectosFseProvider
    ''' provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("LigacaoNacionalidades", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLigacaoNacionalidades As New TableSchema.TableColumn(schema)
            ' Columns are added in the order key, MISI, FSE. The index-based accessors further
            ' down rely on that order as Columns(0), (1) and (2).
            colvarPkLigacaoNacionalidades.ColumnName = "Pk_LigacaoNacionalidades"
            colvarPkLigacaoNacionalidades.DataType = DbType.Int32
            colvarPkLigacaoNacionalidades.MaxLength = 0
            ' The database assigns this key, which is why Insert never sets it.
            colvarPkLigacaoNacionalidades.AutoIncrement = True
            colvarPkLigacaoNacionalidades.IsNullable = False
            colvarPkLigacaoNacionalidades.IsPrimaryKey = True
            colvarPkLigacaoNacionalidades.IsForeignKey = False
            colvarPkLigacaoNacionalidades.IsReadOnly = False
            schema.Columns.Add(colvarPkLigacaoNacionalidades)

            Dim colvarFkNacionalidadesMISI As New TableSchema.TableColumn(schema)
            colvarFkNacionalidadesMISI.ColumnName = "Fk_NacionalidadesMISI"
            colvarFkNacionalidadesMISI.DataType = DbType.Int32
            colvarFkNacionalidadesMISI.MaxLength = 0
            colvarFkNacionalidadesMISI.AutoIncrement = False
            colvarFkNacionalidadesMISI.IsNullable = False
            colvarFkNacionalidadesMISI.IsPrimaryKey = False
            colvarFkNacionalidadesMISI.IsForeignKey = False
            colvarFkNacionalidadesMISI.IsReadOnly = False
            schema.Columns.Add(colvarFkNacionalidadesMISI)

            Dim colvarFkNacionalidadeFSE As New TableSchema.TableColumn(schema)
            colvarFkNacionalidadeFSE.ColumnName = "Fk_NacionalidadeFSE"
            colvarFkNacionalidadeFSE.DataType = DbType.Int32
            colvarFkNacionalidadeFSE.MaxLength = 0
            colvarFkNacionalidadeFSE.AutoIncrement = False
            colvarFkNacionalidadeFSE.IsNullable = False
            colvarFkNacionalidadeFSE.IsPrimaryKey = False
            colvarFkNacionalidadeFSE.IsForeignKey = False
            colvarFkNacionalidadeFSE.IsReadOnly = False
            schema.Columns.Add(colvarFkNacionalidadeFSE)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("LigacaoNacionalidades", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table. It goes through the Schema property, so the
    ''' schema is built first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_LigacaoNacionalidades")> _
    Public Property Pk_LigacaoNacionalidades() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_LigacaoNacionalidades)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LigacaoNacionalidades, value)
        End Set
    End Property

    <XmlAttribute("Fk_NacionalidadesMISI")> _
    Public Property Fk_NacionalidadesMISI() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_NacionalidadesMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NacionalidadesMISI, value)
        End Set
    End Property

    <XmlAttribute("Fk_NacionalidadeFSE")> _
    Public Property Fk_NacionalidadeFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_NacionalidadeFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_NacionalidadeFSE, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a new row from the two values and leaves the key to the database. Save receives the
    ''' ASP.NET request user's name when an HttpContext exists, and otherwise the current thread
    ''' principal's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_NacionalidadesMISI As Integer, ByVal varFk_NacionalidadeFSE As Integer)
        Dim item As New LigacaoNacionalidades()

        item.Fk_NacionalidadesMISI = varFk_NacionalidadesMISI

        item.Fk_NacionalidadeFSE = varFk_NacionalidadeFSE

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes all three columns to the row with the given key without loading it first. Setting
    ''' IsNew to False makes Save issue an update keyed on Pk_LigacaoNacionalidades instead of an
    ''' insert.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_LigacaoNacionalidades As Integer, ByVal varFk_NacionalidadesMISI As Integer, ByVal varFk_NacionalidadeFSE As Integer)
        Dim item As New LigacaoNacionalidades()

        item.Pk_LigacaoNacionalidades = varPk_LigacaoNacionalidades

        item.Fk_NacionalidadesMISI = varFk_NacionalidadesMISI

        item.Fk_NacionalidadeFSE = varFk_NacionalidadeFSE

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
    ''' These index lookups are tied to the Add order in GetTableSchema. Reordering the columns
    ''' there would make them return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LigacaoNacionalidadesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NacionalidadesMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_NacionalidadeFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Holds each column name once. The property getters and setters pass these names to
    ''' GetColumnValue and SetColumnValue.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_LigacaoNacionalidades As String = "Pk_LigacaoNacionalidades"
        Public Shared Fk_NacionalidadesMISI As String = "Fk_NacionalidadesMISI"
        Public Shared Fk_NacionalidadeFSE As String = "Fk_NacionalidadeFSE"
    End Structure

#End Region

End Class
End Namespace
