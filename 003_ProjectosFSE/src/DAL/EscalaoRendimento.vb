Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for a row of dbo.EscalaoRendimento, read through ProjectosFseProvider. Each row
''' has an identity key, a required integer CodigoFSE and a Designacao of up to 250 characters.
''' </summary>
<Serializable()> _
Public Class EscalaoRendimento
    Inherits ActiveRecord(Of EscalaoRendimento)
    ''' <summary>
    ''' Key of the seeded row "Não aplicável", given to a trainee whose income bracket is not known.
    ''' </summary>
    Public Const Sem_Informacao As Integer = 37

    ''' <summary>
    ''' Creates an unsaved record with the schema built and SetDefaults applied; the first Save
    ''' inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Leaves out SetDefaults; passing True forces the database defaults in instead.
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
    ''' Loads by key. For example, New EscalaoRendimento(EscalaoRendimento.Sem_Informacao) reads the
    ''' row with key 37.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a named column, for example Columns.CodigoFSE with the code to find.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first in every constructor so the schema exists before defaults or loading.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily for shared callers such as CreateQuery and the ...Column
    ''' properties.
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
        ' Runs the build once; the schema is then kept in BaseSchema and registered with the
        ' provider.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("EscalaoRendimento", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkEscalaoRendimento As New TableSchema.TableColumn(schema)
            colvarPkEscalaoRendimento.ColumnName = "Pk_EscalaoRendimento"
            colvarPkEscalaoRendimento.DataType = DbType.Int32
            colvarPkEscalaoRendimento.MaxLength = 0
            ' The key is generated by the database, so Insert takes no key argument.
            colvarPkEscalaoRendimento.AutoIncrement = True
            colvarPkEscalaoRendimento.IsNullable = False
            colvarPkEscalaoRendimento.IsPrimaryKey = True
            colvarPkEscalaoRendimento.IsForeignKey = False
            colvarPkEscalaoRendimento.IsReadOnly = False
            schema.Columns.Add(colvarPkEscalaoRendimento)

            ' CodigoFSE is separate from the key. The key is the table's own identity, while
            ' CodigoFSE is a required integer that the caller sets.
            Dim colvarCodigoFSE As New TableSchema.TableColumn(schema)
            colvarCodigoFSE.ColumnName = "CodigoFSE"
            colvarCodigoFSE.DataType = DbType.Int32
            colvarCodigoFSE.MaxLength = 0
            colvarCodigoFSE.AutoIncrement = False
            colvarCodigoFSE.IsNullable = False
            colvarCodigoFSE.IsPrimaryKey = False
            colvarCodigoFSE.IsForeignKey = False
            colvarCodigoFSE.IsReadOnly = False
            schema.Columns.Add(colvarCodigoFSE)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' AnsiString, unlike the Unicode String used in DocumentosProjectoFSE, so the value of
            ' up to 250 characters is sent as non-Unicode text.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 250
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("EscalaoRendimento", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table, for filtering or ordering before loading.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_EscalaoRendimento")> _
    Public Property Pk_EscalaoRendimento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EscalaoRendimento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EscalaoRendimento, value)
        End Set
    End Property

    <XmlAttribute("CodigoFSE")> _
    Public Property CodigoFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.CodigoFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoFSE, value)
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
    ''' Inserts one row. The key comes from the database and is not returned. The name passed to
    ''' Save comes from the web request user or, outside a request, from the thread principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodigoFSE As Integer, ByVal varDesignacao As String)
        Dim item As New EscalaoRendimento()

        item.CodigoFSE = varCodigoFSE

        item.Designacao = varDesignacao

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates without loading the row first. Every column is overwritten with the arguments, and
    ''' IsNew False makes Save update the row with this key instead of inserting.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EscalaoRendimento As Integer, ByVal varCodigoFSE As Integer, ByVal varDesignacao As String)
        Dim item As New EscalaoRendimento()

        item.Pk_EscalaoRendimento = varPk_EscalaoRendimento

        item.CodigoFSE = varCodigoFSE

        item.Designacao = varDesignacao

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
    ''' Positional column accessors: 0 key, 1 CodigoFSE, 2 Designacao, matching the Add order in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscalaoRendimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Column name strings used by the properties. The field x only satisfies the VB rule that a
    ''' structure must have an instance member.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_EscalaoRendimento As String = "Pk_EscalaoRendimento"
        Public Shared CodigoFSE As String = "CodigoFSE"
        Public Shared Designacao As String = "Designacao"
    End Structure

#End Region

End Class
End Namespace
