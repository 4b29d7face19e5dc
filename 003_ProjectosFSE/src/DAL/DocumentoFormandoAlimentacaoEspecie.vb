Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for one row of the dbo.DocumentoFormandoAlimentacaoEspecie table. The shared
''' schema is built once and registered with the provider. The typed properties read and write
''' column values by name through the Columns constants. The shared Insert and Update helpers save a
''' row stamped with the current user's name.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoAlimentacaoEspecie
    Inherits ActiveRecord(Of DocumentoFormandoAlimentacaoEspecie)
    ''' <summary>
    ''' Creates a new, unsaved record. The schema must exist first, then the schema defaults are
    ''' applied, and last MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' SetDefaults is never called on this path. With useDatabaseDefaults False the record gets no
    ''' defaults at all; with True only ForceDefaults runs before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Keeps the default step in one place for the constructors that use it. It must run after
    ''' SetSQLProps, because SetSQLProps builds the schema the record works against.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are set before the load, so any column the
    ''' load fills overwrites its default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column to one value. columnName should be one of the Columns names
    ''' below, which equal the ColumnName values given in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called at the top of every constructor and by Schema. The real work and the run-once guard
    ''' live in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first use. This lets CreateQuery and the XxxColumn properties work even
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
    ''' Runs its body only while IsSchemaInitialized is false. It describes each column, stores the
    ''' table in BaseSchema and then registers it with the provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoAlimentacaoEspecie", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoAlimentacaoEspecie As New TableSchema.TableColumn(schema)
            colvarPkDocumentoFormandoAlimentacaoEspecie.ColumnName = "Pk_DocumentoFormandoAlimentacaoEspecie"
            colvarPkDocumentoFormandoAlimentacaoEspecie.DataType = DbType.Int32
            colvarPkDocumentoFormandoAlimentacaoEspecie.MaxLength = 0
            ' This is an identity key whose value comes from the database on insert, which is why
            ' Insert has no parameter for it.
            colvarPkDocumentoFormandoAlimentacaoEspecie.AutoIncrement = True
            colvarPkDocumentoFormandoAlimentacaoEspecie.IsNullable = False
            colvarPkDocumentoFormandoAlimentacaoEspecie.IsPrimaryKey = True
            colvarPkDocumentoFormandoAlimentacaoEspecie.IsForeignKey = False
            colvarPkDocumentoFormandoAlimentacaoEspecie.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoAlimentacaoEspecie)

            ' This column is declared nullable, as is Fk_Formando. That is why both properties
            ' below map NULL to 0 and come with a HasValue companion.
            Dim colvarFkDocumentoFormandoAlimentacao As New TableSchema.TableColumn(schema)
            colvarFkDocumentoFormandoAlimentacao.ColumnName = "Fk_DocumentoFormandoAlimentacao"
            colvarFkDocumentoFormandoAlimentacao.DataType = DbType.Int32
            colvarFkDocumentoFormandoAlimentacao.MaxLength = 0
            colvarFkDocumentoFormandoAlimentacao.AutoIncrement = False
            colvarFkDocumentoFormandoAlimentacao.IsNullable = True
            colvarFkDocumentoFormandoAlimentacao.IsPrimaryKey = False
            colvarFkDocumentoFormandoAlimentacao.IsForeignKey = False
            colvarFkDocumentoFormandoAlimentacao.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumentoFormandoAlimentacao)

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

            ' DataInicio and DataFim are true DateTime columns here. The columns of the same names
            ' in DocumentoFormandoAlojamento are strings.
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

            Dim colvarNumRefeicoes As New TableSchema.TableColumn(schema)
            colvarNumRefeicoes.ColumnName = "NumRefeicoes"
            colvarNumRefeicoes.DataType = DbType.Int32
            colvarNumRefeicoes.MaxLength = 0
            colvarNumRefeicoes.AutoIncrement = False
            colvarNumRefeicoes.IsNullable = True
            colvarNumRefeicoes.IsPrimaryKey = False
            colvarNumRefeicoes.IsForeignKey = False
            colvarNumRefeicoes.IsReadOnly = False
            schema.Columns.Add(colvarNumRefeicoes)

            ' ValorUnitario is a Double, so amounts are held as binary floating point rather than
            ' as a decimal type.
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

            ' An AnsiString of at most 50 characters. MaxLength is the declared width; the Escalao
            ' setter does not check it.
            Dim colvarEscalao As New TableSchema.TableColumn(schema)
            colvarEscalao.ColumnName = "Escalao"
            colvarEscalao.DataType = DbType.AnsiString
            colvarEscalao.MaxLength = 50
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False
            schema.Columns.Add(colvarEscalao)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoAlimentacaoEspecie", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Starts an ad hoc Query against this table. It goes through Schema, so it builds the schema
    ''' if that has not happened yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The key is read as a plain Integer with no NULL handling, since the column is declared
    ''' non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoAlimentacaoEspecie")> _
    Public Property Pk_DocumentoFormandoAlimentacaoEspecie() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoAlimentacaoEspecie)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoAlimentacaoEspecie, value)
        End Set
    End Property

    <XmlAttribute("Fk_DocumentoFormandoAlimentacao")> _
    Public Property Fk_DocumentoFormandoAlimentacao() As Integer
        Get
            ' A NULL column reads back as 0, so 0 alone is ambiguous.
            ' Fk_DocumentoFormandoAlimentacaoHasValue tells NULL apart from a stored 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlimentacao)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Writing any Integer, 0 included, stores a real value, and HasValue then reports
            ' True.
            SetColumnValue(Columns.Fk_DocumentoFormandoAlimentacao, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML output. The XML therefore carries only the 0 fallback
    ''' when the column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DocumentoFormandoAlimentacaoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlimentacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoAlimentacao)
            ' False writes NULL. True writes 0 only when the column is currently NULL, so a value
            ' already there is kept. Example: the column holds 12; setting True leaves 12, while
            ' setting False stores NULL and the getter then returns 0.
            If (Not value) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoAlimentacao, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoAlimentacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            ' Uses the same NULL-to-0 mapping as Fk_DocumentoFormandoAlimentacao;
            ' Fk_FormandoHasValue separates NULL from 0.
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
            ' Follows the same rule as the other HasValue setters: False clears the column to
            ' NULL, and True fills in 0 only if it is NULL.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Formando, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_Formando, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataInicio")> _
    Public Property DataInicio() As DateTime
        Get
            ' A NULL date reads back as 1 January 1900, a sentinel that callers must recognise.
            ' DataInicioHasValue reports whether the column is really NULL.
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicio)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Writing 1900-01-01 stores that date, not NULL. Only setting DataInicioHasValue to
            ' False clears the column.
            SetColumnValue(Columns.DataInicio, value)
        End Set
    End Property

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
                ' Fills a NULL date with the same 1900-01-01 sentinel the getter returns.
                ' DataInicio therefore reads the same as before, but HasValue now reports True and
                ' the sentinel date is what gets saved.
                SetColumnValue(Columns.DataInicio, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DataFim")> _
    Public Property DataFim() As DateTime
        Get
            ' Uses the same 1900-01-01 fallback for NULL as DataInicio.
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
                ' Same effect as the DataInicio case: after setting True on a NULL column, the
                ' getter still returns 1900-01-01, but the date is now a stored value.
                SetColumnValue(Columns.DataFim, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("NumRefeicoes")> _
    Public Property NumRefeicoes() As Integer
        Get
            ' A NULL NumRefeicoes reads as 0. Without NumRefeicoesHasValue, this cannot be told
            ' apart from a stored 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumRefeicoes)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumRefeicoes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumRefeicoesHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumRefeicoes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumRefeicoes)
            If (Not value) Then
                SetColumnValue(Columns.NumRefeicoes, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumRefeicoes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorUnitario")> _
    Public Property ValorUnitario() As Double
        Get
            ' A NULL ValorUnitario reads as 0; ValorUnitarioHasValue tells the two apart.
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
            ' This is a string column with no fallback value and no HasValue companion. Whatever
            ' GetColumnValue returns for NULL is passed straight through.
            Return GetColumnValue(Of String)(Columns.Escalao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Escalao, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a new row in one call. The parameterless constructor marks the item new, every
    ''' property is set, and Save records the current user's name. The Integer, Double and DateTime
    ''' parameters cannot be Nothing, so this method never writes those columns as NULL. To store
    ''' NULL, use an instance and its HasValue setters.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_DocumentoFormandoAlimentacao As Integer, ByVal varFk_Formando As Integer, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varNumRefeicoes As Integer, ByVal varValorUnitario As Double, ByVal varEscalao As String)
        Dim item As New DocumentoFormandoAlimentacaoEspecie()

        item.Fk_DocumentoFormandoAlimentacao = varFk_DocumentoFormandoAlimentacao

        item.Fk_Formando = varFk_Formando

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.NumRefeicoes = varNumRefeicoes

        item.ValorUnitario = varValorUnitario

        item.Escalao = varEscalao

        ' Inside a web request, the name comes from the request's user; otherwise it comes from
        ' the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates the row without reading it first. A fresh item gets the key and every column from
    ''' the parameters, so all columns are overwritten. Callers must pass the current values for any
    ''' fields they do not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoAlimentacaoEspecie As Integer, ByVal varFk_DocumentoFormandoAlimentacao As Integer, ByVal varFk_Formando As Integer, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varNumRefeicoes As Integer, ByVal varValorUnitario As Double, ByVal varEscalao As String)
        Dim item As New DocumentoFormandoAlimentacaoEspecie()

        item.Pk_DocumentoFormandoAlimentacaoEspecie = varPk_DocumentoFormandoAlimentacaoEspecie

        item.Fk_DocumentoFormandoAlimentacao = varFk_DocumentoFormandoAlimentacao

        item.Fk_Formando = varFk_Formando

        item.DataInicio = varDataInicio

        item.DataFim = varDataFim

        item.NumRefeicoes = varNumRefeicoes

        item.ValorUnitario = varValorUnitario

        item.Escalao = varEscalao

        ' The constructor marked the item new. Clearing IsNew before Save makes Save update the
        ' row whose key was set above, instead of inserting another row.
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
    ''' These are positional lookups into Schema.Columns. Each index must match the order in which
    ''' GetTableSchema adds the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoAlimentacaoEspecieColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoFormandoAlimentacaoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property NumRefeicoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ValorUnitarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Column-name constants used by every property getter and setter; each must equal a ColumnName
    ''' given in GetTableSchema. The instance field x exists because a Visual Basic Structure must
    ''' declare at least one instance variable; the names themselves are Shared.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoAlimentacaoEspecie As String = "Pk_DocumentoFormandoAlimentacaoEspecie"
        Public Shared Fk_DocumentoFormandoAlimentacao As String = "Fk_DocumentoFormandoAlimentacao"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared DataInicio As String = "DataInicio"
        Public Shared DataFim As String = "DataFim"
        Public Shared NumRefeicoes As String = "NumRefeicoes"
        Public Shared ValorUnitario As String = "ValorUnitario"
        Public Shared Escalao As String = "Escalao"
    End Structure

#End Region

End Class
End Namespace
