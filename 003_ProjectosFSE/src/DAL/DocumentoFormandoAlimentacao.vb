Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active-record class for DocumentoFormandoAlimentacao, which has nine columns: a generated key,
''' two required integer links and six nullable columns. Especie, NDias and ValorUnitario appear as
''' plain Boolean, Integer and Double properties that read null as False or 0. Each has a companion
''' ...HasValue property to detect or set null.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlimentacao
    Inherits ActiveRecord(Of DocumentoFormandoAlimentacao)
    ''' <summary>
    ''' Creates a new, empty record with defaults applied, flagged for insertion on Save.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs before MarkNew; with True, the
    ''' database defaults are forced.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' The shared default step for the parameterless, key and column constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose Pk_DocumentoFormandoAlimentacao equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by the value of one column, named through the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' This must run before any column access, which is why it comes first in each constructor.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazy entry point to the schema for static members such as CreateQuery and the *Column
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

    ''' <summary>
    ''' Builds the nine-column definition and registers it with ProjectosFseProvider only while
    ''' IsSchemaInitialized is False.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoAlimentacao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoAlimentacao As New TableSchema.TableColumn(schema)
            colvarPkDocumentoFormandoAlimentacao.ColumnName = "Pk_DocumentoFormandoAlimentacao"
            colvarPkDocumentoFormandoAlimentacao.DataType = DbType.Int32
            colvarPkDocumentoFormandoAlimentacao.MaxLength = 0
            ' The database generates the key; Insert never sets it.
            colvarPkDocumentoFormandoAlimentacao.AutoIncrement = True
            colvarPkDocumentoFormandoAlimentacao.IsNullable = False
            colvarPkDocumentoFormandoAlimentacao.IsPrimaryKey = True
            colvarPkDocumentoFormandoAlimentacao.IsForeignKey = False
            colvarPkDocumentoFormandoAlimentacao.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoAlimentacao)

            ' Fk_Formando and Fk_Documento are the only required columns apart from the key.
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

            ' Every column from here on is nullable. For the value-typed ones, the properties
            ' below hide null behind a default unless the HasValue companion is checked.
            Dim colvarEspecie As New TableSchema.TableColumn(schema)
            colvarEspecie.ColumnName = "Especie"
            colvarEspecie.DataType = DbType.Boolean
            colvarEspecie.MaxLength = 0
            colvarEspecie.AutoIncrement = False
            colvarEspecie.IsNullable = True
            colvarEspecie.IsPrimaryKey = False
            colvarEspecie.IsForeignKey = False
            colvarEspecie.IsReadOnly = False
            schema.Columns.Add(colvarEspecie)

            ' DataInicio and DataFim are strings of up to 50 characters, not date types, and may
            ' be null.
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

            ' NDias is a nullable Int32; its property returns 0 when the column is null.
            Dim colvarNDias As New TableSchema.TableColumn(schema)
            colvarNDias.ColumnName = "NDias"
            colvarNDias.DataType = DbType.Int32
            colvarNDias.MaxLength = 0
            colvarNDias.AutoIncrement = False
            colvarNDias.IsNullable = True
            colvarNDias.IsPrimaryKey = False
            colvarNDias.IsForeignKey = False
            colvarNDias.IsReadOnly = False
            schema.Columns.Add(colvarNDias)

            ' ValorUnitario is a nullable Double; its property returns 0 when the column is null.
            Dim colvarValorUnitario As New TableSchema.TableColumn(schema)
            colvarValorUnitario.ColumnName = "ValorUnitario"
            colvarValorUnitario.DataType = DbType.Double
            colvarValorUnitario.MaxLength = 0
            colvarValorUnitario.AutoIncrement = False
            colvarValorUnitario.IsNullable = True
            colvarValorUnitario.IsPrimaryKey = False
            colvarValorUnitario.IsForeignKey = False
            colvarValorUnitario.IsReadOnly = False
            schema.Columns.Add(colvarValorUnitario)

            ' Escalao is a nullable string of up to 50 characters and has no HasValue companion;
            ' null comes back as Nothing.
            Dim colvarEscalao As New TableSchema.TableColumn(schema)
            colvarEscalao.ColumnName = "Escalao"
            colvarEscalao.DataType = DbType.String
            colvarEscalao.MaxLength = 50
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False
            schema.Columns.Add(colvarEscalao)

            ' From here on, Schema returns this object instead of rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoAlimentacao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query over the DocumentoFormandoAlimentacao table.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Accessors read and write the in-memory row by column name; Save persists the values.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoAlimentacao")> _
    Public Property Pk_DocumentoFormandoAlimentacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoAlimentacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoAlimentacao, value)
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

    ''' <summary>
    ''' A null column reads as False, so this property alone cannot tell a stored False from null;
    ''' EspecieHasValue can.
    ''' </summary>
    <XmlAttribute("Especie")> _
    Public Property Especie() As Boolean
        Get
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
    ''' XmlIgnore keeps this helper out of XML output. The getter is True only when Especie is
    ''' non-null. In the setter, False stores Nothing, and True writes False only if the column is
    ''' null. For example, a null Especie becomes False, while a stored True stays True.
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
            ' The current value is read first so that assigning True never overwrites a value
            ' already present.
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Especie)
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

    ''' <summary>
    ''' A null NDias reads as 0, exactly like a stored 0; NDiasHasValue tells the two apart.
    ''' </summary>
    <XmlAttribute("NDias")> _
    Public Property NDias() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NDias)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NDias, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with NDias null, setting NDiasHasValue = True stores 0, and NDias then reads 0.
    ''' With NDias at 5, it stays 5. Assigning False stores Nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NDiasHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NDias).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NDias)
            If (Not value) Then
                SetColumnValue(Columns.NDias, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NDias, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null ValorUnitario reads as 0, the same as a stored 0.
    ''' </summary>
    <XmlAttribute("ValorUnitario")> _
    Public Property ValorUnitario() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorUnitario, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern: False stores Nothing, and True stores 0 only when the column is
    ''' currently null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorUnitarioHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorUnitario)
            If (Not value) Then
                SetColumnValue(Columns.ValorUnitario, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.ValorUnitario, 0)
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

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Because the parameters are value types, Insert always writes Especie, NDias and
    ''' ValorUnitario with a value and never null. The string arguments can still be Nothing. The
    ''' user name comes from the HttpContext when one exists, and otherwise from the thread
    ''' principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varEspecie As Boolean, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varNDias As Integer, ByVal varValorUnitario As Double, ByVal varEscalao As String)
        Dim item As New DocumentoFormandoAlimentacao()

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.Especie = varEspecie

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.NDias = varNDias

        item.ValorUnitario = varValorUnitario

        item.Escalao = varEscalao

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Replaces all eight non-key columns of the row with key varPk_DocumentoFormandoAlimentacao
    ''' without reading it first. Here too, Especie, NDias and ValorUnitario end up non-null.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoAlimentacao As Integer, ByVal varFk_Formando As Integer, ByVal varFk_Documento As Integer, ByVal varEspecie As Boolean, ByVal varDataInicio As String, ByVal varDataFim As String, ByVal varNDias As Integer, ByVal varValorUnitario As Double, ByVal varEscalao As String)
        Dim item As New DocumentoFormandoAlimentacao()

        item.Pk_DocumentoFormandoAlimentacao = varPk_DocumentoFormandoAlimentacao

        item.Fk_Formando = varFk_Formando

        item.Fk_Documento = varFk_Documento

        item.Especie = varEspecie

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.NDias = varNDias

        item.ValorUnitario = varValorUnitario

        item.Escalao = varEscalao

        ' Flagging the record as not new makes Save update the existing row rather than insert a
        ' duplicate.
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
    ''' The indexes 0 to 8 used by these accessors follow the order in which GetTableSchema adds the
    ''' columns, so that order must not change.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoAlimentacaoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property NDiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ValorUnitarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Column-name constants used by every accessor and HasValue property in this class.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires at least one instance field in a structure; this field serves only
        ''' that purpose.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoAlimentacao As String = "Pk_DocumentoFormandoAlimentacao"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared Fk_Documento As String = "Fk_Documento"
        Public Shared Especie As String = "Especie"
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared NDias As String = "NDias"
        Public Shared ValorUnitario As String = "ValorUnitario"
        Public Shared Escalao As String = "Escalao"
    End Structure

#End Region

End Class
End Namespace
