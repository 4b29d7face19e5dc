Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Maps rows of dbo.DocumentoFormandoMaterialEstudo onto the SubSonic ActiveRecord base. Each
''' property reads or writes a column by its name from Columns. The shared schema built in
''' GetTableSchema fixes the column order that the Column properties rely on. Insert and Update are
''' shortcuts that build an object and save it in one call.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoMaterialEstudo
    Inherits ActiveRecord(Of DocumentoFormandoMaterialEstudo)
    ''' <summary>
    ''' Order matters here. The schema must exist before SetDefaults can apply column defaults, and
    ''' MarkNew comes last so a later Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults is used in place of SetDefaults; with False, neither runs, so the
    ''' columns start with no defaults applied. Both paths end in MarkNew, so Save will insert.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the constructors so the default-setting step is called the same way in each.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are set first and are then overwritten
    ''' by whatever LoadByKey reads. MarkNew is not called, so this object is not flagged as new
    ''' here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName equals columnValue. The name should be one of the Columns
    ''' strings, e.g. Columns.Fk_Formando, so that it matches a column in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Single shared entry point used by every constructor and by Schema; the actual build and its
    ''' once-only guard live in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy accessor. When BaseSchema is still Nothing it builds the schema first, so shared
    ''' members such as CreateQuery and the Column properties work even before any instance has been
    ''' constructed.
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
    ''' The body runs only while IsSchemaInitialized is false, so after the first build, later calls
    ''' from constructors reduce to that check.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoMaterialEstudo", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' The table is bound to the provider named ProjectosFseProvider. The registration
            ' below uses the same name, and both must refer to the same configured provider.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoMaterialEstudo As New TableSchema.TableColumn(schema)
            ' Columns are added in a fixed order: Pk 0, Fk_Formando 1, Fk_Documento 2, Especie 3,
            ' DataInicio 4, DataFim 5, Total 6. The Column properties at the end index by these
            ' positions, so reordering or inserting a column here shifts what they return.
            colvarPkDocumentoFormandoMaterialEstudo.ColumnName = "Pk_DocumentoFormandoMaterialEstudo"
            colvarPkDocumentoFormandoMaterialEstudo.DataType = DbType.Int32
            colvarPkDocumentoFormandoMaterialEstudo.MaxLength = 0
            ' Identity key: AutoIncrement, so Insert never assigns it and the database supplies
            ' the value. Update is the only shown method that sets it.
            colvarPkDocumentoFormandoMaterialEstudo.AutoIncrement = True
            colvarPkDocumentoFormandoMaterialEstudo.IsNullable = False
            colvarPkDocumentoFormandoMaterialEstudo.IsPrimaryKey = True
            colvarPkDocumentoFormandoMaterialEstudo.IsForeignKey = False
            colvarPkDocumentoFormandoMaterialEstudo.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoMaterialEstudo)

            Dim colvarFkFormando As New TableSchema.TableColumn(schema)
            colvarFkFormando.ColumnName = "Fk_Formando"
            colvarFkFormando.DataType = DbType.Int32
            colvarFkFormando.MaxLength = 0
            colvarFkFormando.AutoIncrement = False
            ' Not nullable, and the Fk_Formando property reads it as a plain Integer with no null
            ' handling, unlike the nullable columns below.
            colvarFkFormando.IsNullable = False
            colvarFkFormando.IsPrimaryKey = False
            colvarFkFormando.IsForeignKey = False
            colvarFkFormando.IsReadOnly = False
            schema.Columns.Add(colvarFkFormando)

            Dim colvarFkDocumento As New TableSchema.TableColumn(schema)
            colvarFkDocumento.ColumnName = "Fk_Documento"
            colvarFkDocumento.DataType = DbType.Int32
            colvarFkDocumento.MaxLength = 0
            colvarFkDocumento.AutoIncrement = False
            ' Also required. Insert always passes an Integer, so this column is never left empty
            ' on that path.
            colvarFkDocumento.IsNullable = False
            colvarFkDocumento.IsPrimaryKey = False
            colvarFkDocumento.IsForeignKey = False
            colvarFkDocumento.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumento)

            Dim colvarEspecie As New TableSchema.TableColumn(schema)
            colvarEspecie.ColumnName = "Especie"
            colvarEspecie.DataType = DbType.Boolean
            colvarEspecie.MaxLength = 0
            colvarEspecie.AutoIncrement = False
            ' Nullable, which is why the Especie property has an EspecieHasValue companion to tell
            ' a stored False from a null.
            colvarEspecie.IsNullable = True
            colvarEspecie.IsPrimaryKey = False
            colvarEspecie.IsForeignKey = False
            colvarEspecie.IsReadOnly = False
            schema.Columns.Add(colvarEspecie)

            Dim colvarDataInicio As New TableSchema.TableColumn(schema)
            colvarDataInicio.ColumnName = "DataInicio"
            ' Declared as a string of at most 50 characters rather than a date type, so this class
            ' does no date parsing or checking; callers supply already formatted text.
            colvarDataInicio.DataType = DbType.String
            colvarDataInicio.MaxLength = 50
            colvarDataInicio.AutoIncrement = False
            colvarDataInicio.IsNullable = True
            colvarDataInicio.IsPrimaryKey = False
            colvarDataInicio.IsForeignKey = False
            colvarDataInicio.IsReadOnly = False
            schema.Columns.Add(colvarDataInicio)

            Dim colvarDataFim As New TableSchema.TableColumn(schema)
            colvarDataFim.ColumnName = "DataFim"
            ' Same string handling as DataInicio; the two fields are not compared or validated
            ' against each other here.
            colvarDataFim.DataType = DbType.String
            colvarDataFim.MaxLength = 50
            colvarDataFim.AutoIncrement = False
            colvarDataFim.IsNullable = True
            colvarDataFim.IsPrimaryKey = False
            colvarDataFim.IsForeignKey = False
            colvarDataFim.IsReadOnly = False
            schema.Columns.Add(colvarDataFim)

            Dim colvarTotal As New TableSchema.TableColumn(schema)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            ' Nullable double. The Total property reads a null as 0, and TotalHasValue tells the
            ' two apart.
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            schema.Columns.Add(colvarTotal)

            ' Stored in the shared base slot that Schema returns. It is then registered with the
            ' provider under the table name so that queries built from that name can find these
            ' column definitions.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoMaterialEstudo", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema builds the schema first if no
    ''' instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' XmlAttribute serializes each mapped column as an attribute carrying the column's own name.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoMaterialEstudo")> _
    Public Property Pk_DocumentoFormandoMaterialEstudo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoMaterialEstudo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoMaterialEstudo, value)
        End Set
    End Property

    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Formando)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Formando, value)
        End Set
    End Property

    <XmlAttribute("Fk_Documento")> _
    Public Property Fk_Documento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Documento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Documento, value)
        End Set
    End Property

    <XmlAttribute("Especie")> _
    Public Property Especie() As Boolean
        Get
            ' A null Especie reads as False, so False alone does not show whether the column holds
            ' a value; check EspecieHasValue for that.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Especie)
            If Not (tempValue.HasValue) Then
                Return False
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Especie, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of serialized output; it only reports or changes whether
    ''' Especie is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EspecieHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Especie).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Especie)
            ' Setting False clears the column to Nothing. Setting True writes False only when the
            ' column is null, leaving a stored True or False as is. Example: from null,
            ' EspecieHasValue = True gives False; with True stored, EspecieHasValue = True keeps
            ' True.
            If (Not value) Then
                SetColumnValue(Columns.Especie, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Especie, False)
            End If
        End Set
    End Property

    <XmlAttribute("DataInicio")> _
    Public Property DataInicio() As String
        Get
            ' May return Nothing, since the column is nullable and no default is substituted for
            ' strings.
            Return GetColumnValue(Of String)(Columns.DataInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataInicio, value)
        End Set
    End Property

    <XmlAttribute("DataFim")> _
    Public Property DataFim() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataFim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataFim, value)
        End Set
    End Property

    <XmlAttribute("Total")> _
    Public Property Total() As Double
        Get
            ' Null becomes 0, so a Total of 0 and a missing Total look the same here. For example,
            ' a stored 12.5 reads 12.5 and a null reads 0.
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
            ' Example: with Total at 12.5, TotalHasValue = False stores null and Total then reads
            ' 0. Setting TotalHasValue = True afterwards stores 0, while on a non-null Total it
            ' changes nothing.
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
    ''' Builds an object through the parameterless constructor, so it is already marked new, copies
    ''' every non-key value and saves it; the key is left to the database. Because Especie and Total
    ''' arrive as non-nullable types, this path always stores values for them and never a null.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varEspecie As Boolean, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varTotal As Double)
        Dim item As New DocumentoFormandoMaterialEstudo()

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.Especie = varEspecie

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.Total = varTotal

        ' Save is given the current user name: the request user when running inside ASP.NET,
        ' otherwise the thread principal for code running outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Fills a fresh object with the key and every column without reading the existing row first.
    ''' Every column is assigned, so each passed value, including Especie False or Total 0, becomes
    ''' part of the state that Save writes.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoMaterialEstudo As Integer, ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varEspecie As Boolean, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varTotal As Double)
        Dim item As New DocumentoFormandoMaterialEstudo()

        item.Pk_DocumentoFormandoMaterialEstudo = varPk_DocumentoFormandoMaterialEstudo

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.Especie = varEspecie

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.Total = varTotal

        ' Needed after the constructor's MarkNew. With IsNew False, Save takes the update path for
        ' the given key instead of treating the object as a new row.
        item.IsNew = False

        ' Same user-name choice as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These shared accessors return schema columns by position, matching the add order in
    ''' GetTableSchema. They go through Schema so they work without an instance; e.g. TotalColumn is
    ''' Columns(6).
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoMaterialEstudoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormandoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EspecieColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataFimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Column names used as keys by every GetColumnValue and SetColumnValue call above. Each string
    ''' must equal the ColumnName set in GetTableSchema, or the lookup will not match.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member; x meets that
        ''' requirement.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoMaterialEstudo As String = "Pk_DocumentoFormandoMaterialEstudo"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared Fk_Documento As String = "Fk_Documento"
        Public Shared Especie As String = "Especie"
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared Total As String = "Total"
    End Structure

#End Region

End Class
End Namespace
