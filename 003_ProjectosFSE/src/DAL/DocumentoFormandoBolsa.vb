Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' ActiveRecord mapping for one row of the DocumentoFormandoBolsa table through the
''' ProjectosFseProvider data service. GetTableSchema describes eight columns once, and Schema
''' exposes them. Instance properties read and write values by the names in Columns, and the shared
''' Insert and Update build a record from arguments and save it under the current user's name.
''' Fk_Formando and Fk_Documento are non-nullable plain Integers, the two dates are stored as text,
''' and the three Double columns pair a 0 fallback with a HasValue companion.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoBolsa
    Inherits ActiveRecord(Of DocumentoFormandoBolsa)
    ''' <summary>
    ''' Blank record for insertion: schema first, then SetDefaults, then MarkNew so that Save
    ''' inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. ForceDefaults runs only when useDatabaseDefaults is True, and the record
    ''' is marked new either way.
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
    ''' Loads the row whose Pk_DocumentoFormandoBolsa equals keyID, once the schema and defaults are
    ''' set up.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a chosen column; columnName is expected to be a name from Columns, for example
    ''' Columns.Fk_Documento.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor, so the schema is in place before defaults or loading run.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access while BaseSchema is Nothing, which lets CreateQuery and
    ''' the *Column properties work with no instance created.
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
    ''' Only runs while IsSchemaInitialized is False. It fills BaseSchema and registers the schema
    ''' with the provider under the table name for later queries.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoBolsa", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' Add order sets the indexes the *Column properties rely on, 0 for the key through 7
            ' for NumHorasFormacao; reordering here breaks those accessors.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoBolsa As New TableSchema.TableColumn(schema)
            ' Identity key assigned by the database, so Insert leaves it unset.
            colvarPkDocumentoFormandoBolsa.ColumnName = "Pk_DocumentoFormandoBolsa"
            colvarPkDocumentoFormandoBolsa.DataType = DbType.Int32
            colvarPkDocumentoFormandoBolsa.MaxLength = 0
            colvarPkDocumentoFormandoBolsa.AutoIncrement = True
            colvarPkDocumentoFormandoBolsa.IsNullable = False
            colvarPkDocumentoFormandoBolsa.IsPrimaryKey = True
            colvarPkDocumentoFormandoBolsa.IsForeignKey = False
            colvarPkDocumentoFormandoBolsa.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoBolsa)

            ' Unlike the alojamento especie table, both Fk columns here are NOT NULL, so their
            ' properties read plain Integers with no HasValue companion.
            Dim colvarFkFormando As New TableSchema.TableColumn(schema)
            colvarFkFormando.ColumnName = "Fk_Formando"
            colvarFkFormando.DataType = DbType.Int32
            colvarFkFormando.MaxLength = 0
            colvarFkFormando.AutoIncrement = False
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
            colvarFkDocumento.IsNullable = False
            colvarFkDocumento.IsPrimaryKey = False
            colvarFkDocumento.IsForeignKey = False
            colvarFkDocumento.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumento)

            ' Dates kept as nullable text of at most 50 characters rather than DateTime; nothing
            ' in this class parses or checks the format.
            Dim colvarDataInicio As New TableSchema.TableColumn(schema)
            colvarDataInicio.ColumnName = "DataInicio"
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
            colvarDataFim.DataType = DbType.String
            colvarDataFim.MaxLength = 50
            colvarDataFim.AutoIncrement = False
            colvarDataFim.IsNullable = True
            colvarDataFim.IsPrimaryKey = False
            colvarDataFim.IsForeignKey = False
            colvarDataFim.IsReadOnly = False
            schema.Columns.Add(colvarDataFim)

            ' IAS and the two hour counts are nullable Doubles whose properties read NULL as 0.
            Dim colvarIAS As New TableSchema.TableColumn(schema)
            colvarIAS.ColumnName = "IAS"
            colvarIAS.DataType = DbType.Double
            colvarIAS.MaxLength = 0
            colvarIAS.AutoIncrement = False
            colvarIAS.IsNullable = True
            colvarIAS.IsPrimaryKey = False
            colvarIAS.IsForeignKey = False
            colvarIAS.IsReadOnly = False
            schema.Columns.Add(colvarIAS)

            Dim colvarNumHorasDia As New TableSchema.TableColumn(schema)
            colvarNumHorasDia.ColumnName = "NumHorasDia"
            colvarNumHorasDia.DataType = DbType.Double
            colvarNumHorasDia.MaxLength = 0
            colvarNumHorasDia.AutoIncrement = False
            colvarNumHorasDia.IsNullable = True
            colvarNumHorasDia.IsPrimaryKey = False
            colvarNumHorasDia.IsForeignKey = False
            colvarNumHorasDia.IsReadOnly = False
            schema.Columns.Add(colvarNumHorasDia)

            Dim colvarNumHorasFormacao As New TableSchema.TableColumn(schema)
            colvarNumHorasFormacao.ColumnName = "NumHorasFormacao"
            colvarNumHorasFormacao.DataType = DbType.Double
            colvarNumHorasFormacao.MaxLength = 0
            colvarNumHorasFormacao.AutoIncrement = False
            colvarNumHorasFormacao.IsNullable = True
            colvarNumHorasFormacao.IsPrimaryKey = False
            colvarNumHorasFormacao.IsForeignKey = False
            colvarNumHorasFormacao.IsReadOnly = False
            schema.Columns.Add(colvarNumHorasFormacao)

            ' With BaseSchema assigned, later reads of Schema skip SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoBolsa", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Query on this table; using Schema builds the schema first when needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Non-nullable key read directly as Integer.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoBolsa")> _
    Public Property Pk_DocumentoFormandoBolsa() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoBolsa)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoBolsa, value)
        End Set
    End Property

    ''' <summary>
    ''' Direct Integer read, matching the NOT NULL declaration of Fk_Formando.
    ''' </summary>
    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Formando)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Formando, value)
        End Set
    End Property

    ''' <summary>
    ''' Same direct Integer mapping as Fk_Formando, for the NOT NULL Fk_Documento.
    ''' </summary>
    <XmlAttribute("Fk_Documento")> _
    Public Property Fk_Documento() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Documento)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Documento, value)
        End Set
    End Property

    ''' <summary>
    ''' Raw text in and out, with no parsing or length check here, although the schema declares at
    ''' most 50 characters.
    ''' </summary>
    <XmlAttribute("DataInicio")> _
    Public Property DataInicio() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataInicio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataInicio, value)
        End Set
    End Property

    ''' <summary>
    ''' Same text handling as DataInicio.
    ''' </summary>
    <XmlAttribute("DataFim")> _
    Public Property DataFim() As String
        Get
            Return GetColumnValue(Of String)(Columns.DataFim)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DataFim, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so IASHasValue is the only way to tell a stored 0 from a missing value.
    ''' </summary>
    <XmlAttribute("IAS")> _
    Public Property IAS() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IAS)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.IAS, value)
        End Set
    End Property

    ''' <summary>
    ''' False stores NULL. True writes 0 only when IAS is NULL, so an existing 12.5 is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IASHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.IAS).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.IAS)
            If (Not value) Then
                SetColumnValue(Columns.IAS, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.IAS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Daily hours; NULL reads as 0.
    ''' </summary>
    <XmlAttribute("NumHorasDia")> _
    Public Property NumHorasDia() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasDia)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHorasDia, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears NumHorasDia to NULL; True fills 0 only into a NULL column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumHorasDiaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasDia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasDia)
            If (Not value) Then
                SetColumnValue(Columns.NumHorasDia, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumHorasDia, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Training hours; a NULL reads back as 0.
    ''' </summary>
    <XmlAttribute("NumHorasFormacao")> _
    Public Property NumHorasFormacao() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasFormacao)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumHorasFormacao, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears NumHorasFormacao; True stores 0 only if the column is NULL, so 150 stays 150.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumHorasFormacaoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasFormacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasFormacao)
            If (Not value) Then
                SetColumnValue(Columns.NumHorasFormacao, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumHorasFormacao, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Builds a new record from every non-key column and saves it, leaving the key to the identity
    ''' column. The Doubles arrive non-nullable, so passing 0 stores 0 rather than NULL. The string
    ''' dates are stored as given.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varIAS As Double, ByVal varNumHorasDia As Double, ByVal varNumHorasFormacao As Double)
        Dim item As New DocumentoFormandoBolsa()

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.IAS = varIAS

        item.NumHorasDia = varNumHorasDia

        item.NumHorasFormacao = varNumHorasFormacao

        ' Outside a web request HttpContext.Current is Nothing, so the thread principal's name is
        ' passed to Save instead.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites a whole row without reading it: every column, including the selecting key, comes
    ''' from the arguments. A caller changing one field must pass the current values of all the
    ''' others.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoBolsa As Integer, ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varIAS As Double, ByVal varNumHorasDia As Double, ByVal varNumHorasFormacao As Double)
        Dim item As New DocumentoFormandoBolsa()

        item.Pk_DocumentoFormandoBolsa = varPk_DocumentoFormandoBolsa

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.IAS = varIAS

        item.NumHorasDia = varNumHorasDia

        item.NumHorasFormacao = varNumHorasFormacao

        ' Clearing IsNew makes Save update the row with this Pk_DocumentoFormandoBolsa instead of
        ' treating the record as new.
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
    ''' Positional accessors that depend on the add order in GetTableSchema: index 0 is the key, 7
    ''' is NumHorasFormacao.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoBolsaColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property IASColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NumHorasDiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NumHorasFormacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Column-name strings used by the properties and by LoadByParam; each must equal the
    ''' ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' x meets the Visual Basic rule that a Structure declares at least one instance member.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoBolsa As String = "Pk_DocumentoFormandoBolsa"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared Fk_Documento As String = "Fk_Documento"
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared IAS As String = "IAS"
        Public Shared NumHorasDia As String = "NumHorasDia"
        Public Shared NumHorasFormacao As String = "NumHorasFormacao"
    End Structure

#End Region

End Class
End Namespace
