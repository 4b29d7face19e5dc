Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' One instance is one row of dbo.DataRefeicaoDocumento, tying a text Data value to a
''' DocumentoFormandoAlimentacao row by its integer key; construction, loading and saving follow the
''' same pattern as D_Log.
''' </summary>
<Serializable()> _
Public Class DataRefeicaoDocumento
    Inherits ActiveRecord(Of DataRefeicaoDocumento)
    ''' <summary>
    ''' Schema first, then base defaults, then MarkNew so that Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' ForceDefaults applies the database column defaults only when asked; the record is marked new
    ''' either way.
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
    ''' Loads the row whose Pk_DataRefeicaoDocumento equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by one column's value; the column name should come from the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' Built once, guarded by IsSchemaInitialized; the three columns are added in the order Pk
        ' 0, Fk 1, Data 2 that the ...Column properties rely on.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DataRefeicaoDocumento", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDataRefeicaoDocumento As New TableSchema.TableColumn(schema)
            colvarPkDataRefeicaoDocumento.ColumnName = "Pk_DataRefeicaoDocumento"
            colvarPkDataRefeicaoDocumento.DataType = DbType.Int32
            colvarPkDataRefeicaoDocumento.MaxLength = 0
            ' Identity key assigned by the database, so Insert takes no key argument.
            colvarPkDataRefeicaoDocumento.AutoIncrement = True
            colvarPkDataRefeicaoDocumento.IsNullable = False
            colvarPkDataRefeicaoDocumento.IsPrimaryKey = True
            colvarPkDataRefeicaoDocumento.IsForeignKey = False
            colvarPkDataRefeicaoDocumento.IsReadOnly = False
            schema.Columns.Add(colvarPkDataRefeicaoDocumento)

            Dim colvarFkDocumentoFormandoAlimentacao As New TableSchema.TableColumn(schema)
            colvarFkDocumentoFormandoAlimentacao.ColumnName = "Fk_DocumentoFormandoAlimentacao"
            colvarFkDocumentoFormandoAlimentacao.DataType = DbType.Int32
            colvarFkDocumentoFormandoAlimentacao.MaxLength = 0
            colvarFkDocumentoFormandoAlimentacao.AutoIncrement = False
            ' Required integer, not flagged as a foreign key in this schema; Insert and Update
            ' always write it.
            colvarFkDocumentoFormandoAlimentacao.IsNullable = False
            colvarFkDocumentoFormandoAlimentacao.IsPrimaryKey = False
            colvarFkDocumentoFormandoAlimentacao.IsForeignKey = False
            colvarFkDocumentoFormandoAlimentacao.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumentoFormandoAlimentacao)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Data is Unicode text of at most 50 characters, not a date type, so no date parsing
            ' or validation happens at this layer and the caller chooses the format.
            colvarData.DataType = DbType.String
            colvarData.MaxLength = 50
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            ' Registering under "DataRefeicaoDocumento", the same string as
            ' Tables.DataRefeicaoDocumento, lets provider queries resolve this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DataRefeicaoDocumento", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' A new Query on this table's schema is returned for each call.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_DataRefeicaoDocumento")> _
    Public Property Pk_DataRefeicaoDocumento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DataRefeicaoDocumento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DataRefeicaoDocumento, value)
        End Set
    End Property

    <XmlAttribute("Fk_DocumentoFormandoAlimentacao")> _
    Public Property Fk_DocumentoFormandoAlimentacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_DocumentoFormandoAlimentacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_DocumentoFormandoAlimentacao, value)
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

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a row holding one Data value for a document; Save receives the web user name when an
    ''' HttpContext exists, else the thread principal's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_DocumentoFormandoAlimentacao As Integer, ByVal varData As String)
        Dim item As New DataRefeicaoDocumento()

        item.Fk_DocumentoFormandoAlimentacao = varFk_DocumentoFormandoAlimentacao

        item.Data = varData

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites both data columns of the row keyed by varPk_DataRefeicaoDocumento without loading
    ''' it first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DataRefeicaoDocumento As Integer, ByVal varFk_DocumentoFormandoAlimentacao As Integer, ByVal varData As String)
        Dim item As New DataRefeicaoDocumento()

        item.Pk_DataRefeicaoDocumento = varPk_DataRefeicaoDocumento

        item.Fk_DocumentoFormandoAlimentacao = varFk_DocumentoFormandoAlimentacao

        item.Data = varData

        ' Without this, the MarkNew in the constructor would make Save insert a new row rather
        ' than update the existing one.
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
    ''' Indexed by position, matching the Add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DataRefeicaoDocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoFormandoAlimentacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, so x is required; the
        ''' shared strings are the column names used by the properties above.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DataRefeicaoDocumento As String = "Pk_DataRefeicaoDocumento"
        Public Shared Fk_DocumentoFormandoAlimentacao As String = "Fk_DocumentoFormandoAlimentacao"
        Public Shared Data As String = "Data"
    End Structure

#End Region

End Class
End Namespace
