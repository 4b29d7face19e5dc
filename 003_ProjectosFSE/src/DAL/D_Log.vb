Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' One instance stands for one row of dbo.D_Log; the table schema is built once per class and
''' shared by every instance, while SubSonic's ActiveRecord base does the loading, change tracking
''' and saving.
''' </summary>
<Serializable()> _
Public Class D_Log
    Inherits ActiveRecord(Of D_Log)
    ''' <summary>
    ''' Blank row for inserting: the schema is prepared first because SetDefaults and MarkNew work
    ''' on its columns, and MarkNew makes the later Save issue an INSERT.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults: with True the database column defaults are applied through ForceDefaults,
    ''' with False the row starts with no defaults at all; either way it is marked new.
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
    ''' Loads the existing row whose primary key Pk_Log equals keyID; unlike the blank constructors
    ''' it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row where the named column equals columnValue; the name should come from the Columns
    ''' structure, e.g. New D_Log(D_Log.Columns.Utilizador, name).
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property call this first, so the schema is in place before
    ''' any column is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first use, so static callers such as CreateQuery and the ...Column
    ''' properties work before any instance exists.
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
        ' The IsSchemaInitialized guard makes the build run once; columns are added in a fixed
        ' order, and that order is what the ...Column properties index by position (Pk_Log 0
        ' through Data 4).
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("D_Log", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkLog As New TableSchema.TableColumn(schema)
            colvarPkLog.ColumnName = "Pk_Log"
            colvarPkLog.DataType = DbType.Int32
            colvarPkLog.MaxLength = 0
            ' Identity column filled by the database, which is why Insert never sets Pk_Log.
            colvarPkLog.AutoIncrement = True
            colvarPkLog.IsNullable = False
            colvarPkLog.IsPrimaryKey = True
            colvarPkLog.IsForeignKey = False
            colvarPkLog.IsReadOnly = False
            schema.Columns.Add(colvarPkLog)

            Dim colvarAssunto As New TableSchema.TableColumn(schema)
            colvarAssunto.ColumnName = "Assunto"
            colvarAssunto.DataType = DbType.AnsiString
            colvarAssunto.MaxLength = 500
            colvarAssunto.AutoIncrement = False
            colvarAssunto.IsNullable = True
            colvarAssunto.IsPrimaryKey = False
            colvarAssunto.IsForeignKey = False
            colvarAssunto.IsReadOnly = False
            schema.Columns.Add(colvarAssunto)

            Dim colvarUtilizador As New TableSchema.TableColumn(schema)
            colvarUtilizador.ColumnName = "Utilizador"
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 500
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarUtilizador)

            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 8000
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

            Dim colvarData As New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            colvarData.DataType = DbType.DateTime
            colvarData.MaxLength = 0
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            schema.Columns.Add(colvarData)

            ' BaseSchema is set before registering; AddSchema under "D_Log" is what lets queries
            ' built through the provider, such as DB.Select with Tables.D_Log, resolve this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("D_Log", schema)
        End If
    End Sub

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_Log")> _
    Public Property Pk_Log() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Log)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Log, value)
        End Set
    End Property

    <XmlAttribute("Assunto")> _
    Public Property Assunto() As String
        Get
            Return GetColumnValue(Of String)(Columns.Assunto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Assunto, value)
        End Set
    End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Utilizador, value)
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

    <XmlAttribute("Data")> _
    Public Property Data() As DateTime
        Get
            ' A null Data column reads as 1900-01-01, so a stored date of 1900-01-01 and no date
            ' look the same here; DataHasValue tells them apart.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataHasValue As Boolean
        Get
            ' True only when the stored value is non-null, whatever placeholder Data returns.
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
            ' False writes null; True on a null column writes 1900-01-01, so Data reads the same
            ' as before but DataHasValue becomes True; True on a column that already has a date
            ' changes nothing.
            If (Not value) Then
                SetColumnValue(Columns.Data, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Saves a new row with every column but the identity key; the name passed to Save is the web
    ''' request's user when an HttpContext exists, otherwise the current thread principal's name.
    ''' </summary>
    Public Shared Sub Insert(ByVal varAssunto As String, ByVal varUtilizador As String, ByVal varDescricao As String, ByVal varData As DateTime)
        Dim item As New D_Log()

        item.Assunto = varAssunto

        item.Utilizador = varUtilizador

        item.Descricao = varDescricao

        ' Data is a non-nullable DateTime here, so rows inserted through this method always have a
        ' date.
        item.Data = varData

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes all four columns of the row with key varPk_Log without reading it first, so every
    ''' column is overwritten with the values passed, including Nothing for the strings.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Log As Integer, ByVal varAssunto As String, ByVal varUtilizador As String, ByVal varDescricao As String, ByVal varData As DateTime)
        Dim item As New D_Log()

        item.Pk_Log = varPk_Log

        item.Assunto = varAssunto

        item.Utilizador = varUtilizador

        item.Descricao = varDescricao

        item.Data = varData

        ' The constructor marked the record new; clearing IsNew makes Save issue an UPDATE keyed
        ' on Pk_Log instead of inserting a second row.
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
    ''' Position-based lookups; reordering the Columns.Add calls in GetTableSchema would make these
    ''' return the wrong column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AssuntoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so x exists only for
        ''' that; the shared fields hold the column names used by the properties above.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_Log As String = "Pk_Log"
        Public Shared Assunto As String = "Assunto"
        Public Shared Utilizador As String = "Utilizador"
        Public Shared Descricao As String = "Descricao"
        Public Shared Data As String = "Data"
    End Structure

#End Region

End Class
End Namespace
