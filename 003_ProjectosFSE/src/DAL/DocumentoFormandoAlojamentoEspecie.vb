Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' ActiveRecord mapping for one row of the DocumentoFormandoAlojamentoEspecie table, reached
''' through the ProjectosFseProvider data service. GetTableSchema describes the six columns once,
''' and Schema exposes them. The typed properties read and write values by the names held in
''' Columns. The shared Insert and Update build a record from their arguments and save it under the
''' current user's name. Each nullable column is shown as a plain value with a fallback, paired with
''' a HasValue companion that reports or clears the NULL.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlojamentoEspecie
    Inherits ActiveRecord(Of DocumentoFormandoAlojamentoEspecie)
    ''' <summary>
    ''' Blank record for insertion. It makes sure the schema exists, applies SetDefaults, then marks
    ''' the record new so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Blank record that skips SetDefaults. With useDatabaseDefaults True it calls ForceDefaults
    ''' instead; otherwise no defaults are applied before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared path to SetDefaults for the parameterless, key and column constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key Pk_DocumentoFormandoAlojamentoEspecie matches keyID, after
    ''' the schema and defaults are in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column: columnName is expected to be one of the names in Columns, such as
    ''' Columns.Fk_Formando, and columnValue the value to match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before any defaults, loads or
    ''' column reads touch the record.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor. The first read builds the schema while BaseSchema is still Nothing, so shared
    ''' members such as CreateQuery and the *Column properties work without any instance having been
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
    ''' Runs its body only while IsSchemaInitialized is False. It builds the column metadata, stores
    ''' it in BaseSchema and registers it with the provider under the table name, so queries that
    ''' name the table can resolve it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoAlojamentoEspecie", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' The order of the Columns.Add calls fixes the positions the shared *Column properties
            ' read back. Inserting or reordering a column here shifts every index from 0 (key) to
            ' 5 (Total).
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoAlojamentoEspecie As New TableSchema.TableColumn(schema)
            ' Identity key: AutoIncrement is True and the database assigns the value, which is why
            ' Insert never sets it.
            colvarPkDocumentoFormandoAlojamentoEspecie.ColumnName = "Pk_DocumentoFormandoAlojamentoEspecie"
            colvarPkDocumentoFormandoAlojamentoEspecie.DataType = DbType.Int32
            colvarPkDocumentoFormandoAlojamentoEspecie.MaxLength = 0
            colvarPkDocumentoFormandoAlojamentoEspecie.AutoIncrement = True
            colvarPkDocumentoFormandoAlojamentoEspecie.IsNullable = False
            colvarPkDocumentoFormandoAlojamentoEspecie.IsPrimaryKey = True
            colvarPkDocumentoFormandoAlojamentoEspecie.IsForeignKey = False
            colvarPkDocumentoFormandoAlojamentoEspecie.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoAlojamentoEspecie)

            ' Both Fk columns are nullable. Their properties turn NULL into 0 and expose the NULL
            ' through the HasValue companions.
            Dim colvarFkDocumentoFormandoAlojamento As New TableSchema.TableColumn(schema)
            colvarFkDocumentoFormandoAlojamento.ColumnName = "Fk_DocumentoFormandoAlojamento"
            colvarFkDocumentoFormandoAlojamento.DataType = DbType.Int32
            colvarFkDocumentoFormandoAlojamento.MaxLength = 0
            colvarFkDocumentoFormandoAlojamento.AutoIncrement = False
            colvarFkDocumentoFormandoAlojamento.IsNullable = True
            colvarFkDocumentoFormandoAlojamento.IsPrimaryKey = False
            colvarFkDocumentoFormandoAlojamento.IsForeignKey = False
            colvarFkDocumentoFormandoAlojamento.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumentoFormandoAlojamento)

            Dim colvarFkFormando As New TableSchema.TableColumn(schema)
            colvarFkFormando.ColumnName = "Fk_Formando"
            colvarFkFormando.DataType = DbType.Int32
            colvarFkFormando.MaxLength = 0
            colvarFkFormando.AutoIncrement = False
            colvarFkFormando.IsNullable = True
            colvarFkFormando.IsPrimaryKey = False
            colvarFkFormando.IsForeignKey = False
            colvarFkFormando.IsReadOnly = False
            schema.Columns.Add(colvarFkFormando)

            ' Start and end are nullable DateTime columns; their properties substitute 1 January
            ' 1900 for NULL.
            Dim colvarDataInicio As New TableSchema.TableColumn(schema)
            colvarDataInicio.ColumnName = "DataInicio"
            colvarDataInicio.DataType = DbType.DateTime
            colvarDataInicio.MaxLength = 0
            colvarDataInicio.AutoIncrement = False
            colvarDataInicio.IsNullable = True
            colvarDataInicio.IsPrimaryKey = False
            colvarDataInicio.IsForeignKey = False
            colvarDataInicio.IsReadOnly = False
            schema.Columns.Add(colvarDataInicio)

            Dim colvarDataFim As New TableSchema.TableColumn(schema)
            colvarDataFim.ColumnName = "DataFim"
            colvarDataFim.DataType = DbType.DateTime
            colvarDataFim.MaxLength = 0
            colvarDataFim.AutoIncrement = False
            colvarDataFim.IsNullable = True
            colvarDataFim.IsPrimaryKey = False
            colvarDataFim.IsForeignKey = False
            colvarDataFim.IsReadOnly = False
            schema.Columns.Add(colvarDataFim)

            ' Nullable Double; a NULL reads back as 0 through the Total property.
            Dim colvarTotal As New TableSchema.TableColumn(schema)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            schema.Columns.Add(colvarTotal)

            ' Once BaseSchema is set, the Schema property no longer calls SetSQLProps on later
            ' reads.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoAlojamentoEspecie", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query on this table. Going through Schema builds the schema first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Read straight as Integer because the column is declared non-nullable, with no HasValue
    ''' companion.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoAlojamentoEspecie")> _
    Public Property Pk_DocumentoFormandoAlojamentoEspecie() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoAlojamentoEspecie)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoAlojamentoEspecie, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so a stored 0 and a missing value look the same here;
    ''' Fk_DocumentoFormandoAlojamentoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("Fk_DocumentoFormandoAlojamento")> _
    Public Property Fk_DocumentoFormandoAlojamento() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlojamento)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a non-null Integer; only the HasValue companion can put
            ' NULL back.
            SetColumnValue(Columns.Fk_DocumentoFormandoAlojamento, value)
        End Set
    End Property

    ''' <summary>
    ''' Reading reports whether the column is non-null. Writing False stores NULL. Writing True
    ''' fills in 0 only when the column is currently NULL, so a stored 7 stays 7 while NULL becomes
    ''' 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DocumentoFormandoAlojamentoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlojamento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlojamento)
            If (Not value) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoAlojamento, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoAlojamento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-to-0 mapping as Fk_DocumentoFormandoAlojamento; Fk_FormandoHasValue separates a
    ''' real 0 from NULL.
    ''' </summary>
    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Formando)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Formando, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears Fk_Formando to NULL; True on a NULL column stores 0 and leaves any other value
    ''' alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_FormandoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Formando).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Formando)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Formando, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_Formando, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL start date reads as 1 January 1900. DataInicioHasValue shows whether a date was
    ''' actually stored.
    ''' </summary>
    <XmlAttribute("DataInicio")> _
    Public Property DataInicio() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicio)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataInicio, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a NULL date writes 1 January 1900 into the column, so afterwards the getter and the
    ''' stored value agree.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataInicioHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicio).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicio)
            If (Not value) Then
                SetColumnValue(Columns.DataInicio, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataInicio, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same fallback as DataInicio: a NULL end date reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("DataFim")> _
    Public Property DataFim() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFim)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataFim, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears DataFim to NULL; True stores 1 January 1900 only when the column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataFimHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFim).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFim)
            If (Not value) Then
                SetColumnValue(Columns.DataFim, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataFim, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so a saved 0 and a missing total differ only through TotalHasValue.
    ''' </summary>
    <XmlAttribute("Total")> _
    Public Property Total() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Total, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears Total to NULL. True stores 0 only if Total is NULL, so 35.5 remains 35.5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Total).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
            If (Not value) Then
                SetColumnValue(Columns.Total, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Total, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates a record, assigns every non-key column and saves it, leaving the key to the identity
    ''' column. All arguments are non-nullable values, so this path never stores NULL: passing 0 or
    ''' a 1900 date writes that value.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_DocumentoFormandoAlojamento As Integer, ByVal varFk_Formando As Integer, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varTotal As Double)
        Dim item As New DocumentoFormandoAlojamentoEspecie()

        item.Fk_DocumentoFormandoAlojamento = varFk_DocumentoFormandoAlojamento

        item.Fk_Formando = varFk_Formando

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.Total = varTotal

        ' HttpContext.Current is Nothing outside a web request, so the user name then comes from
        ' the thread's principal instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a whole row without reading it first. A blank record gets all six columns from the
    ''' arguments, including the key that selects the row. Every column is overwritten, so a caller
    ''' changing only Total must still pass the current values of the others, and no column can be
    ''' set to NULL this way.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoAlojamentoEspecie As Integer, ByVal varFk_DocumentoFormandoAlojamento As Integer, ByVal varFk_Formando As Integer, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varTotal As Double)
        Dim item As New DocumentoFormandoAlojamentoEspecie()

        item.Pk_DocumentoFormandoAlojamentoEspecie = varPk_DocumentoFormandoAlojamentoEspecie

        item.Fk_DocumentoFormandoAlojamento = varFk_DocumentoFormandoAlojamento

        item.Fk_Formando = varFk_Formando

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.Total = varTotal

        ' Clearing IsNew makes Save update the row keyed by Pk_DocumentoFormandoAlojamentoEspecie;
        ' otherwise the record would be saved as new.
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
    ''' Positional accessors: each returns the Schema.Columns entry at the index where
    ''' GetTableSchema added that column, 0 for the key through 5 for Total.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoAlojamentoEspecieColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoFormandoAlojamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormandoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataFimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Column names used by GetColumnValue, SetColumnValue and LoadByParam. Each string has to
    ''' equal the ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' x meets the Visual Basic rule that a Structure declares at least one instance member.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoAlojamentoEspecie As String = "Pk_DocumentoFormandoAlojamentoEspecie"
        Public Shared Fk_DocumentoFormandoAlojamento As String = "Fk_DocumentoFormandoAlojamento"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared Total As String = "Total"
    End Structure

#End Region

End Class
End Namespace
