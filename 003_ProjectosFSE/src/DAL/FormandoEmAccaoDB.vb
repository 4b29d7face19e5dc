Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace DAL
<Serializable> _
Public Partial Class FormandoEmAccao
    Inherits ActiveRecord(Of FormandoEmAccao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Parameterless constructor used by Insert and Update. It builds the shared schema, fills
    ''' column defaults, then marks the record new so Save issues an INSERT.
    ''' </summary>
    Public Sub New()
        ' Every constructor starts here so the shared column list exists before any default is
        ' applied or any value is read or written on the record. Once the schema exists, the call
        ' only passes through the guard in GetTableSchema.
        SetSQLProps()
        ' Applying defaults through InitSetDefaults gives the parameterless, key and column-value
        ' constructors one call site. Insert and Update assign every non-key column afterwards, so
        ' for them a default can remain only in Pk_FormandoEmAccao, and Update replaces even that.
        InitSetDefaults()
        ' MarkNew comes after the defaults so they count as part of a new record. Update reverses
        ' this with IsNew = False before saving.
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so every
    ''' column starts unset rather than defaulted.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Same first step as the other constructors, so the shared schema is ready before
        ' ForceDefaults or MarkNew touch the record.
        SetSQLProps()
        ' The flag chooses between two outcomes: True runs ForceDefaults and False skips every
        ' default step. The parameterless constructor always runs SetDefaults, so New() and
        ' New(False) do not start from the same values.
        If useDatabaseDefaults Then
            ' ForceDefaults replaces InitSetDefaults on this path. The two are never both applied.
            ForceDefaults()
        End If
        ' Both branches end with the record marked new. A Save on an instance from this
        ' constructor therefore inserts a row unless IsNew is first set to False, as Update does
        ' with its own instance.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private helper used by three constructors. The Boolean constructor is the one path that
    ''' never calls it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. MarkNew is not called, so the record's new or existing
    ''' state comes from the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' keyID is typed Object, so any value the provider can compare with Pk_FormandoEmAccao may
        ' be passed, such as the Integer 42. This class does no conversion or check on it.
        SetSQLProps()
        ' Defaults are set before the load so that values read from the row overwrite them.
        InitSetDefaults()
        ' Runs last, after the schema and defaults, so a successful load leaves the record holding
        ' the row's values. The inherited LoadByKey decides whether a key with no matching row
        ' raises or leaves the defaults in place.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass a name from the Columns structure so the name matches the
    ''' schema exactly.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Same preparation as the key constructor: schema first, then defaults, then the load.
        SetSQLProps()
        InitSetDefaults()
        ' For example, passing Columns.Fk_Accao and 7 loads a row whose Fk_Accao is 7. That column
        ' is not unique in this schema, so several rows may match, and the inherited LoadByParam
        ' decides which one is loaded.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this. GetTableSchema guards on IsSchemaInitialized, so the schema is
    ''' built once per process and later calls do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Shared, so the Schema property can build the schema without an instance, and through it
        ' CreateQuery and the *Column properties can too.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access, so shared helpers like CreateQuery and the *Column
    ''' properties work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' This check is on BaseSchema, while GetTableSchema checks IsSchemaInitialized.
            ' GetTableSchema assigns BaseSchema only after all 23 columns are added, so once it is
            ' not Nothing, later reads go straight to the return.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the first access this returns the BaseSchema that the constructors also build,
            ' so instances and shared helpers work from one column list.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The order of the Columns.Add calls below sets the positions that the *Column properties read
    ''' by index. Inserting, removing or reordering a column here shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' All building and registering sit inside this guard. A repeated call from any constructor
        ' or from Schema returns without adding columns or calling AddSchema a second time.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FormandoEmAccao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' A new collection is assigned before any Add, so the Add calls below fully define the
            ' column list and its positions, starting at 0.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The table is recorded under the dbo schema name. The table name, FormandoEmAccao, is
            ' the same string passed to AddSchema below.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_FormandoEmAccao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 0. This string must equal Columns.Pk_FormandoEmAccao, the name the property
            ' passes to GetColumnValue and SetColumnValue.
            colvarPk_FormandoEmAccao.ColumnName = "Pk_FormandoEmAccao"
            colvarPk_FormandoEmAccao.DataType = DbType.Int32
            ' MaxLength is 0 on every numeric column. Only Situacao and EscalaoASE set a length.
            colvarPk_FormandoEmAccao.MaxLength = 0
            ' The database assigns the key. Insert never sets Pk_FormandoEmAccao, and only Update
            ' supplies it, to pick the row.
            colvarPk_FormandoEmAccao.AutoIncrement = True
            colvarPk_FormandoEmAccao.IsNullable = False
            ' This is the only column marked as primary key and the only one marked AutoIncrement.
            ' That ties the key constructor and the Update path to this column.
            colvarPk_FormandoEmAccao.IsPrimaryKey = True
            ' IsForeignKey is False on every column, including Fk_Formando and Fk_Accao, so the
            ' schema records no link to other tables despite the Fk prefix.
            colvarPk_FormandoEmAccao.IsForeignKey = False
            ' IsReadOnly is False on all 23 columns, so this flag excludes none of them from
            ' writes.
            colvarPk_FormandoEmAccao.IsReadOnly = False
            schema.Columns.Add(colvarPk_FormandoEmAccao)

            Dim colvarFk_Formando As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 1, read back by position through Fk_FormandoColumn.
            colvarFk_Formando.ColumnName = "Fk_Formando"
            colvarFk_Formando.DataType = DbType.Int32
            colvarFk_Formando.MaxLength = 0
            colvarFk_Formando.AutoIncrement = False
            ' Not nullable. The Integer property cannot carry Nothing, so every saved row has a
            ' value here, with 0 when unset.
            colvarFk_Formando.IsNullable = False
            colvarFk_Formando.IsPrimaryKey = False
            colvarFk_Formando.IsForeignKey = False
            colvarFk_Formando.IsReadOnly = False
            schema.Columns.Add(colvarFk_Formando)

            Dim colvarFk_Accao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 2. Configured like Fk_Formando (Int32, not nullable, not a key), so the same
            ' zero-when-unset rule holds for the Fk_Accao property.
            colvarFk_Accao.ColumnName = "Fk_Accao"
            colvarFk_Accao.DataType = DbType.Int32
            colvarFk_Accao.MaxLength = 0
            colvarFk_Accao.AutoIncrement = False
            colvarFk_Accao.IsNullable = False
            colvarFk_Accao.IsPrimaryKey = False
            colvarFk_Accao.IsForeignKey = False
            colvarFk_Accao.IsReadOnly = False
            schema.Columns.Add(colvarFk_Accao)

            ' The semester hour and day columns are nullable Doubles. Through the value properties
            ' a NULL reads as 0, so only the matching HasValue property tells them apart.
            Dim colvarHorasSala1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 3. Each semester block runs Horas Sala, Horas FCT, Dias Sala, Dias FCT, and
            ' every later semester repeats that order. The fixed indexes in the Columns Struct
            ' region rely on it.
            colvarHorasSala1Semestre.ColumnName = "HorasSala1Semestre"
            ' DbType.Double for hours and days keeps fractional values such as 7.5 hours. Nothing
            ' in this class rounds them.
            colvarHorasSala1Semestre.DataType = DbType.Double
            colvarHorasSala1Semestre.MaxLength = 0
            colvarHorasSala1Semestre.AutoIncrement = False
            colvarHorasSala1Semestre.IsNullable = True
            colvarHorasSala1Semestre.IsPrimaryKey = False
            colvarHorasSala1Semestre.IsForeignKey = False
            colvarHorasSala1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala1Semestre)

            Dim colvarHorasFCT1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 4, second in the semester 1 block.
            colvarHorasFCT1Semestre.ColumnName = "HorasFCT1Semestre"
            colvarHorasFCT1Semestre.DataType = DbType.Double
            colvarHorasFCT1Semestre.MaxLength = 0
            colvarHorasFCT1Semestre.AutoIncrement = False
            colvarHorasFCT1Semestre.IsNullable = True
            colvarHorasFCT1Semestre.IsPrimaryKey = False
            colvarHorasFCT1Semestre.IsForeignKey = False
            colvarHorasFCT1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT1Semestre)

            Dim colvarDiasSala1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 5. Day counts use the same Double type as hours, so fractional days such as
            ' 0.5 can be stored.
            colvarDiasSala1Semestre.ColumnName = "DiasSala1Semestre"
            colvarDiasSala1Semestre.DataType = DbType.Double
            colvarDiasSala1Semestre.MaxLength = 0
            colvarDiasSala1Semestre.AutoIncrement = False
            colvarDiasSala1Semestre.IsNullable = True
            colvarDiasSala1Semestre.IsPrimaryKey = False
            colvarDiasSala1Semestre.IsForeignKey = False
            colvarDiasSala1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasSala1Semestre)

            Dim colvarDiasFCT1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 6, which closes the semester 1 block.
            colvarDiasFCT1Semestre.ColumnName = "DiasFCT1Semestre"
            colvarDiasFCT1Semestre.DataType = DbType.Double
            colvarDiasFCT1Semestre.MaxLength = 0
            colvarDiasFCT1Semestre.AutoIncrement = False
            colvarDiasFCT1Semestre.IsNullable = True
            colvarDiasFCT1Semestre.IsPrimaryKey = False
            colvarDiasFCT1Semestre.IsForeignKey = False
            colvarDiasFCT1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasFCT1Semestre)

            Dim colvarHorasSala2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 7. Semester 2 begins four positions after semester 1, in the same four-column
            ' order.
            colvarHorasSala2Semestre.ColumnName = "HorasSala2Semestre"
            colvarHorasSala2Semestre.DataType = DbType.Double
            colvarHorasSala2Semestre.MaxLength = 0
            colvarHorasSala2Semestre.AutoIncrement = False
            colvarHorasSala2Semestre.IsNullable = True
            colvarHorasSala2Semestre.IsPrimaryKey = False
            colvarHorasSala2Semestre.IsForeignKey = False
            colvarHorasSala2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala2Semestre)

            Dim colvarHorasFCT2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 8, the FCT hours of semester 2.
            colvarHorasFCT2Semestre.ColumnName = "HorasFCT2Semestre"
            colvarHorasFCT2Semestre.DataType = DbType.Double
            colvarHorasFCT2Semestre.MaxLength = 0
            colvarHorasFCT2Semestre.AutoIncrement = False
            colvarHorasFCT2Semestre.IsNullable = True
            colvarHorasFCT2Semestre.IsPrimaryKey = False
            colvarHorasFCT2Semestre.IsForeignKey = False
            colvarHorasFCT2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT2Semestre)

            Dim colvarDiasSala2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 9, the Sala days of semester 2.
            colvarDiasSala2Semestre.ColumnName = "DiasSala2Semestre"
            colvarDiasSala2Semestre.DataType = DbType.Double
            colvarDiasSala2Semestre.MaxLength = 0
            colvarDiasSala2Semestre.AutoIncrement = False
            colvarDiasSala2Semestre.IsNullable = True
            colvarDiasSala2Semestre.IsPrimaryKey = False
            colvarDiasSala2Semestre.IsForeignKey = False
            colvarDiasSala2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasSala2Semestre)

            Dim colvarDiasFCT2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 10, the last semester column before the two totals.
            colvarDiasFCT2Semestre.ColumnName = "DiasFCT2Semestre"
            colvarDiasFCT2Semestre.DataType = DbType.Double
            colvarDiasFCT2Semestre.MaxLength = 0
            colvarDiasFCT2Semestre.AutoIncrement = False
            colvarDiasFCT2Semestre.IsNullable = True
            colvarDiasFCT2Semestre.IsPrimaryKey = False
            colvarDiasFCT2Semestre.IsForeignKey = False
            colvarDiasFCT2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasFCT2Semestre)

            ' TotalHoras and TotalDias are stored as given. Nothing in this class adds up the
            ' semester columns, so keeping the totals consistent is the caller's job.
            Dim colvarTotalHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 11. Like the semester columns it is a nullable Double, so a total such as 12.5
            ' hours is kept exactly as given.
            colvarTotalHoras.ColumnName = "TotalHoras"
            colvarTotalHoras.DataType = DbType.Double
            colvarTotalHoras.MaxLength = 0
            colvarTotalHoras.AutoIncrement = False
            colvarTotalHoras.IsNullable = True
            colvarTotalHoras.IsPrimaryKey = False
            colvarTotalHoras.IsForeignKey = False
            colvarTotalHoras.IsReadOnly = False
            schema.Columns.Add(colvarTotalHoras)

            Dim colvarTotalDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 12, nullable like TotalHoras. Only TotalDiasHasValue tells NULL and 0 apart.
            colvarTotalDias.ColumnName = "TotalDias"
            colvarTotalDias.DataType = DbType.Double
            colvarTotalDias.MaxLength = 0
            colvarTotalDias.AutoIncrement = False
            colvarTotalDias.IsNullable = True
            colvarTotalDias.IsPrimaryKey = False
            colvarTotalDias.IsForeignKey = False
            colvarTotalDias.IsReadOnly = False
            schema.Columns.Add(colvarTotalDias)

            Dim colvarSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSituacao.ColumnName = "Situacao"
            ' Index 13, the first text column. Because it is nullable, reading it can give
            ' Nothing, and the Situacao property passes that straight through.
            colvarSituacao.DataType = DbType.String
            ' Situacao holds at most 100 characters. Longer text is not trimmed by anything in
            ' this class.
            colvarSituacao.MaxLength = 100
            colvarSituacao.AutoIncrement = False
            colvarSituacao.IsNullable = True
            colvarSituacao.IsPrimaryKey = False
            colvarSituacao.IsForeignKey = False
            colvarSituacao.IsReadOnly = False
            schema.Columns.Add(colvarSituacao)

            Dim colvarEscalaoASE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 14, the second and last text column.
            colvarEscalaoASE.ColumnName = "EscalaoASE"
            colvarEscalaoASE.DataType = DbType.String
            ' EscalaoASE holds at most 50 characters.
            colvarEscalaoASE.MaxLength = 50
            colvarEscalaoASE.AutoIncrement = False
            colvarEscalaoASE.IsNullable = True
            colvarEscalaoASE.IsPrimaryKey = False
            colvarEscalaoASE.IsForeignKey = False
            colvarEscalaoASE.IsReadOnly = False
            schema.Columns.Add(colvarEscalaoASE)

            ' The semester 3 and 4 columns come after Situacao and EscalaoASE. Their indexes are
            ' therefore 15 to 22, not next to semesters 1 and 2 at 3 to 10.
            Dim colvarHorasSala3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Same settings as its semester 1 counterpart at index 3.
            colvarHorasSala3Semestre.ColumnName = "HorasSala3Semestre"
            colvarHorasSala3Semestre.DataType = DbType.Double
            colvarHorasSala3Semestre.MaxLength = 0
            colvarHorasSala3Semestre.AutoIncrement = False
            colvarHorasSala3Semestre.IsNullable = True
            colvarHorasSala3Semestre.IsPrimaryKey = False
            colvarHorasSala3Semestre.IsForeignKey = False
            colvarHorasSala3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala3Semestre)

            Dim colvarHorasFCT3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorasFCT3Semestre.ColumnName = "HorasFCT3Semestre"
            colvarHorasFCT3Semestre.DataType = DbType.Double
            colvarHorasFCT3Semestre.MaxLength = 0
            colvarHorasFCT3Semestre.AutoIncrement = False
            colvarHorasFCT3Semestre.IsNullable = True
            colvarHorasFCT3Semestre.IsPrimaryKey = False
            colvarHorasFCT3Semestre.IsForeignKey = False
            colvarHorasFCT3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT3Semestre)

            Dim colvarDiasSala3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDiasSala3Semestre.ColumnName = "DiasSala3Semestre"
            colvarDiasSala3Semestre.DataType = DbType.Double
            colvarDiasSala3Semestre.MaxLength = 0
            colvarDiasSala3Semestre.AutoIncrement = False
            colvarDiasSala3Semestre.IsNullable = True
            colvarDiasSala3Semestre.IsPrimaryKey = False
            colvarDiasSala3Semestre.IsForeignKey = False
            colvarDiasSala3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasSala3Semestre)

            Dim colvarDiasFCT3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDiasFCT3Semestre.ColumnName = "DiasFCT3Semestre"
            colvarDiasFCT3Semestre.DataType = DbType.Double
            colvarDiasFCT3Semestre.MaxLength = 0
            colvarDiasFCT3Semestre.AutoIncrement = False
            colvarDiasFCT3Semestre.IsNullable = True
            colvarDiasFCT3Semestre.IsPrimaryKey = False
            colvarDiasFCT3Semestre.IsForeignKey = False
            colvarDiasFCT3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasFCT3Semestre)

            ' Index 19. Semester 4 begins four positions after semester 3, in the same order.
            Dim colvarHorasSala4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorasSala4Semestre.ColumnName = "HorasSala4Semestre"
            colvarHorasSala4Semestre.DataType = DbType.Double
            colvarHorasSala4Semestre.MaxLength = 0
            colvarHorasSala4Semestre.AutoIncrement = False
            colvarHorasSala4Semestre.IsNullable = True
            colvarHorasSala4Semestre.IsPrimaryKey = False
            colvarHorasSala4Semestre.IsForeignKey = False
            colvarHorasSala4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala4Semestre)

            Dim colvarHorasFCT4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorasFCT4Semestre.ColumnName = "HorasFCT4Semestre"
            colvarHorasFCT4Semestre.DataType = DbType.Double
            colvarHorasFCT4Semestre.MaxLength = 0
            colvarHorasFCT4Semestre.AutoIncrement = False
            colvarHorasFCT4Semestre.IsNullable = True
            colvarHorasFCT4Semestre.IsPrimaryKey = False
            colvarHorasFCT4Semestre.IsForeignKey = False
            colvarHorasFCT4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT4Semestre)

            Dim colvarDiasSala4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDiasSala4Semestre.ColumnName = "DiasSala4Semestre"
            colvarDiasSala4Semestre.DataType = DbType.Double
            colvarDiasSala4Semestre.MaxLength = 0
            colvarDiasSala4Semestre.AutoIncrement = False
            colvarDiasSala4Semestre.IsNullable = True
            colvarDiasSala4Semestre.IsPrimaryKey = False
            colvarDiasSala4Semestre.IsForeignKey = False
            colvarDiasSala4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasSala4Semestre)

            Dim colvarDiasFCT4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Index 22, the final Add. DiasFCT4SemestreColumn reads this position.
            colvarDiasFCT4Semestre.ColumnName = "DiasFCT4Semestre"
            colvarDiasFCT4Semestre.DataType = DbType.Double
            colvarDiasFCT4Semestre.MaxLength = 0
            colvarDiasFCT4Semestre.AutoIncrement = False
            colvarDiasFCT4Semestre.IsNullable = True
            colvarDiasFCT4Semestre.IsPrimaryKey = False
            colvarDiasFCT4Semestre.IsForeignKey = False
            colvarDiasFCT4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarDiasFCT4Semestre)

            ' BaseSchema is assigned here, and the Schema property checks it to decide whether to
            ' build again.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("FormandoEmAccao", schema)
        End If
    End Sub

    ''' <summary>
    ''' Shared, so a query can be started from the type: call CreateQuery() and then add conditions
    ''' named with the strings in Columns, such as Columns.Fk_Formando. The query knows only the 23
    ''' columns declared in GetTableSchema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Returns a query bound to this table's schema. The schema is built on demand if no
        ' instance has been created yet.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' XML attribute names match the column names, so serialized records read the same as the
    ''' table.
    ''' </summary>
    <XmlAttribute("Pk_FormandoEmAccao")> _
    Public Property Pk_FormandoEmAccao() As Integer
        Get
            ' The key is read as a plain Integer with no HasValue companion, matching its
            ' non-nullable declaration in the schema.
            Return GetColumnValue(Of Integer)(Columns.Pk_FormandoEmAccao)
        End Get
        Set(ByVal value As Integer)
            ' In this class only Update calls this setter, to point its fresh instance at an
            ' existing row.
            SetColumnValue(Columns.Pk_FormandoEmAccao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            ' Read by the name in Columns, not by position. Only the *Column properties depend on
            ' the Add order.
            Return GetColumnValue(Of Integer)(Columns.Fk_Formando)
        End Get
        Set(ByVal value As Integer)
            ' The value is not checked: 0 or a negative number is stored as given.
            SetColumnValue(Columns.Fk_Formando, value)
        End Set
    End Property

    <XmlAttribute("Fk_Accao")> _
    Public Property Fk_Accao() As Integer
        Get
            ' Same rules as Fk_Formando: no HasValue companion and no NULL, since both the Integer
            ' type and the schema exclude it.
            Return GetColumnValue(Of Integer)(Columns.Fk_Accao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Accao, value)
        End Set
    End Property

    <XmlAttribute("HorasSala1Semestre")> _
    Public Property HorasSala1Semestre() As Double
        Get
            ' GetValueOrDefault turns NULL into 0. For example, a row whose HorasSala1Semestre is
            ' NULL reads 0.0, exactly like a stored 0.
            Return GetColumnValue(Of Double?)(Columns.HorasSala1Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            ' This setter always stores a number. Storing NULL needs HorasSala1SemestreHasValue =
            ' False.
            SetColumnValue(Columns.HorasSala1Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML because the value attribute is always written. A NULL column therefore
    ''' serializes as 0 and comes back as 0, not NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSala1SemestreHasValue() As Boolean
        Get
            ' A stored 0.0 gives True and a NULL gives False. For example, after
            ' HorasSala1Semestre = 0 this reads True, even though the value property reads 0 just
            ' as it would for NULL.
            Return If(GetColumnValue(Of Double?)(Columns.HorasSala1Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that a True assignment can tell a NULL column,
            ' which it fills, from one that already holds a number, which it leaves alone.
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasSala1Semestre)
            ' False always clears the column to NULL, whatever value it held.
            If value = False Then
                ' Each write takes effect at once, so assignment order decides the outcome.
                ' HorasSala1Semestre = 3 followed by HasValue = False ends NULL. HasValue = False
                ' followed by HorasSala1Semestre = 3 ends at 3 with HasValue True.
                SetColumnValue(Columns.HorasSala1Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                ' Setting True on a NULL column stores 0, so the column becomes a real zero. On a
                ' column that already holds, say, 7.5, True changes nothing because neither branch
                ' runs.
                SetColumnValue(Columns.HorasSala1Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Serialized under the column name. As with every Double here, the attribute carries 0 when
    ''' the column is NULL.
    ''' </summary>
    <XmlAttribute("HorasFCT1Semestre")> _
    Public Property HorasFCT1Semestre() As Double
        Get
            ' Works through the name in Columns. Schema position 4 is used only by
            ' HorasFCT1SemestreColumn.
            Return GetColumnValue(Of Double?)(Columns.HorasFCT1Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT1Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasFCT1SemestreHasValue() As Boolean
        Get
            ' Same NULL versus 0 rule as HorasSala1SemestreHasValue. This pattern repeats for
            ' every nullable numeric column.
            Return If(GetColumnValue(Of Double?)(Columns.HorasFCT1Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' As in every HasValue setter, the value is read before deciding. True with a stored
            ' 2.5 leaves 2.5 in place.
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasFCT1Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasFCT1Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasFCT1Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasSala1Semestre")> _
    Public Property DiasSala1Semestre() As Double
        Get
            ' Read as Double? so a NULL can be recognized, then flattened to 0.0 for callers of
            ' this property.
            Return GetColumnValue(Of Double?)(Columns.DiasSala1Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasSala1Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasSala1SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasSala1Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasSala1Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasSala1Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasSala1Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasFCT1Semestre")> _
    Public Property DiasFCT1Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasFCT1Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasFCT1Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasFCT1SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasFCT1Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasFCT1Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasFCT1Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasFCT1Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasSala2Semestre")> _
    Public Property HorasSala2Semestre() As Double
        Get
            ' The semester 2 properties follow the semester 1 pattern exactly; only the Columns
            ' name differs.
            Return GetColumnValue(Of Double?)(Columns.HorasSala2Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSala2Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasSala2SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasSala2Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasSala2Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasSala2Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasSala2Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasFCT2Semestre")> _
    Public Property HorasFCT2Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.HorasFCT2Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT2Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasFCT2SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasFCT2Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasFCT2Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasFCT2Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasFCT2Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasSala2Semestre")> _
    Public Property DiasSala2Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasSala2Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasSala2Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasSala2SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasSala2Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasSala2Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasSala2Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasSala2Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasFCT2Semestre")> _
    Public Property DiasFCT2Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasFCT2Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasFCT2Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasFCT2SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasFCT2Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasFCT2Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasFCT2Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasFCT2Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TotalHoras")> _
    Public Property TotalHoras() As Double
        Get
            ' A NULL total reads as 0. Check TotalHorasHasValue to tell "not recorded" from a zero
            ' total.
            Return GetColumnValue(Of Double?)(Columns.TotalHoras).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            ' Stores the given total without reading any other column. For example, TotalHoras =
            ' 40 stays 40 whatever the eight semester hour columns hold.
            SetColumnValue(Columns.TotalHoras, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TotalHorasHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TotalHoras) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' A True assignment on a NULL total makes it 0, which then reads the same as a
            ' recorded zero total.
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.TotalHoras)
            If value = False Then
                SetColumnValue(Columns.TotalHoras, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.TotalHoras, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TotalDias")> _
    Public Property TotalDias() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.TotalDias).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalDias, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TotalDiasHasValue() As Boolean
        Get
            ' Reads False only for a NULL column. A total of 0 days still reads True.
            Return If(GetColumnValue(Of Double?)(Columns.TotalDias) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.TotalDias)
            If value = False Then
                SetColumnValue(Columns.TotalDias, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.TotalDias, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Situacao")> _
    Public Property Situacao() As String
        Get
            ' Strings have no HasValue pair. A NULL column comes back as Nothing, so callers must
            ' handle Nothing as well as an empty string.
            Return GetColumnValue(Of String)(Columns.Situacao)
        End Get
        Set(ByVal value As String)
            ' Stores the value as given, Nothing included. With no companion property, assigning
            ' Nothing is the only way this class offers to clear the text.
            SetColumnValue(Columns.Situacao, value)
        End Set
    End Property

    <XmlAttribute("EscalaoASE")> _
    Public Property EscalaoASE() As String
        Get
            ' Like Situacao, this returns Nothing for a NULL column. Nothing here checks the
            ' 50-character schema limit.
            Return GetColumnValue(Of String)(Columns.EscalaoASE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EscalaoASE, value)
        End Set
    End Property

    <XmlAttribute("HorasSala3Semestre")> _
    Public Property HorasSala3Semestre() As Double
        Get
            ' Semester 3 follows the same NULL-reads-as-0 rule as semesters 1 and 2.
            Return GetColumnValue(Of Double?)(Columns.HorasSala3Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            ' Index 15 in the schema, but this setter, like all the others, works by name, so the
            ' position matters only to HorasSala3SemestreColumn.
            SetColumnValue(Columns.HorasSala3Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasSala3SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasSala3Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasSala3Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasSala3Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                ' True on a NULL semester 3 column stores 0 here too, exactly as for semesters 1
                ' and 2.
                SetColumnValue(Columns.HorasSala3Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasFCT3Semestre")> _
    Public Property HorasFCT3Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.HorasFCT3Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT3Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasFCT3SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasFCT3Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasFCT3Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasFCT3Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasFCT3Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasSala3Semestre")> _
    Public Property DiasSala3Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasSala3Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasSala3Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasSala3SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasSala3Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasSala3Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasSala3Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasSala3Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasFCT3Semestre")> _
    Public Property DiasFCT3Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasFCT3Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasFCT3Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasFCT3SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasFCT3Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasFCT3Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasFCT3Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasFCT3Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasSala4Semestre")> _
    Public Property HorasSala4Semestre() As Double
        Get
            ' Semester 4 repeats the same get, set and HasValue logic under its own column names.
            Return GetColumnValue(Of Double?)(Columns.HorasSala4Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSala4Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasSala4SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasSala4Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasSala4Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasSala4Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasSala4Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasFCT4Semestre")> _
    Public Property HorasFCT4Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.HorasFCT4Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT4Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasFCT4SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.HorasFCT4Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.HorasFCT4Semestre)
            If value = False Then
                SetColumnValue(Columns.HorasFCT4Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.HorasFCT4Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasSala4Semestre")> _
    Public Property DiasSala4Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasSala4Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasSala4Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasSala4SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasSala4Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasSala4Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasSala4Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasSala4Semestre, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiasFCT4Semestre")> _
    Public Property DiasFCT4Semestre() As Double
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasFCT4Semestre).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasFCT4Semestre, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasFCT4SemestreHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.DiasFCT4Semestre) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim res As Double? = GetColumnValue(Of Double?)(Columns.DiasFCT4Semestre)
            If value = False Then
                SetColumnValue(Columns.DiasFCT4Semestre, Nothing)
            ElseIf value And (res Is Nothing) Then
                SetColumnValue(Columns.DiasFCT4Semestre, 0)
            End If
        End Set
    End Property

#End Region


#Region "Shared Insert and Update Methods"

    ''' <summary>
    ''' Every numeric argument is a non-nullable Double, so a row inserted here never has NULL in
    ''' the hour, day or total columns. Unknown values arrive as whatever number the caller passes.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formando As Integer, ByVal varFk_Accao As Integer, ByVal varHorasSala1Semestre As Double, ByVal varHorasFCT1Semestre As Double, ByVal varDiasSala1Semestre As Double, ByVal varDiasFCT1Semestre As Double, ByVal varHorasSala2Semestre As Double, ByVal varHorasFCT2Semestre As Double, ByVal varDiasSala2Semestre As Double, ByVal varDiasFCT2Semestre As Double, ByVal varTotalHoras As Double, ByVal varTotalDias As Double, ByVal varSituacao As String, ByVal varEscalaoASE As String, ByVal varHorasSala3Semestre As Double, ByVal varHorasFCT3Semestre As Double, ByVal varDiasSala3Semestre As Double, ByVal varDiasFCT3Semestre As Double, ByVal varHorasSala4Semestre As Double, ByVal varHorasFCT4Semestre As Double, ByVal varDiasSala4Semestre As Double, ByVal varDiasFCT4Semestre As Double)
        ' The parameterless constructor marks the record new, which makes the Save below an
        ' INSERT. The key is left for the database to assign.
        Dim item As FormandoEmAccao = New FormandoEmAccao()

        ' Fk_Formando and Fk_Accao are written as passed. This class does not check whether 0 or
        ' any other number matches a row elsewhere.
        item.Fk_Formando = varFk_Formando

        item.Fk_Accao = varFk_Accao

        ' Each Double setter stores a number, so on the new row every nullable Double column holds
        ' a value and every HasValue property reads True. A caller that passes 0 for an unknown
        ' value stores a real zero.
        item.HorasSala1Semestre = varHorasSala1Semestre

        item.HorasFCT1Semestre = varHorasFCT1Semestre

        item.DiasSala1Semestre = varDiasSala1Semestre

        item.DiasFCT1Semestre = varDiasFCT1Semestre

        item.HorasSala2Semestre = varHorasSala2Semestre

        item.HorasFCT2Semestre = varHorasFCT2Semestre

        item.DiasSala2Semestre = varDiasSala2Semestre

        item.DiasFCT2Semestre = varDiasFCT2Semestre

        ' For example, TotalHoras = 40 is saved as 40, whatever the semester hour arguments add up
        ' to.
        item.TotalHoras = varTotalHoras

        item.TotalDias = varTotalDias

        ' Situacao and EscalaoASE are stored as passed, including Nothing, which the nullable
        ' columns accept.
        item.Situacao = varSituacao

        ' Passed on unchanged. The schema limit for this column is 50 characters.
        item.EscalaoASE = varEscalaoASE

        ' In the argument list, as in the schema, semesters 3 and 4 follow the two strings, so
        ' callers pass them after varEscalaoASE.
        item.HorasSala3Semestre = varHorasSala3Semestre

        item.HorasFCT3Semestre = varHorasFCT3Semestre

        item.DiasSala3Semestre = varDiasSala3Semestre

        item.DiasFCT3Semestre = varDiasFCT3Semestre

        item.HorasSala4Semestre = varHorasSala4Semestre

        item.HorasFCT4Semestre = varHorasFCT4Semestre

        item.DiasSala4Semestre = varDiasSala4Semestre

        item.DiasFCT4Semestre = varDiasFCT4Semestre

        ' Save takes a user name. A web request supplies it from the current HttpContext user;
        ' other callers, such as services or tests, fall back to the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Updates the row whose key is varPk_FormandoEmAccao. No row is read first, so the call must
    ''' carry the full set of values, and every column below is assigned from the arguments.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FormandoEmAccao As Integer, ByVal varFk_Formando As Integer, ByVal varFk_Accao As Integer, ByVal varHorasSala1Semestre As Double, ByVal varHorasFCT1Semestre As Double, ByVal varDiasSala1Semestre As Double, ByVal varDiasFCT1Semestre As Double, ByVal varHorasSala2Semestre As Double, ByVal varHorasFCT2Semestre As Double, ByVal varDiasSala2Semestre As Double, ByVal varDiasFCT2Semestre As Double, ByVal varTotalHoras As Double, ByVal varTotalDias As Double, ByVal varSituacao As String, ByVal varEscalaoASE As String, ByVal varHorasSala3Semestre As Double, ByVal varHorasFCT3Semestre As Double, ByVal varDiasSala3Semestre As Double, ByVal varDiasFCT3Semestre As Double, ByVal varHorasSala4Semestre As Double, ByVal varHorasFCT4Semestre As Double, ByVal varDiasSala4Semestre As Double, ByVal varDiasFCT4Semestre As Double)
        ' The parameterless constructor marks the record new and applies defaults. Both are
        ' overridden by the assignments below and by IsNew = False.
        Dim item As FormandoEmAccao = New FormandoEmAccao()

        ' The key picks which row the update targets. It is the only column that identifies the
        ' record.
        item.Pk_FormandoEmAccao = varPk_FormandoEmAccao

        ' Every column is assigned from the arguments, so a caller that means to change only one
        ' value must pass the stored values for all the others. Passing 0 for an hour column
        ' replaces a stored NULL with 0.
        item.Fk_Formando = varFk_Formando

        item.Fk_Accao = varFk_Accao

        ' As in Insert, the Double setters leave no column NULL, so after an Update every HasValue
        ' property of the row reads True.
        item.HorasSala1Semestre = varHorasSala1Semestre

        item.HorasFCT1Semestre = varHorasFCT1Semestre

        item.DiasSala1Semestre = varDiasSala1Semestre

        item.DiasFCT1Semestre = varDiasFCT1Semestre

        item.HorasSala2Semestre = varHorasSala2Semestre

        item.HorasFCT2Semestre = varHorasFCT2Semestre

        item.DiasSala2Semestre = varDiasSala2Semestre

        item.DiasFCT2Semestre = varDiasFCT2Semestre

        ' Totals are overwritten as passed, with no recalculation from the semester values given
        ' above.
        item.TotalHoras = varTotalHoras

        item.TotalDias = varTotalDias

        ' Situacao and EscalaoASE are assigned from the arguments like every other column, so
        ' callers pass the current text when they mean to keep it.
        item.Situacao = varSituacao

        item.EscalaoASE = varEscalaoASE

        ' The semester 3 and 4 arguments follow the two strings, in the same order as in Insert.
        item.HorasSala3Semestre = varHorasSala3Semestre

        item.HorasFCT3Semestre = varHorasFCT3Semestre

        item.DiasSala3Semestre = varDiasSala3Semestre

        item.DiasFCT3Semestre = varDiasFCT3Semestre

        item.HorasSala4Semestre = varHorasSala4Semestre

        item.HorasFCT4Semestre = varHorasFCT4Semestre

        item.DiasSala4Semestre = varDiasSala4Semestre

        item.DiasFCT4Semestre = varDiasFCT4Semestre

        ' Without this, Save would treat the record as new and INSERT a second row instead of
        ' updating the one with this key.
        item.IsNew = False

        ' The user name is resolved the same way as in Insert: the web user when there is an
        ' HttpContext, else the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each *Column property reads the schema by position. The index must match the order of
    ''' Columns.Add in GetTableSchema, here position 0 for the key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FormandoEmAccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormandoColumn() As TableSchema.TableColumn
        Get
            ' Position 1. These properties look up by index rather than by name, so renaming a
            ' column leaves them working, while reordering the Add calls breaks them.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AccaoColumn() As TableSchema.TableColumn
        Get
            ' Position 2, Fk_Accao, the last integer column.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala1SemestreColumn() As TableSchema.TableColumn
        Get
            ' Position 3, the first of the semester 1 block, which runs to 6.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT1SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DiasSala1SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DiasFCT1SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala2SemestreColumn() As TableSchema.TableColumn
        Get
            ' Position 7, the first of semester 2, four after the start of semester 1.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT2SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DiasSala2SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DiasFCT2SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 depends on TotalHoras being the twelfth column added. Moving it in GetTableSchema
    ''' breaks this and every later index.
    ''' </summary>
    Public Shared ReadOnly Property TotalHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property TotalDiasColumn() As TableSchema.TableColumn
        Get
            ' Position 12, TotalDias, directly after TotalHoras.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property SituacaoColumn() As TableSchema.TableColumn
        Get
            ' Position 13, Situacao, the first string column.
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoASEColumn() As TableSchema.TableColumn
        Get
            ' Position 14, EscalaoASE. The two strings sit between the totals and semester 3.
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Index 15: semester 3 starts after Situacao (13) and EscalaoASE (14), not straight after
    ''' semester 2.
    ''' </summary>
    Public Shared ReadOnly Property HorasSala3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property DiasSala3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property DiasFCT3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala4SemestreColumn() As TableSchema.TableColumn
        Get
            ' Position 19, the first of semester 4, four after semester 3 at 15.
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT4SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property DiasSala4SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    ''' <summary>
    ''' The last index, 22, so the schema holds 23 columns. A column added at the end of
    ''' GetTableSchema would take 23.
    ''' </summary>
    Public Shared ReadOnly Property DiasFCT4SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names as strings for GetColumnValue, SetColumnValue, LoadByParam and queries. Each
    ''' must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member. This field carries
        ''' no data and the shared names are used without an instance.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' A Shared field read on every property access, so each get and set of the key goes
        ''' through this string. It must equal the ColumnName at index 0.
        ''' </summary>
        Public Shared Pk_FormandoEmAccao As String = "Pk_FormandoEmAccao"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared Fk_Accao As String = "Fk_Accao"
        Public Shared HorasSala1Semestre As String = "HorasSala1Semestre"
        Public Shared HorasFCT1Semestre As String = "HorasFCT1Semestre"
        Public Shared DiasSala1Semestre As String = "DiasSala1Semestre"
        Public Shared DiasFCT1Semestre As String = "DiasFCT1Semestre"
        Public Shared HorasSala2Semestre As String = "HorasSala2Semestre"
        Public Shared HorasFCT2Semestre As String = "HorasFCT2Semestre"
        Public Shared DiasSala2Semestre As String = "DiasSala2Semestre"
        Public Shared DiasFCT2Semestre As String = "DiasFCT2Semestre"
        ''' <summary>
        ''' The names follow the same order as the Add calls, so a name's place in this list equals
        ''' its schema index, here 11 for TotalHoras.
        ''' </summary>
        Public Shared TotalHoras As String = "TotalHoras"
        Public Shared TotalDias As String = "TotalDias"
        Public Shared Situacao As String = "Situacao"
        Public Shared EscalaoASE As String = "EscalaoASE"
        ''' <summary>
        ''' Index 15 by the same count, the first name after the two strings.
        ''' </summary>
        Public Shared HorasSala3Semestre As String = "HorasSala3Semestre"
        Public Shared HorasFCT3Semestre As String = "HorasFCT3Semestre"
        Public Shared DiasSala3Semestre As String = "DiasSala3Semestre"
        Public Shared DiasFCT3Semestre As String = "DiasFCT3Semestre"
        Public Shared HorasSala4Semestre As String = "HorasSala4Semestre"
        Public Shared HorasFCT4Semestre As String = "HorasFCT4Semestre"
        Public Shared DiasSala4Semestre As String = "DiasSala4Semestre"
        ''' <summary>
        ''' The 23rd and last name, index 22. The names here match the 23 Add calls one to one.
        ''' </summary>
        Public Shared DiasFCT4Semestre As String = "DiasFCT4Semestre"
    End Structure
#End Region

End Class
End Namespace
