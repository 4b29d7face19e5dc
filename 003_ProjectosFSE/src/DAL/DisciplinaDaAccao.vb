Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
    '''<summary>
    ''' Strongly-typed record for the DisciplinaDaAccao table.
    ''' </summary>
    <Serializable()> _
    Public Class DisciplinaDaAccao
        Inherits ActiveRecord(Of DisciplinaDaAccao)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' SetSQLProps must come first, because setting defaults and reading columns both use the
        ''' schema it registers.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            ' Defaults are applied after the schema exists and before MarkNew, so a fresh record
            ' starts from the table's default values. The shared Insert and Update both build
            ' their record through this constructor and then overwrite every column they take as a
            ' parameter.
            InitSetDefaults()
            ' MarkNew is what makes a later Save issue an insert. Update reuses this constructor
            ' and then sets IsNew to False itself, so for that path the flag set here lasts only
            ' until the columns are filled.
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True, ForceDefaults runs instead of SetDefaults. With False,
        ''' neither runs, so the record starts with no defaults applied. In both cases the record is
        ''' marked new, so Save inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' Of the four constructors, this is the only one that never calls InitSetDefaults. The
            ' parameterless, key and column-value constructors all call it before doing anything
            ' else.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' This is the single private entry point for applying defaults, shared by three
        ''' constructors. The default step can be changed here without touching each constructor.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID, after the schema is registered and
        ''' defaults are set.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' keyID is typed Object, so any value can be passed. It is compared with
            ' Pk_DisciplinaDaAccao, the only column declared with IsPrimaryKey True. This
            ' constructor does not call MarkNew, so whether the record counts as new afterwards is
            ' left to LoadByKey.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching columnName against columnValue. columnName should be one of the names
        ''' in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Only Pk_DisciplinaDaAccao is declared as a key, so a value for any other column,
            ' such as a Fk_Accao key, may match several rows. This record can hold only one of
            ' them. CreateQuery can build a query that reaches every match.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called at the start of every constructor and by Schema. GetTableSchema builds the schema
        ''' only once, so repeated calls do no further work.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' It is Shared, so the schema belongs to the type, not to an instance, and every
            ' instance reads the same BaseSchema.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' The returned table describes all 23 columns in declaration order. CreateQuery and each
        ''' ...Column accessor read through this property rather than through BaseSchema directly,
        ''' so all of them get the build-on-first-use check below.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Schema may be read before any instance exists, for example by CreateQuery or the
                ' ...Column accessors, so the schema is built on first use.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds one TableColumn per database column, setting its name, type, length and flags,
        ''' and appends each to the collection in turn. Once all 23 are added, the finished table
        ''' becomes BaseSchema and is registered with the same provider, ProjectosFseProvider, that
        ''' the table was created with.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' This guard keeps the schema from being rebuilt and registered with the provider more
            ' than once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("DisciplinaDaAccao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
                ' The collection starts empty. The order of the Add calls below fixes each
                ' column's index, and the ...Column accessors rely on those indexes.
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                ' The table is declared in the dbo database schema. The table name itself is the
                ' one passed to the TableSchema.Table constructor above.
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_DisciplinaDaAccao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPk_DisciplinaDaAccao.ColumnName = "Pk_DisciplinaDaAccao"
                ' Int32 columns are read and written through Integer properties. The Double
                ' columns below go through Double and Double?, and the Boolean columns through
                ' Boolean and Boolean?.
                colvarPk_DisciplinaDaAccao.DataType = DbType.Int32
                ' MaxLength is 0 on every non-string column. Only NomeExtenso and TP, the two
                ' String columns, carry a length.
                colvarPk_DisciplinaDaAccao.MaxLength = 0
                ' The database generates this key, so Insert never sets it and Update takes it
                ' only to identify the row.
                colvarPk_DisciplinaDaAccao.AutoIncrement = True
                ' Together with Fk_Disciplina and Fk_Accao, this is one of only three columns
                ' declared not nullable. The other twenty are all nullable, and each of those
                ' non-string columns has a ...HasValue companion property.
                colvarPk_DisciplinaDaAccao.IsNullable = False
                colvarPk_DisciplinaDaAccao.IsPrimaryKey = True
                ' Fk_Disciplina, Fk_Accao and Fk_OfertaCurricular are also declared with
                ' IsForeignKey False. The schema carries no relation for them, and the Foreign
                ' Keys region holds no accessors.
                colvarPk_DisciplinaDaAccao.IsForeignKey = False
                colvarPk_DisciplinaDaAccao.IsReadOnly = False
                ' This is the first Add, so the column is index 0 and Pk_DisciplinaDaAccaoColumn
                ' returns it.
                tblSchema.Columns.Add(colvarPk_DisciplinaDaAccao)

                ' The second column, index 1, is the one Fk_DisciplinaColumn reads.
                Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                ' Not nullable, so Insert and Update always take a value for it. The property
                ' reads it as a plain Integer with no HasValue companion.
                colvarFk_Disciplina.IsNullable = False
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = False
                colvarFk_Disciplina.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Disciplina)

                ' Index 2, read by Fk_AccaoColumn. Apart from its name, it is declared exactly
                ' like Fk_Disciplina: Int32, not nullable, not a key.
                Dim colvarFk_Accao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Accao.ColumnName = "Fk_Accao"
                colvarFk_Accao.DataType = DbType.Int32
                colvarFk_Accao.MaxLength = 0
                colvarFk_Accao.AutoIncrement = False
                colvarFk_Accao.IsNullable = False
                colvarFk_Accao.IsPrimaryKey = False
                colvarFk_Accao.IsForeignKey = False
                colvarFk_Accao.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Accao)

                ' Index 3 and the first nullable column. Because it is a String, its property
                ' needs no HasValue companion; a String variable can itself hold Nothing.
                Dim colvarNomeExtenso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNomeExtenso.ColumnName = "NomeExtenso"
                colvarNomeExtenso.DataType = DbType.String
                ' Up to 200 characters. TP below allows up to 50.
                colvarNomeExtenso.MaxLength = 200
                colvarNomeExtenso.AutoIncrement = False
                colvarNomeExtenso.IsNullable = True
                colvarNomeExtenso.IsPrimaryKey = False
                colvarNomeExtenso.IsForeignKey = False
                colvarNomeExtenso.IsReadOnly = False
                tblSchema.Columns.Add(colvarNomeExtenso)

                ' Index 4. As a nullable Boolean, its property is backed by a Boolean? read and
                ' paired with OficialHasValue.
                Dim colvarOficial As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarOficial.ColumnName = "Oficial"
                colvarOficial.DataType = DbType.Boolean
                colvarOficial.MaxLength = 0
                colvarOficial.AutoIncrement = False
                colvarOficial.IsNullable = True
                colvarOficial.IsPrimaryKey = False
                colvarOficial.IsForeignKey = False
                colvarOficial.IsReadOnly = False
                tblSchema.Columns.Add(colvarOficial)

                ' Index 5, the second and last String column in the table.
                Dim colvarTP As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTP.ColumnName = "TP"
                colvarTP.DataType = DbType.String
                colvarTP.MaxLength = 50
                colvarTP.AutoIncrement = False
                colvarTP.IsNullable = True
                colvarTP.IsPrimaryKey = False
                colvarTP.IsForeignKey = False
                colvarTP.IsReadOnly = False
                tblSchema.Columns.Add(colvarTP)

                ' Index 6. From here to TotalDesd at index 15, every column is a nullable Double,
                ' each exposed as a Double property plus a ...HasValue flag.
                Dim colvarNormalAprovado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNormalAprovado.ColumnName = "NormalAprovado"
                colvarNormalAprovado.DataType = DbType.Double
                colvarNormalAprovado.MaxLength = 0
                colvarNormalAprovado.AutoIncrement = False
                colvarNormalAprovado.IsNullable = True
                colvarNormalAprovado.IsPrimaryKey = False
                colvarNormalAprovado.IsForeignKey = False
                colvarNormalAprovado.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormalAprovado)

                Dim colvarDesdobradoAprovado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobradoAprovado.ColumnName = "DesdobradoAprovado"
                colvarDesdobradoAprovado.DataType = DbType.Double
                colvarDesdobradoAprovado.MaxLength = 0
                colvarDesdobradoAprovado.AutoIncrement = False
                colvarDesdobradoAprovado.IsNullable = True
                colvarDesdobradoAprovado.IsPrimaryKey = False
                colvarDesdobradoAprovado.IsForeignKey = False
                colvarDesdobradoAprovado.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobradoAprovado)

                ' Index 8. Every Normal... column is added directly before its Desdobrado...
                ' partner, so each pair occupies neighbouring indexes, here 8 and 9.
                Dim colvarNormalInseridoProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNormalInseridoProfissional.ColumnName = "NormalInseridoProfissional"
                colvarNormalInseridoProfissional.DataType = DbType.Double
                colvarNormalInseridoProfissional.MaxLength = 0
                colvarNormalInseridoProfissional.AutoIncrement = False
                colvarNormalInseridoProfissional.IsNullable = True
                colvarNormalInseridoProfissional.IsPrimaryKey = False
                colvarNormalInseridoProfissional.IsForeignKey = False
                colvarNormalInseridoProfissional.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormalInseridoProfissional)

                Dim colvarDesdobradoInseridoProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobradoInseridoProfissional.ColumnName = "DesdobradoInseridoProfissional"
                colvarDesdobradoInseridoProfissional.DataType = DbType.Double
                colvarDesdobradoInseridoProfissional.MaxLength = 0
                colvarDesdobradoInseridoProfissional.AutoIncrement = False
                colvarDesdobradoInseridoProfissional.IsNullable = True
                colvarDesdobradoInseridoProfissional.IsPrimaryKey = False
                colvarDesdobradoInseridoProfissional.IsForeignKey = False
                colvarDesdobradoInseridoProfissional.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobradoInseridoProfissional)

                ' Index 10. Semesters 1 and 2 occupy indexes 10 to 13, in the order Normal1,
                ' Desdobrado1, Normal2, Desdobrado2.
                Dim colvarNormal1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNormal1Semestre.ColumnName = "Normal1Semestre"
                colvarNormal1Semestre.DataType = DbType.Double
                colvarNormal1Semestre.MaxLength = 0
                colvarNormal1Semestre.AutoIncrement = False
                colvarNormal1Semestre.IsNullable = True
                colvarNormal1Semestre.IsPrimaryKey = False
                colvarNormal1Semestre.IsForeignKey = False
                colvarNormal1Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormal1Semestre)

                Dim colvarDesdobrado1Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobrado1Semestre.ColumnName = "Desdobrado1Semestre"
                colvarDesdobrado1Semestre.DataType = DbType.Double
                colvarDesdobrado1Semestre.MaxLength = 0
                colvarDesdobrado1Semestre.AutoIncrement = False
                colvarDesdobrado1Semestre.IsNullable = True
                colvarDesdobrado1Semestre.IsPrimaryKey = False
                colvarDesdobrado1Semestre.IsForeignKey = False
                colvarDesdobrado1Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobrado1Semestre)

                Dim colvarNormal2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNormal2Semestre.ColumnName = "Normal2Semestre"
                colvarNormal2Semestre.DataType = DbType.Double
                colvarNormal2Semestre.MaxLength = 0
                colvarNormal2Semestre.AutoIncrement = False
                colvarNormal2Semestre.IsNullable = True
                colvarNormal2Semestre.IsPrimaryKey = False
                colvarNormal2Semestre.IsForeignKey = False
                colvarNormal2Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormal2Semestre)

                Dim colvarDesdobrado2Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobrado2Semestre.ColumnName = "Desdobrado2Semestre"
                colvarDesdobrado2Semestre.DataType = DbType.Double
                colvarDesdobrado2Semestre.MaxLength = 0
                colvarDesdobrado2Semestre.AutoIncrement = False
                colvarDesdobrado2Semestre.IsNullable = True
                colvarDesdobrado2Semestre.IsPrimaryKey = False
                colvarDesdobrado2Semestre.IsForeignKey = False
                colvarDesdobrado2Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobrado2Semestre)

                ' Index 14, with TotalDesd at 15. Both are ordinary stored columns; the schema
                ' declares no formula linking them to the semester columns.
                Dim colvarTotalNormal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalNormal.ColumnName = "TotalNormal"
                colvarTotalNormal.DataType = DbType.Double
                colvarTotalNormal.MaxLength = 0
                colvarTotalNormal.AutoIncrement = False
                colvarTotalNormal.IsNullable = True
                colvarTotalNormal.IsPrimaryKey = False
                colvarTotalNormal.IsForeignKey = False
                colvarTotalNormal.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalNormal)

                Dim colvarTotalDesd As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalDesd.ColumnName = "TotalDesd"
                colvarTotalDesd.DataType = DbType.Double
                colvarTotalDesd.MaxLength = 0
                colvarTotalDesd.AutoIncrement = False
                colvarTotalDesd.IsNullable = True
                colvarTotalDesd.IsPrimaryKey = False
                colvarTotalDesd.IsForeignKey = False
                colvarTotalDesd.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalDesd)

                ' Index 16. It is the only nullable Int32 column, so its property reads through
                ' Integer? and has a HasValue flag.
                Dim colvarFk_OfertaCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_OfertaCurricular.ColumnName = "Fk_OfertaCurricular"
                colvarFk_OfertaCurricular.DataType = DbType.Int32
                colvarFk_OfertaCurricular.MaxLength = 0
                colvarFk_OfertaCurricular.AutoIncrement = False
                ' Nullable, unlike the other two Fk_ columns. The property reads NULL as 0.
                colvarFk_OfertaCurricular.IsNullable = True
                colvarFk_OfertaCurricular.IsPrimaryKey = False
                colvarFk_OfertaCurricular.IsForeignKey = False
                colvarFk_OfertaCurricular.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_OfertaCurricular)

                Dim colvarNormal3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Normal3Semestre and the columns after it are declared after Fk_OfertaCurricular.
                ' Their indexes follow this declaration order, not semester order; Normal3Semestre
                ' is index 17 and Normal4Semestre is 21.
                colvarNormal3Semestre.ColumnName = "Normal3Semestre"
                colvarNormal3Semestre.DataType = DbType.Double
                colvarNormal3Semestre.MaxLength = 0
                colvarNormal3Semestre.AutoIncrement = False
                colvarNormal3Semestre.IsNullable = True
                colvarNormal3Semestre.IsPrimaryKey = False
                colvarNormal3Semestre.IsForeignKey = False
                colvarNormal3Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormal3Semestre)

                ' Index 18, directly after Normal3Semestre at 17.
                Dim colvarDesdobrado3Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobrado3Semestre.ColumnName = "Desdobrado3Semestre"
                colvarDesdobrado3Semestre.DataType = DbType.Double
                colvarDesdobrado3Semestre.MaxLength = 0
                colvarDesdobrado3Semestre.AutoIncrement = False
                colvarDesdobrado3Semestre.IsNullable = True
                colvarDesdobrado3Semestre.IsPrimaryKey = False
                colvarDesdobrado3Semestre.IsForeignKey = False
                colvarDesdobrado3Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobrado3Semestre)

                ' Index 19. LEGeral and LEEspecifica, at 19 and 20, sit between the third and
                ' fourth semester pairs; like Oficial, both are nullable Booleans.
                Dim colvarLEGeral As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarLEGeral.ColumnName = "LEGeral"
                colvarLEGeral.DataType = DbType.Boolean
                colvarLEGeral.MaxLength = 0
                colvarLEGeral.AutoIncrement = False
                colvarLEGeral.IsNullable = True
                colvarLEGeral.IsPrimaryKey = False
                colvarLEGeral.IsForeignKey = False
                colvarLEGeral.IsReadOnly = False
                tblSchema.Columns.Add(colvarLEGeral)

                Dim colvarLEEspecifica As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarLEEspecifica.ColumnName = "LEEspecifica"
                colvarLEEspecifica.DataType = DbType.Boolean
                colvarLEEspecifica.MaxLength = 0
                colvarLEEspecifica.AutoIncrement = False
                colvarLEEspecifica.IsNullable = True
                colvarLEEspecifica.IsPrimaryKey = False
                colvarLEEspecifica.IsForeignKey = False
                colvarLEEspecifica.IsReadOnly = False
                tblSchema.Columns.Add(colvarLEEspecifica)

                Dim colvarNormal4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNormal4Semestre.ColumnName = "Normal4Semestre"
                colvarNormal4Semestre.DataType = DbType.Double
                colvarNormal4Semestre.MaxLength = 0
                colvarNormal4Semestre.AutoIncrement = False
                colvarNormal4Semestre.IsNullable = True
                colvarNormal4Semestre.IsPrimaryKey = False
                colvarNormal4Semestre.IsForeignKey = False
                colvarNormal4Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarNormal4Semestre)

                ' Index 22 and the last Add. Desdobrado4SemestreColumn reads this highest index,
                ' so a column appended after it would take index 23.
                Dim colvarDesdobrado4Semestre As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDesdobrado4Semestre.ColumnName = "Desdobrado4Semestre"
                colvarDesdobrado4Semestre.DataType = DbType.Double
                colvarDesdobrado4Semestre.MaxLength = 0
                colvarDesdobrado4Semestre.AutoIncrement = False
                colvarDesdobrado4Semestre.IsNullable = True
                colvarDesdobrado4Semestre.IsPrimaryKey = False
                colvarDesdobrado4Semestre.IsForeignKey = False
                colvarDesdobrado4Semestre.IsReadOnly = False
                tblSchema.Columns.Add(colvarDesdobrado4Semestre)

                ' BaseSchema is what Schema returns and what the ...Column accessors index into.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("ProjectosFseProvider").AddSchema("DisciplinaDaAccao", tblSchema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Each call returns a new Query object bound to this table's schema. Filters added to one
        ''' returned query therefore belong to that object alone.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Reading Schema here builds the schema if no instance has been created yet, so a
            ' query can be built at any time.
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' Each value property is written as an XML attribute named after its column. The
        ''' ...HasValue companions are ignored by XML serialization.
        ''' </summary>
        <XmlAttribute("Pk_DisciplinaDaAccao")> _
        Public Property Pk_DisciplinaDaAccao As Integer
            Get
                ' Update assigns this property to choose which row Save writes to. Insert never
                ' assigns it.
                Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinaDaAccao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DisciplinaDaAccao, value)
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        <XmlAttribute("Fk_Accao")> _
        Public Property Fk_Accao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Accao)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Accao, value)
            End Set
        End Property

        ''' <summary>
        ''' NomeExtenso is one of the two String properties. Neither has a HasValue companion, and
        ''' each hands its value to SetColumnValue as given, with no trimming or length handling in
        ''' this class.
        ''' </summary>
        <XmlAttribute("NomeExtenso")> _
        Public Property NomeExtenso As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeExtenso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeExtenso, value)
            End Set
        End Property

        <XmlAttribute("Oficial")> _
        Public Property Oficial As Boolean
            Get
                ' NULL reads back as False, so a False result does not tell a stored False from a
                ' missing value. Use OficialHasValue to tell them apart.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.Oficial)
                ' The Boolean? read comes back without a value for a NULL column, and that is what
                ' HasValue tests before the False substitution.
                If Not _Col.HasValue Then
                    Return False
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter takes a plain Boolean, so it always stores a value. After any
                ' assignment, OficialHasValue is True, even when False was assigned.
                SetColumnValue(Columns.Oficial, value)
            End Set
        End Property
        ''' <summary>
        ''' This flag is kept out of XML, so serialized records carry only the Oficial attribute. A
        ''' NULL is written as False and comes back as a stored False after a round trip.
        ''' </summary>
        <XmlIgnore()> _
        Public Property OficialHasValue As Boolean
            Get
                ' True whenever the column holds any value, including False.
                Return Not GetColumnValue(Of Boolean?)(Columns.Oficial) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Reading the current value first lets the True branch below tell an empty column
                ' from a filled one.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.Oficial)
                ' False clears the column to NULL. True fills in False only when the column is
                ' NULL and leaves an existing value alone, so setting True never resets a stored
                ' True.
                If value = False Then
                    SetColumnValue(Columns.Oficial, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Oficial, False)
                End If
            End Set
        End Property

        <XmlAttribute("TP")> _
        Public Property TP As String
            Get
                ' The stored string is returned as read. Unlike the Boolean and Double getters,
                ' this one substitutes no default for NULL.
                Return GetColumnValue(Of String)(Columns.TP)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TP, value)
            End Set
        End Property

        <XmlAttribute("NormalAprovado")> _
        Public Property NormalAprovado As Double
            Get
                ' NULL reads back as 0, the same as a stored 0. NormalAprovadoHasValue tells the
                ' two apart. Every Double column below follows the same rule.
                Dim _Col = GetColumnValue(Of Double?)(Columns.NormalAprovado)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' Assigning any Double, including 0, makes NormalAprovadoHasValue True. Only the
                ' HasValue setter can put NULL back.
                SetColumnValue(Columns.NormalAprovado, value)
            End Set
        End Property
        ''' <summary>
        ''' This flag is not serialized, so a NULL written to XML as 0 comes back as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NormalAprovadoHasValue As Boolean
            Get
                ' Compares the nullable read with Nothing. For example, a stored 0 gives True and
                ' a NULL gives False, while NormalAprovado returns 0 in both cases.
                Return Not GetColumnValue(Of Double?)(Columns.NormalAprovado) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to NULL. True writes 0 only when the column is NULL, so
                ' an existing value such as 12.5 is kept.
                Dim _Col = GetColumnValue(Of Double?)(Columns.NormalAprovado)
                If value = False Then
                    SetColumnValue(Columns.NormalAprovado, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.NormalAprovado, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DesdobradoAprovado")> _
        Public Property DesdobradoAprovado As Double
            Get
                ' Same NULL-to-0 reading as NormalAprovado: a stored 3.5 returns 3.5, and a NULL
                ' returns 0.
                Dim _Col = GetColumnValue(Of Double?)(Columns.DesdobradoAprovado)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DesdobradoAprovado, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DesdobradoAprovadoHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.DesdobradoAprovado) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Example: with 7.5 stored, setting True leaves 7.5. Setting False makes the
                ' column NULL, after which DesdobradoAprovado reads 0 and
                ' DesdobradoAprovadoHasValue reads False.
                Dim _Col = GetColumnValue(Of Double?)(Columns.DesdobradoAprovado)
                If value = False Then
                    SetColumnValue(Columns.DesdobradoAprovado, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.DesdobradoAprovado, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NormalInseridoProfissional")> _
        Public Property NormalInseridoProfissional As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.NormalInseridoProfissional)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The Double is stored as given. Nothing in this setter limits its range, so a
                ' negative value is stored like any other.
                SetColumnValue(Columns.NormalInseridoProfissional, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NormalInseridoProfissionalHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.NormalInseridoProfissional) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' The same three-way rule as the other HasValue setters: False clears the column,
                ' True on an empty column writes 0, and True on a filled column changes nothing.
                Dim _Col = GetColumnValue(Of Double?)(Columns.NormalInseridoProfissional)
                If value = False Then
                    SetColumnValue(Columns.NormalInseridoProfissional, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.NormalInseridoProfissional, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DesdobradoInseridoProfissional")> _
        Public Property DesdobradoInseridoProfissional As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.DesdobradoInseridoProfissional)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DesdobradoInseridoProfissional, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DesdobradoInseridoProfissionalHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.DesdobradoInseridoProfissional) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.DesdobradoInseridoProfissional)
                If value = False Then
                    SetColumnValue(Columns.DesdobradoInseridoProfissional, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.DesdobradoInseridoProfissional, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Normal1Semestre")> _
        Public Property Normal1Semestre As Double
            Get
                ' The semester getters all return 0 for NULL, so code that adds them treats a
                ' missing semester as 0. For example, Normal1Semestre 30 and a NULL
                ' Normal2Semestre add up to 30.
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal1Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Normal1Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Normal1SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Normal1Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal1Semestre)
                If value = False Then
                    SetColumnValue(Columns.Normal1Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Normal1Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Desdobrado1Semestre")> _
        Public Property Desdobrado1Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado1Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Desdobrado1Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Desdobrado1SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Desdobrado1Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado1Semestre)
                If value = False Then
                    SetColumnValue(Columns.Desdobrado1Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Desdobrado1Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Normal2Semestre")> _
        Public Property Normal2Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal2Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Normal2Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Normal2SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Normal2Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal2Semestre)
                If value = False Then
                    SetColumnValue(Columns.Normal2Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Normal2Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Desdobrado2Semestre")> _
        Public Property Desdobrado2Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado2Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Desdobrado2Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Desdobrado2SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Desdobrado2Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado2Semestre)
                If value = False Then
                    SetColumnValue(Columns.Desdobrado2Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Desdobrado2Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TotalNormal")> _
        Public Property TotalNormal As Double
            Get
                ' TotalNormal is read from its own column like any other value. This getter does
                ' not derive it from the semester getters, so it can differ from their sum.
                Dim _Col = GetColumnValue(Of Double?)(Columns.TotalNormal)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalNormal, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalNormalHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.TotalNormal) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.TotalNormal)
                If value = False Then
                    SetColumnValue(Columns.TotalNormal, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.TotalNormal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TotalDesd")> _
        Public Property TotalDesd As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.TotalDesd)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalDesd, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalDesdHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.TotalDesd) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.TotalDesd)
                If value = False Then
                    SetColumnValue(Columns.TotalDesd, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.TotalDesd, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_OfertaCurricular")> _
        Public Property Fk_OfertaCurricular As Integer
            Get
                ' NULL reads as 0, the same result as a stored key of 0. Check
                ' Fk_OfertaCurricularHasValue before treating the value as a reference.
                Dim _Col = GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Accepts any Integer and stores it, so this setter cannot leave the key NULL.
                ' Assigning 0 makes Fk_OfertaCurricularHasValue True. Only setting
                ' Fk_OfertaCurricularHasValue to False stores NULL.
                SetColumnValue(Columns.Fk_OfertaCurricular, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_OfertaCurricularHasValue As Boolean
            Get
                ' True for any stored key, including 0; False only when the column is NULL.
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' False clears the key to NULL. True writes 0 only when the column is empty and
                ' keeps any existing key.
                Dim _Col = GetColumnValue(Of Integer?)(Columns.Fk_OfertaCurricular)
                If value = False Then
                    SetColumnValue(Columns.Fk_OfertaCurricular, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Fk_OfertaCurricular, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Normal3Semestre")> _
        Public Property Normal3Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal3Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Normal3Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Normal3SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Normal3Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal3Semestre)
                If value = False Then
                    SetColumnValue(Columns.Normal3Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Normal3Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Desdobrado3Semestre")> _
        Public Property Desdobrado3Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado3Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Desdobrado3Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Desdobrado3SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Desdobrado3Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado3Semestre)
                If value = False Then
                    SetColumnValue(Columns.Desdobrado3Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Desdobrado3Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("LEGeral")> _
        Public Property LEGeral As Boolean
            Get
                ' NULL reads back as False. LEGeralHasValue distinguishes a stored False from no
                ' value.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.LEGeral)
                If Not _Col.HasValue Then
                    Return False
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Stores the Boolean as given, so LEGeralHasValue becomes True after any
                ' assignment.
                SetColumnValue(Columns.LEGeral, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property LEGeralHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Boolean?)(Columns.LEGeral) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Example: with True stored, setting LEGeralHasValue True keeps True. On a NULL
                ' column, the same call writes False. Setting it False stores NULL whatever was
                ' there before.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.LEGeral)
                If value = False Then
                    SetColumnValue(Columns.LEGeral, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.LEGeral, False)
                End If
            End Set
        End Property

        <XmlAttribute("LEEspecifica")> _
        Public Property LEEspecifica As Boolean
            Get
                ' NULL reads back as False. LEEspecificaHasValue distinguishes a stored False from
                ' no value.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.LEEspecifica)
                If Not _Col.HasValue Then
                    Return False
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.LEEspecifica, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property LEEspecificaHasValue As Boolean
            Get
                ' True for a stored True or a stored False; False only when the column is NULL.
                Return Not GetColumnValue(Of Boolean?)(Columns.LEEspecifica) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to NULL. True fills in False only when the column is
                ' empty.
                Dim _Col = GetColumnValue(Of Boolean?)(Columns.LEEspecifica)
                If value = False Then
                    SetColumnValue(Columns.LEEspecifica, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.LEEspecifica, False)
                End If
            End Set
        End Property

        <XmlAttribute("Normal4Semestre")> _
        Public Property Normal4Semestre As Double
            Get
                ' Normal4Semestre, index 21, follows the same NULL-to-0 reading as the other
                ' semester columns.
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal4Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Normal4Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Normal4SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Normal4Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim _Col = GetColumnValue(Of Double?)(Columns.Normal4Semestre)
                If value = False Then
                    SetColumnValue(Columns.Normal4Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Normal4Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Desdobrado4Semestre")> _
        Public Property Desdobrado4Semestre As Double
            Get
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado4Semestre)
                If Not _Col.HasValue Then
                    Return 0
                Else
                    Return _Col.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Desdobrado4Semestre, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Desdobrado4SemestreHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Desdobrado4Semestre) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Like every HasValue setter here, it reads the current value first, so the True
                ' branch fills only an empty column.
                Dim _Col = GetColumnValue(Of Double?)(Columns.Desdobrado4Semestre)
                If value = False Then
                    SetColumnValue(Columns.Desdobrado4Semestre, Nothing)
                ElseIf value And _Col Is Nothing Then
                    SetColumnValue(Columns.Desdobrado4Semestre, 0)
                End If
            End Set
        End Property

#End Region

#Region "Foreign Keys"

#End Region

#Region "Shared Finders"

#End Region

#Region "Shared Insert and Update"

        ''' <summary>
        ''' Insert an instance of class into the database.
        ''' </summary>
        ''' <remarks>
        '''This method makes it easier to insert an instance using a strongly typed interface
        ''' </remarks>
        Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, _
ByVal varFk_Accao As Integer, _
ByVal varNomeExtenso As String, _
ByVal varOficial As Boolean, _
ByVal varTP As String, _
ByVal varNormalAprovado As Double, _
ByVal varDesdobradoAprovado As Double, _
ByVal varNormalInseridoProfissional As Double, _
ByVal varDesdobradoInseridoProfissional As Double, _
ByVal varNormal1Semestre As Double, _
ByVal varDesdobrado1Semestre As Double, _
ByVal varNormal2Semestre As Double, _
ByVal varDesdobrado2Semestre As Double, _
ByVal varTotalNormal As Double, _
ByVal varTotalDesd As Double, _
ByVal varFk_OfertaCurricular As Integer, _
ByVal varNormal3Semestre As Double, _
ByVal varDesdobrado3Semestre As Double, _
ByVal varLEGeral As Boolean, _
ByVal varLEEspecifica As Boolean, _
ByVal varNormal4Semestre As Double, _
ByVal varDesdobrado4Semestre As Double)
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' inserts a row. Pk_DisciplinaDaAccao is never assigned here because that column is
            ' auto-increment and its value comes from the database.
            Dim item As New DisciplinaDaAccao()

            ' Fk_Disciplina and Fk_Accao are the two not-nullable columns besides the key. Because
            ' the parameters are Integers, every inserted row carries a value for both.
            item.Fk_Disciplina = varFk_Disciplina

            item.Fk_Accao = varFk_Accao

            ' NomeExtenso and TP are the only reference-type parameters, so they are the only ones
            ' a caller can pass as Nothing. Each is handed to its String setter unchanged.
            item.NomeExtenso = varNomeExtenso

            item.Oficial = varOficial

            item.TP = varTP

            ' The typed setters always store a value. Insert therefore writes 0 or False into the
            ' nullable columns, never NULL. To save a NULL, use an instance and its ...HasValue
            ' properties.
            item.NormalAprovado = varNormalAprovado

            item.DesdobradoAprovado = varDesdobradoAprovado

            item.NormalInseridoProfissional = varNormalInseridoProfissional

            item.DesdobradoInseridoProfissional = varDesdobradoInseridoProfissional

            item.Normal1Semestre = varNormal1Semestre

            item.Desdobrado1Semestre = varDesdobrado1Semestre

            item.Normal2Semestre = varNormal2Semestre

            item.Desdobrado2Semestre = varDesdobrado2Semestre

            ' TotalNormal and TotalDesd are stored exactly as passed; nothing here adds up the
            ' semester columns. For example, Normal1Semestre 30 and Normal2Semestre 30 with
            ' varTotalNormal 0 save TotalNormal as 0.
            item.TotalNormal = varTotalNormal

            item.TotalDesd = varTotalDesd

            ' Example: passing 0 stores the key 0, so a row reloaded later reports
            ' Fk_OfertaCurricularHasValue True. Insert offers no way to leave this column NULL.
            item.Fk_OfertaCurricular = varFk_OfertaCurricular

            item.Normal3Semestre = varNormal3Semestre

            item.Desdobrado3Semestre = varDesdobrado3Semestre

            ' LEGeral and LEEspecifica are written as the given True or False, the same way
            ' Oficial is above.
            item.LEGeral = varLEGeral

            item.LEEspecifica = varLEEspecifica

            item.Normal4Semestre = varNormal4Semestre

            ' This is the last assignment. Only the key, which the database supplies, is left
            ' unset before Save.
            item.Desdobrado4Semestre = varDesdobrado4Semestre

            ' The saving user's name comes from the web request when an HttpContext exists, and
            ' from the thread principal otherwise. The same call therefore works from pages and
            ' from code running outside a request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Save runs an insert here because the parameterless constructor marked the record
                ' new. The name of the current request's user is the value handed to Save.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' When there is no current request, the thread principal supplies the name
                ' instead, so Insert does not depend on running inside a web page.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record in the database.
        ''' </summary>
        ''' <remarks>
        ''' This method makes it easier to update an instance using a strongly typed interface
        ''' </remarks>
        Public Shared Sub Update(ByVal varPk_DisciplinaDaAccao As Integer, _
ByVal varFk_Disciplina As Integer, _
ByVal varFk_Accao As Integer, _
ByVal varNomeExtenso As String, _
ByVal varOficial As Boolean, _
ByVal varTP As String, _
ByVal varNormalAprovado As Double, _
ByVal varDesdobradoAprovado As Double, _
ByVal varNormalInseridoProfissional As Double, _
ByVal varDesdobradoInseridoProfissional As Double, _
ByVal varNormal1Semestre As Double, _
ByVal varDesdobrado1Semestre As Double, _
ByVal varNormal2Semestre As Double, _
ByVal varDesdobrado2Semestre As Double, _
ByVal varTotalNormal As Double, _
ByVal varTotalDesd As Double, _
ByVal varFk_OfertaCurricular As Integer, _
ByVal varNormal3Semestre As Double, _
ByVal varDesdobrado3Semestre As Double, _
ByVal varLEGeral As Boolean, _
ByVal varLEEspecifica As Boolean, _
ByVal varNormal4Semestre As Double, _
ByVal varDesdobrado4Semestre As Double)
            ' Built with the parameterless constructor, so defaults are applied and the record
            ' starts out marked new. No row is loaded from the database before the columns are
            ' overwritten.
            Dim item As New DisciplinaDaAccao()

            ' The key is set on the fresh record so that Save knows which row to change. Unlike
            ' Insert, Update takes this value from the caller.
            item.Pk_DisciplinaDaAccao = varPk_DisciplinaDaAccao

            ' From here on, every column is assigned in the same order and from the same kinds of
            ' values as in Insert. A row written by Update therefore matches one written by Insert
            ' with the same arguments, apart from the key.
            item.Fk_Disciplina = varFk_Disciplina

            item.Fk_Accao = varFk_Accao

            item.NomeExtenso = varNomeExtenso

            item.Oficial = varOficial

            item.TP = varTP

            item.NormalAprovado = varNormalAprovado

            item.DesdobradoAprovado = varDesdobradoAprovado

            item.NormalInseridoProfissional = varNormalInseridoProfissional

            item.DesdobradoInseridoProfissional = varDesdobradoInseridoProfissional

            item.Normal1Semestre = varNormal1Semestre

            item.Desdobrado1Semestre = varDesdobrado1Semestre

            item.Normal2Semestre = varNormal2Semestre

            item.Desdobrado2Semestre = varDesdobrado2Semestre

            ' As in Insert, the totals are written as given and are not checked against the
            ' semester values.
            item.TotalNormal = varTotalNormal

            item.TotalDesd = varTotalDesd

            ' Passing 0 sets the key to 0 rather than clearing it. To store NULL, use an instance
            ' and set Fk_OfertaCurricularHasValue to False before saving.
            item.Fk_OfertaCurricular = varFk_OfertaCurricular

            item.Normal3Semestre = varNormal3Semestre

            item.Desdobrado3Semestre = varDesdobrado3Semestre

            item.LEGeral = varLEGeral

            item.LEEspecifica = varLEEspecifica

            item.Normal4Semestre = varNormal4Semestre

            ' This is the last column assignment. IsNew is cleared only after all columns have
            ' been set.
            item.Desdobrado4Semestre = varDesdobrado4Semestre

            ' The item is built fresh here, not loaded, so clearing IsNew is what makes Save write
            ' to the row keyed by varPk_DisciplinaDaAccao instead of inserting a new row. Every
            ' column is assigned from the arguments, so a caller cannot leave any column as it
            ' was. Nullable columns receive 0 or False, never NULL.
            item.IsNew = False
            ' The user name is found the same way as in Insert: the request user when there is an
            ' HttpContext, the thread principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Reading any of these accessors goes through Schema, so each one builds the schema on
        ''' first use, just as CreateQuery does.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DisciplinaDaAccaoColumn As TableSchema.TableColumn
            Get
                ' Each ...Column accessor picks its column by position. These indexes hold only
                ' while GetTableSchema adds the columns in exactly this order, from
                ' Pk_DisciplinaDaAccao at 0 to Desdobrado4Semestre at 22. Inserting or reordering
                ' one Add call there shifts every later index, and these accessors then return the
                ' wrong column with no error.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn As TableSchema.TableColumn
            Get
                ' Index 1, the second Add in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AccaoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NomeExtensoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property OficialColumn As TableSchema.TableColumn
            Get
                ' Index 4, Oficial, the first Boolean column.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TPColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NormalAprovadoColumn As TableSchema.TableColumn
            Get
                ' Index 6, the first of the Double columns.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DesdobradoAprovadoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NormalInseridoProfissionalColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property DesdobradoInseridoProfissionalColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Normal1SemestreColumn As TableSchema.TableColumn
            Get
                ' Index 10, where the semester columns begin.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Desdobrado1SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Normal2SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Desdobrado2SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property TotalNormalColumn As TableSchema.TableColumn
            Get
                ' Index 14; TotalDesdColumn follows at 15.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property TotalDesdColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_OfertaCurricularColumn As TableSchema.TableColumn
            Get
                ' Index 16, between TotalDesd and Normal3Semestre, as in GetTableSchema.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property Normal3SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property Desdobrado3SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property LEGeralColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property LEEspecificaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property Normal4SemestreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property Desdobrado4SemestreColumn As TableSchema.TableColumn
            Get
                ' Index 22 is the highest: Schema.Columns holds 23 entries, indexed 0 to 22.
                Return Schema.Columns(22)
            End Get
        End Property

        ''' <summary>
        ''' Groups the column-name strings as Shared fields, so code writes Columns.Fk_Accao instead
        ''' of a literal. This class reads them only through the type name.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            ''' <summary>
            ''' These strings are the keys every property passes to GetColumnValue and
            ''' SetColumnValue. Each must equal the ColumnName given in GetTableSchema.
            ''' </summary>
            Public Shared Pk_DisciplinaDaAccao As String = "Pk_DisciplinaDaAccao"
            Public Shared Fk_Disciplina As String = "Fk_Disciplina"
            Public Shared Fk_Accao As String = "Fk_Accao"
            Public Shared NomeExtenso As String = "NomeExtenso"
            Public Shared Oficial As String = "Oficial"
            Public Shared TP As String = "TP"
            Public Shared NormalAprovado As String = "NormalAprovado"
            Public Shared DesdobradoAprovado As String = "DesdobradoAprovado"
            Public Shared NormalInseridoProfissional As String = "NormalInseridoProfissional"
            Public Shared DesdobradoInseridoProfissional As String = "DesdobradoInseridoProfissional"
            Public Shared Normal1Semestre As String = "Normal1Semestre"
            Public Shared Desdobrado1Semestre As String = "Desdobrado1Semestre"
            Public Shared Normal2Semestre As String = "Normal2Semestre"
            Public Shared Desdobrado2Semestre As String = "Desdobrado2Semestre"
            Public Shared TotalNormal As String = "TotalNormal"
            Public Shared TotalDesd As String = "TotalDesd"
            ''' <summary>
            ''' Fk_OfertaCurricular sits between TotalDesd and Normal3Semestre here, the same
            ''' position it has in GetTableSchema. The list mirrors declaration order, but lookups
            ''' by these strings work by name and do not depend on order; only the ...Column
            ''' accessors depend on position.
            ''' </summary>
            Public Shared Fk_OfertaCurricular As String = "Fk_OfertaCurricular"
            Public Shared Normal3Semestre As String = "Normal3Semestre"
            Public Shared Desdobrado3Semestre As String = "Desdobrado3Semestre"
            Public Shared LEGeral As String = "LEGeral"
            Public Shared LEEspecifica As String = "LEEspecifica"
            Public Shared Normal4Semestre As String = "Normal4Semestre"
            Public Shared Desdobrado4Semestre As String = "Desdobrado4Semestre"
        End Structure

#End Region

    End Class
End Namespace
