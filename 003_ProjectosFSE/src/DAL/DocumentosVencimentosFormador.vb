' Maps one row of the dbo table DocumentosVencimentosFormador, reached through the SubSonic
' provider named ProjectosFseProvider, onto an ActiveRecord object with typed properties. The
' shared table schema is built once, by whichever comes first of a constructor, a read of Schema
' or a call to CreateQuery, and is then registered with the provider so queries can find the table
' by name. Each property reads and writes through the base class column store, keyed by the name
' strings in the nested Columns structure, which must equal the ColumnName values set when the
' schema is built. Nullable Double columns read back as 0.0 when NULL, and each has a paired
' HasValue property that tells NULL from zero and can set NULL. The shared Insert and Update
' helpers fill every column from their arguments and save under the name of the current web or
' thread identity.
Imports SubSonic
Imports System.Xml.Serialization

Namespace DAL
'''<summary>
''' Class DocumentosVencimentosFormador.
'''</summary>
<Serializable()> _
Partial Public Class DocumentosVencimentosFormador
    Inherits ActiveRecord(Of DocumentosVencimentosFormador)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Blank record for a new row. The schema is built first so that SetDefaults and MarkNew work
    ''' against known columns, and MarkNew makes a later Save take the insert path, the opposite of
    ''' what Update below arranges by setting IsNew to False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults is applied before the record is marked new.
    ''' With False, neither ForceDefaults nor SetDefaults runs, so unlike the parameterless
    ''' constructor the columns do not receive the defaults that InitSetDefaults would apply.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Lets three constructors share one call to the base SetDefaults. It runs after SetSQLProps in
    ''' each of them, because defaults are set per column and the columns only exist once the schema
    ''' is built.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key value. MarkNew is not called here, so whether the
    ''' object counts as new or existing is left to LoadByKey. Defaults are applied before loading,
    ''' so the loaded values overwrite them and not the other way round.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by a single column match. columnName should be one of the strings in the Columns
    ''' structure, for example Columns.Fk_Formador, because those are the names the schema was built
    ''' with; defaults are set first, as in the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    ''' <summary>
    ''' Called at the start of every constructor and by the Schema getter. It only delegates, and
    ''' the IsSchemaInitialized check in GetTableSchema is what stops repeated calls from building
    ''' the table description again.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy entry point for the shared schema: a read while BaseSchema is still Nothing builds it,
    ''' and later reads return the stored table. The column accessors and CreateQuery go through
    ''' here, so they work even when no instance has been constructed yet.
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
    ''' Builds the table description once. The order in which columns are added fixes the indexes 0
    ''' to 16 used by the column accessor properties, so a new column belongs at the end, or every
    ''' later index must move with it. Each ColumnName must equal the matching string in the Columns
    ''' structure, since the properties look values up by that string.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table
            ' The table is bound to the provider named ProjectosFseProvider, and the same literal
            ' is used again when the schema is registered, so the two must change together.
            schemaTable = New TableSchema.Table("DocumentosVencimentosFormador", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_DocumentosVencimentosFormador As TableSchema.TableColumn
            ' AutoIncrement True tells SubSonic the database supplies this value on insert, which
            ' is why Insert never assigns the key. Its place as the first column added gives it
            ' index 0.
            colvarPk_DocumentosVencimentosFormador = New TableSchema.TableColumn(schemaTable)
            colvarPk_DocumentosVencimentosFormador.ColumnName = "Pk_DocumentosVencimentosFormador"
            colvarPk_DocumentosVencimentosFormador.DataType = DbType.Int32
            colvarPk_DocumentosVencimentosFormador.MaxLength = 0
            colvarPk_DocumentosVencimentosFormador.AutoIncrement = True
            colvarPk_DocumentosVencimentosFormador.IsNullable = False
            colvarPk_DocumentosVencimentosFormador.IsPrimaryKey = True
            colvarPk_DocumentosVencimentosFormador.IsForeignKey = False
            colvarPk_DocumentosVencimentosFormador.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_DocumentosVencimentosFormador)

            ' The four Fk_ columns are non-nullable Int32 with IsForeignKey False, so the schema
            ' records no link to other tables. Their properties read plain Integer values and have
            ' no HasValue companion.
            Dim colvarFk_Formador As TableSchema.TableColumn
            colvarFk_Formador = New TableSchema.TableColumn(schemaTable)
            colvarFk_Formador.ColumnName = "Fk_Formador"
            colvarFk_Formador.DataType = DbType.Int32
            colvarFk_Formador.MaxLength = 0
            colvarFk_Formador.AutoIncrement = False
            colvarFk_Formador.IsNullable = False
            colvarFk_Formador.IsPrimaryKey = False
            colvarFk_Formador.IsForeignKey = False
            colvarFk_Formador.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Formador)

            Dim colvarFk_Rubrica As TableSchema.TableColumn
            colvarFk_Rubrica = New TableSchema.TableColumn(schemaTable)
            colvarFk_Rubrica.ColumnName = "Fk_Rubrica"
            colvarFk_Rubrica.DataType = DbType.Int32
            colvarFk_Rubrica.MaxLength = 0
            colvarFk_Rubrica.AutoIncrement = False
            colvarFk_Rubrica.IsNullable = False
            colvarFk_Rubrica.IsPrimaryKey = False
            colvarFk_Rubrica.IsForeignKey = False
            colvarFk_Rubrica.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Rubrica)

            Dim colvarFk_Documento As TableSchema.TableColumn
            colvarFk_Documento = New TableSchema.TableColumn(schemaTable)
            colvarFk_Documento.ColumnName = "Fk_Documento"
            colvarFk_Documento.DataType = DbType.Int32
            colvarFk_Documento.MaxLength = 0
            colvarFk_Documento.AutoIncrement = False
            colvarFk_Documento.IsNullable = False
            colvarFk_Documento.IsPrimaryKey = False
            colvarFk_Documento.IsForeignKey = False
            colvarFk_Documento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Documento)

            Dim colvarFk_VencimentosFormador As TableSchema.TableColumn
            colvarFk_VencimentosFormador = New TableSchema.TableColumn(schemaTable)
            colvarFk_VencimentosFormador.ColumnName = "Fk_VencimentosFormador"
            colvarFk_VencimentosFormador.DataType = DbType.Int32
            colvarFk_VencimentosFormador.MaxLength = 0
            colvarFk_VencimentosFormador.AutoIncrement = False
            colvarFk_VencimentosFormador.IsNullable = False
            colvarFk_VencimentosFormador.IsPrimaryKey = False
            colvarFk_VencimentosFormador.IsForeignKey = False
            colvarFk_VencimentosFormador.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_VencimentosFormador)

            ' From here on, all twelve remaining columns are nullable Double. NULL is allowed in
            ' the table, but each value property reads it back as 0.0.
            Dim colvarVencimento As TableSchema.TableColumn
            colvarVencimento = New TableSchema.TableColumn(schemaTable)
            colvarVencimento.ColumnName = "Vencimento"
            colvarVencimento.DataType = DbType.Double
            colvarVencimento.MaxLength = 0
            colvarVencimento.AutoIncrement = False
            colvarVencimento.IsNullable = True
            colvarVencimento.IsPrimaryKey = False
            colvarVencimento.IsForeignKey = False
            colvarVencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarVencimento)

            Dim colvarTaxaCGASSADSE As TableSchema.TableColumn
            colvarTaxaCGASSADSE = New TableSchema.TableColumn(schemaTable)
            colvarTaxaCGASSADSE.ColumnName = "TaxaCGASSADSE"
            colvarTaxaCGASSADSE.DataType = DbType.Double
            colvarTaxaCGASSADSE.MaxLength = 0
            colvarTaxaCGASSADSE.AutoIncrement = False
            colvarTaxaCGASSADSE.IsNullable = True
            colvarTaxaCGASSADSE.IsPrimaryKey = False
            colvarTaxaCGASSADSE.IsForeignKey = False
            colvarTaxaCGASSADSE.IsReadOnly = False
            schemaTable.Columns.Add(colvarTaxaCGASSADSE)

            Dim colvarValorTaxaCGASSADSE As TableSchema.TableColumn
            colvarValorTaxaCGASSADSE = New TableSchema.TableColumn(schemaTable)
            colvarValorTaxaCGASSADSE.ColumnName = "ValorTaxaCGASSADSE"
            colvarValorTaxaCGASSADSE.DataType = DbType.Double
            colvarValorTaxaCGASSADSE.MaxLength = 0
            colvarValorTaxaCGASSADSE.AutoIncrement = False
            colvarValorTaxaCGASSADSE.IsNullable = True
            colvarValorTaxaCGASSADSE.IsPrimaryKey = False
            colvarValorTaxaCGASSADSE.IsForeignKey = False
            colvarValorTaxaCGASSADSE.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorTaxaCGASSADSE)

            Dim colvarSubDiaRefeicao As TableSchema.TableColumn
            colvarSubDiaRefeicao = New TableSchema.TableColumn(schemaTable)
            colvarSubDiaRefeicao.ColumnName = "SubDiaRefeicao"
            colvarSubDiaRefeicao.DataType = DbType.Double
            colvarSubDiaRefeicao.MaxLength = 0
            colvarSubDiaRefeicao.AutoIncrement = False
            colvarSubDiaRefeicao.IsNullable = True
            colvarSubDiaRefeicao.IsPrimaryKey = False
            colvarSubDiaRefeicao.IsForeignKey = False
            colvarSubDiaRefeicao.IsReadOnly = False
            schemaTable.Columns.Add(colvarSubDiaRefeicao)

            Dim colvarNDiasRefeicao As TableSchema.TableColumn
            colvarNDiasRefeicao = New TableSchema.TableColumn(schemaTable)
            colvarNDiasRefeicao.ColumnName = "NDiasRefeicao"
            colvarNDiasRefeicao.DataType = DbType.Double
            colvarNDiasRefeicao.MaxLength = 0
            colvarNDiasRefeicao.AutoIncrement = False
            colvarNDiasRefeicao.IsNullable = True
            colvarNDiasRefeicao.IsPrimaryKey = False
            colvarNDiasRefeicao.IsForeignKey = False
            colvarNDiasRefeicao.IsReadOnly = False
            schemaTable.Columns.Add(colvarNDiasRefeicao)

            Dim colvarTotalRefeicao As TableSchema.TableColumn
            colvarTotalRefeicao = New TableSchema.TableColumn(schemaTable)
            colvarTotalRefeicao.ColumnName = "TotalRefeicao"
            colvarTotalRefeicao.DataType = DbType.Double
            colvarTotalRefeicao.MaxLength = 0
            colvarTotalRefeicao.AutoIncrement = False
            colvarTotalRefeicao.IsNullable = True
            colvarTotalRefeicao.IsPrimaryKey = False
            colvarTotalRefeicao.IsForeignKey = False
            colvarTotalRefeicao.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalRefeicao)

            Dim colvarHorasSemanais As TableSchema.TableColumn
            colvarHorasSemanais = New TableSchema.TableColumn(schemaTable)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = False
            colvarHorasSemanais.IsNullable = True
            colvarHorasSemanais.IsPrimaryKey = False
            colvarHorasSemanais.IsForeignKey = False
            colvarHorasSemanais.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorasSemanais)

            Dim colvarCustoHoraPOPH As TableSchema.TableColumn
            colvarCustoHoraPOPH = New TableSchema.TableColumn(schemaTable)
            colvarCustoHoraPOPH.ColumnName = "CustoHoraPOPH"
            colvarCustoHoraPOPH.DataType = DbType.Double
            colvarCustoHoraPOPH.MaxLength = 0
            colvarCustoHoraPOPH.AutoIncrement = False
            colvarCustoHoraPOPH.IsNullable = True
            colvarCustoHoraPOPH.IsPrimaryKey = False
            colvarCustoHoraPOPH.IsForeignKey = False
            colvarCustoHoraPOPH.IsReadOnly = False
            schemaTable.Columns.Add(colvarCustoHoraPOPH)

            Dim colvarHorasLectivas As TableSchema.TableColumn
            colvarHorasLectivas = New TableSchema.TableColumn(schemaTable)
            colvarHorasLectivas.ColumnName = "HorasLectivas"
            colvarHorasLectivas.DataType = DbType.Double
            colvarHorasLectivas.MaxLength = 0
            colvarHorasLectivas.AutoIncrement = False
            colvarHorasLectivas.IsNullable = True
            colvarHorasLectivas.IsPrimaryKey = False
            colvarHorasLectivas.IsForeignKey = False
            colvarHorasLectivas.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorasLectivas)

            Dim colvarHorasNaoLectivas As TableSchema.TableColumn
            colvarHorasNaoLectivas = New TableSchema.TableColumn(schemaTable)
            colvarHorasNaoLectivas.ColumnName = "HorasNaoLectivas"
            colvarHorasNaoLectivas.DataType = DbType.Double
            colvarHorasNaoLectivas.MaxLength = 0
            colvarHorasNaoLectivas.AutoIncrement = False
            colvarHorasNaoLectivas.IsNullable = True
            colvarHorasNaoLectivas.IsPrimaryKey = False
            colvarHorasNaoLectivas.IsForeignKey = False
            colvarHorasNaoLectivas.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorasNaoLectivas)

            Dim colvarTotalHoras As TableSchema.TableColumn
            colvarTotalHoras = New TableSchema.TableColumn(schemaTable)
            colvarTotalHoras.ColumnName = "TotalHoras"
            colvarTotalHoras.DataType = DbType.Double
            colvarTotalHoras.MaxLength = 0
            colvarTotalHoras.AutoIncrement = False
            colvarTotalHoras.IsNullable = True
            colvarTotalHoras.IsPrimaryKey = False
            colvarTotalHoras.IsForeignKey = False
            colvarTotalHoras.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalHoras)

            Dim colvarTotalValorImputado As TableSchema.TableColumn
            colvarTotalValorImputado = New TableSchema.TableColumn(schemaTable)
            colvarTotalValorImputado.ColumnName = "TotalValorImputado"
            colvarTotalValorImputado.DataType = DbType.Double
            colvarTotalValorImputado.MaxLength = 0
            colvarTotalValorImputado.AutoIncrement = False
            colvarTotalValorImputado.IsNullable = True
            colvarTotalValorImputado.IsPrimaryKey = False
            colvarTotalValorImputado.IsForeignKey = False
            colvarTotalValorImputado.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotalValorImputado)

            ' BaseSchema is assigned before registration, so the Schema getter has a value as soon
            ' as this method returns. Registering under the table name lets provider-level queries
            ' resolve the columns by that name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentosVencimentosFormador", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Starts a SubSonic Query over this table. Going through Schema ensures the table has been
    ''' built and registered even if no instance was ever created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Serialized as an XML attribute like every value property, so XML output carries the key with
    ''' the data. Update depends on this setter to point a detached object at an existing row.
    ''' </summary>
    <XmlAttribute("Pk_DocumentosVencimentosFormador")> _
    Public Property Pk_DocumentosVencimentosFormador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentosVencimentosFormador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentosVencimentosFormador, value)
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer read and write. The column is declared non-nullable in the schema, so no NULL
    ''' handling or HasValue property exists for it.
    ''' </summary>
    <XmlAttribute("Fk_Formador")> _
    Public Property Fk_Formador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Formador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Formador, value)
        End Set
    End Property

    ''' <summary>
    ''' Same non-nullable Integer pattern as Fk_Formador, keyed by Columns.Fk_Rubrica.
    ''' </summary>
    <XmlAttribute("Fk_Rubrica")> _
    Public Property Fk_Rubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Rubrica)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Rubrica, value)
        End Set
    End Property

    ''' <summary>
    ''' Non-nullable Integer like the other Fk_ properties. Insert and Update always assign it, so a
    ''' record saved through those helpers carries whatever value the caller passed, zero included.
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
    ''' Last of the four Integer columns, at schema index 4, and the last property without a
    ''' HasValue pair.
    ''' </summary>
    <XmlAttribute("Fk_VencimentosFormador")> _
    Public Property Fk_VencimentosFormador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_VencimentosFormador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_VencimentosFormador, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL and zero look the same through this getter, because both return 0.0, so callers that
    ''' must tell them apart use VencimentoHasValue. Assigning any Double, 0.0 included, stores a
    ''' real value; only setting VencimentoHasValue to False clears the column.
    ''' </summary>
    <XmlAttribute("Vencimento")> _
    Public Property Vencimento() As Double
        Get
            ' The value is requested as Nullable(Of Double) so a database NULL arrives as an empty
            ' Nullable that the next check can test.
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.Vencimento)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML output, so a serialized record carries only the
    ''' Vencimento attribute, where NULL appears as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Vencimento).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False always clears the column. True acts only when the column is empty and then
            ' stores 0, keeping any value already there. Example: NULL then True gives 0; 12.5
            ' then True stays 12.5; 12.5 then False becomes NULL.
            Dim val = GetColumnValue(Of Double?)(Columns.Vencimento)
            If Not value Then
                SetColumnValue(Columns.Vencimento, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Vencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same NULL-as-0.0 reading as Vencimento. Nothing in this class links this rate to
    ''' ValorTaxaCGASSADSE; each is stored exactly as given, so a caller that derives one from the
    ''' other must set both.
    ''' </summary>
    <XmlAttribute("TaxaCGASSADSE")> _
    Public Property TaxaCGASSADSE() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaCGASSADSE)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaCGASSADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' Use this rather than comparing TaxaCGASSADSE with 0, since a stored 0 and a NULL both read
    ''' as 0.0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TaxaCGASSADSEHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaCGASSADSE).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first because the True branch must not overwrite an
            ' existing rate with 0.
            Dim val = GetColumnValue(Of Double?)(Columns.TaxaCGASSADSE)
            If Not value Then
                SetColumnValue(Columns.TaxaCGASSADSE, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.TaxaCGASSADSE, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of TaxaCGASSADSE, with no value computed here from any other column.
    ''' </summary>
    <XmlAttribute("ValorTaxaCGASSADSE")> _
    Public Property ValorTaxaCGASSADSE() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTaxaCGASSADSE)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTaxaCGASSADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether ValorTaxaCGASSADSE holds a value; the property itself cannot show NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorTaxaCGASSADSEHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTaxaCGASSADSE).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule as VencimentoHasValue: False clears, True fills only a missing
            ' value with 0, and True on a present value changes nothing.
            Dim val = GetColumnValue(Of Double?)(Columns.ValorTaxaCGASSADSE)
            If Not value Then
                SetColumnValue(Columns.ValorTaxaCGASSADSE, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.ValorTaxaCGASSADSE, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' SubDiaRefeicao, NDiasRefeicao and TotalRefeicao are each kept independently. TotalRefeicao
    ''' is never computed here from the other two, so changing one leaves the others as they were.
    ''' </summary>
    <XmlAttribute("SubDiaRefeicao")> _
    Public Property SubDiaRefeicao() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubDiaRefeicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinguishes a NULL SubDiaRefeicao from a stored zero; serialization skips it through
    ''' XmlIgnore.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SubDiaRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Once value is False the first branch has run, so in the ElseIf only val.HasValue
            ' decides whether 0 is written.
            Dim val = GetColumnValue(Of Double?)(Columns.SubDiaRefeicao)
            If Not value Then
                SetColumnValue(Columns.SubDiaRefeicao, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.SubDiaRefeicao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Double column, so non-integral values are accepted and kept as given; NULL reads as 0.0.
    ''' </summary>
    <XmlAttribute("NDiasRefeicao")> _
    Public Property NDiasRefeicao() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.NDiasRefeicao)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NDiasRefeicao, value)
        End Set
    End Property

    ''' <summary>
    ''' True exactly when NDiasRefeicao is non-NULL, whatever its numeric value, so a stored 0 still
    ''' reports True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NDiasRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NDiasRefeicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on an empty NDiasRefeicao writes 0, after which both this property and
            ' NDiasRefeicao report a value.
            Dim val = GetColumnValue(Of Double?)(Columns.NDiasRefeicao)
            If Not value Then
                SetColumnValue(Columns.NDiasRefeicao, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.NDiasRefeicao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds whatever was last assigned. It does not follow later changes to SubDiaRefeicao or
    ''' NDiasRefeicao, because no code here recomputes it.
    ''' </summary>
    <XmlAttribute("TotalRefeicao")> _
    Public Property TotalRefeicao() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalRefeicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Paired flag for TotalRefeicao, kept out of XML output.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes Nothing to the column; True leaves an existing total untouched and only
            ' fills an empty one with 0.
            Dim val = GetColumnValue(Of Double?)(Columns.TotalRefeicao)
            If Not value Then
                SetColumnValue(Columns.TotalRefeicao, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.TotalRefeicao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable Double pattern; like the other hour columns it has no range check here, so
    ''' negative or very large values are stored as given.
    ''' </summary>
    <XmlAttribute("HorasSemanais")> _
    Public Property HorasSemanais() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSemanais, value)
        End Set
    End Property

    ''' <summary>
    ''' Tells a NULL HorasSemanais from an explicit 0, which the value property cannot do.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSemanaisHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule: clear on False, fill with 0 only when empty on True.
            Dim val = GetColumnValue(Of Double?)(Columns.HorasSemanais)
            If Not value Then
                SetColumnValue(Columns.HorasSemanais, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.HorasSemanais, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double read as 0.0 when NULL; this class does no arithmetic with it.
    ''' </summary>
    <XmlAttribute("CustoHoraPOPH")> _
    Public Property CustoHoraPOPH() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CustoHoraPOPH, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether CustoHoraPOPH is non-NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CustoHoraPOPHHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is checked so that True never replaces an existing cost with 0.
            Dim val = GetColumnValue(Of Double?)(Columns.CustoHoraPOPH)
            If Not value Then
                SetColumnValue(Columns.CustoHoraPOPH, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.CustoHoraPOPH, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' HorasLectivas and HorasNaoLectivas are separate columns, and neither is summed into
    ''' TotalHoras by this class.
    ''' </summary>
    <XmlAttribute("HorasLectivas")> _
    Public Property HorasLectivas() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasLectivas)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasLectivas, value)
        End Set
    End Property

    ''' <summary>
    ''' Paired flag for HorasLectivas, excluded from XML output.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasLectivasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasLectivas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears HorasLectivas; True writes 0 only when it is empty.
            Dim val = GetColumnValue(Of Double?)(Columns.HorasLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasLectivas, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.HorasLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable Double pattern as HorasLectivas, at schema index 14.
    ''' </summary>
    <XmlAttribute("HorasNaoLectivas")> _
    Public Property HorasNaoLectivas() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasNaoLectivas)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasNaoLectivas, value)
        End Set
    End Property

    ''' <summary>
    ''' A stored 0 and a NULL both read as 0.0 through HorasNaoLectivas; this flag tells them apart.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasNaoLectivasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasNaoLectivas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule as the other HasValue setters.
            Dim val = GetColumnValue(Of Double?)(Columns.HorasNaoLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasNaoLectivas, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.HorasNaoLectivas, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given: nothing here checks it against HorasLectivas plus HorasNaoLectivas, so
    ''' keeping them consistent is up to the caller.
    ''' </summary>
    <XmlAttribute("TotalHoras")> _
    Public Property TotalHoras() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHoras)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalHoras, value)
        End Set
    End Property

    ''' <summary>
    ''' Paired flag for TotalHoras.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalHorasHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHoras).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the total; True fills it with 0 only when it is empty.
            Dim val = GetColumnValue(Of Double?)(Columns.TotalHoras)
            If Not value Then
                SetColumnValue(Columns.TotalHoras, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.TotalHoras, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last column in the schema, at index 16; NULL reads as 0.0 like the others.
    ''' </summary>
    <XmlAttribute("TotalValorImputado")> _
    Public Property TotalValorImputado() As Double
        Get
            Dim tempValue = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado)
            If Not tempValue.HasValue Then
                Return 0.0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalValorImputado, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether TotalValorImputado is non-NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalValorImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule: an existing amount survives setting True, and setting False
            ' removes it.
            Dim val = GetColumnValue(Of Double?)(Columns.TotalValorImputado)
            If Not value Then
                SetColumnValue(Columns.TotalValorImputado, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.TotalValorImputado, 0)
            End If
        End Set
    End Property

#End Region

#Region ".ctors and Default Settings"

    
    ''' <summary>
    ''' Insert a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formador As Integer, ByVal varFk_Rubrica As Integer, ByVal varFk_Documento As Integer, ByVal varFk_VencimentosFormador As Integer, ByVal varVencimento As Double, ByVal varTaxaCGASSADSE As Double, ByVal varValorTaxaCGASSADSE As Double, ByVal varSubDiaRefeicao As Double, ByVal varNDiasRefeicao As Double, ByVal varTotalRefeicao As Double, ByVal varHorasSemanais As Double, ByVal varCustoHoraPOPH As Double, ByVal varHorasLectivas As Double, ByVal varHorasNaoLectivas As Double, ByVal varTotalHoras As Double, ByVal varTotalValorImputado As Double)
        ' Uses the parameterless constructor, so the record is marked new and Save inserts it. The
        ' key is not assigned and is left to the auto-increment column. Every Double argument is
        ' written as a value, so a row created here never has NULL in those columns; for NULL,
        ' build an instance and use the HasValue properties.
        Dim item As New DocumentosVencimentosFormador()

        item.Fk_Formador = varFk_Formador

        item.Fk_Rubrica = varFk_Rubrica

        item.Fk_Documento = varFk_Documento

        item.Fk_VencimentosFormador = varFk_VencimentosFormador

        item.Vencimento = varVencimento

        item.TaxaCGASSADSE = varTaxaCGASSADSE

        item.ValorTaxaCGASSADSE = varValorTaxaCGASSADSE

        item.SubDiaRefeicao = varSubDiaRefeicao

        item.NDiasRefeicao = varNDiasRefeicao

        item.TotalRefeicao = varTotalRefeicao

        item.HorasSemanais = varHorasSemanais

        item.CustoHoraPOPH = varCustoHoraPOPH

        item.HorasLectivas = varHorasLectivas

        item.HorasNaoLectivas = varHorasNaoLectivas

        item.TotalHoras = varTotalHoras

        item.TotalValorImputado = varTotalValorImputado


        ' Save receives the user name of the current web request when an HttpContext exists, and
        ' otherwise the name from the thread's principal, so callers outside a web request still
        ' supply a name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    
    ''' <summary>
    ''' Update a record, can be used with the Object Query Builder
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentosVencimentosFormador As Integer, ByVal varFk_Formador As Integer, ByVal varFk_Rubrica As Integer, ByVal varFk_Documento As Integer, ByVal varFk_VencimentosFormador As Integer, ByVal varVencimento As Double, ByVal varTaxaCGASSADSE As Double, ByVal varValorTaxaCGASSADSE As Double, ByVal varSubDiaRefeicao As Double, ByVal varNDiasRefeicao As Double, ByVal varTotalRefeicao As Double, ByVal varHorasSemanais As Double, ByVal varCustoHoraPOPH As Double, ByVal varHorasLectivas As Double, ByVal varHorasNaoLectivas As Double, ByVal varTotalHoras As Double, ByVal varTotalValorImputado As Double)
        ' Builds a detached object instead of loading the row: every column, key included, is
        ' overwritten from the arguments, and no read happens first. A caller changing one column
        ' must therefore pass the current values of all the others, and the Double columns cannot
        ' be set to NULL this way.
        Dim item As New DocumentosVencimentosFormador()

        item.Pk_DocumentosVencimentosFormador = varPk_DocumentosVencimentosFormador

        item.Fk_Formador = varFk_Formador

        item.Fk_Rubrica = varFk_Rubrica

        item.Fk_Documento = varFk_Documento

        item.Fk_VencimentosFormador = varFk_VencimentosFormador

        item.Vencimento = varVencimento

        item.TaxaCGASSADSE = varTaxaCGASSADSE

        item.ValorTaxaCGASSADSE = varValorTaxaCGASSADSE

        item.SubDiaRefeicao = varSubDiaRefeicao

        item.NDiasRefeicao = varNDiasRefeicao

        item.TotalRefeicao = varTotalRefeicao

        item.HorasSemanais = varHorasSemanais

        item.CustoHoraPOPH = varCustoHoraPOPH

        item.HorasLectivas = varHorasLectivas

        item.HorasNaoLectivas = varHorasNaoLectivas

        item.TotalHoras = varTotalHoras

        item.TotalValorImputado = varTotalValorImputado


        ' Must come after the constructor's MarkNew and before Save. If it stayed True, Save would
        ' treat the object as a new row instead of updating the row with the given key.
        item.IsNew = False
        ' The user name is chosen the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' The column accessors index Schema.Columns by position, so each index must match the order in
    ''' which GetTableSchema adds columns: 0 is the key, 1 to 4 are the Fk_ columns and 5 to 16 are
    ''' the Double columns in declaration order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentosVencimentosFormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_FormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_VencimentosFormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    ''' <summary>
    ''' Index 5 is Vencimento, the sixth column added and the first nullable Double.
    ''' </summary>
    Public Shared ReadOnly Property VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property TaxaCGASSADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property ValorTaxaCGASSADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property SubDiaRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property NDiasRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property TotalRefeicaoColumn() As TableSchema.TableColumn
        Get
            ' Index 10 follows from the order: key 0, four Fk_ columns 1 to 4, then Vencimento 5
            ' through TotalRefeicao 10.
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property HorasSemanaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property CustoHoraPOPHColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property HorasLectivasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property HorasNaoLectivasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property TotalHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    ''' <summary>
    ''' Index 16 is the last of the 17 columns added, so any higher index falls outside the
    ''' collection.
    ''' </summary>
    Public Shared ReadOnly Property TotalValorImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings that the properties, the loading constructor and queries use
    ''' as keys. Each must equal the ColumnName set in GetTableSchema letter for letter, or lookups
    ''' by that name will not match the schema.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        ''' <summary>
        ''' The name fields are Shared, so they are read as Columns.Name without creating an
        ''' instance of the structure.
        ''' </summary>
        Public Shared Pk_DocumentosVencimentosFormador As String = "Pk_DocumentosVencimentosFormador"
        Public Shared Fk_Formador As String = "Fk_Formador"
        Public Shared Fk_Rubrica As String = "Fk_Rubrica"
        Public Shared Fk_Documento As String = "Fk_Documento"
        Public Shared Fk_VencimentosFormador As String = "Fk_VencimentosFormador"
        Public Shared Vencimento As String = "Vencimento"
        Public Shared TaxaCGASSADSE As String = "TaxaCGASSADSE"
        Public Shared ValorTaxaCGASSADSE As String = "ValorTaxaCGASSADSE"
        Public Shared SubDiaRefeicao As String = "SubDiaRefeicao"
        Public Shared NDiasRefeicao As String = "NDiasRefeicao"
        Public Shared TotalRefeicao As String = "TotalRefeicao"
        Public Shared HorasSemanais As String = "HorasSemanais"
        Public Shared CustoHoraPOPH As String = "CustoHoraPOPH"
        Public Shared HorasLectivas As String = "HorasLectivas"
        Public Shared HorasNaoLectivas As String = "HorasNaoLectivas"
        Public Shared TotalHoras As String = "TotalHoras"
        Public Shared TotalValorImputado As String = "TotalValorImputado"

    End Structure
#End Region

End Class
End Namespace
