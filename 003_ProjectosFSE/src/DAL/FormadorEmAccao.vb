Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for dbo.FormadorEmAccao, read through ProjectosFseProvider. Each row pairs an
''' Fk_Formador with an Fk_Accao and carries nullable Double hour counts for Sala and FCT in four
''' semesters, plus TotalSala and TotalFCT. Every hours column has a Double property that reads null
''' as 0, and a ...HasValue companion that tells null apart from a stored 0 and can clear or seed
''' the column.
''' </summary>
<Serializable()> _
Public Class FormadorEmAccao
    Inherits ActiveRecord(Of FormadorEmAccao)
    ''' <summary>
    ''' Creates a new unsaved pairing: the schema is built first, then SetDefaults runs, then
    ''' MarkNew makes Save insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. True forces the database defaults into the columns; False leaves them as
    ''' the base class sets them. The record is marked new in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' The single place where per-column defaults are applied. The default, key and column
    ''' constructors all share it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the pairing row whose Pk_FormadorEmAccao equals keyID, after defaults are applied.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column. For example, (Columns.Fk_Accao, 5) loads by that Fk_Accao value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before defaults or loading touch
    ''' any column.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on demand, so CreateQuery and the ...Column accessors work without
    ''' creating an instance.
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
        ' One-time build. The order of the Columns.Add calls here fixes the indexes 0 to 12 used
        ' by the ...Column accessors.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("FormadorEmAccao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkFormadorEmAccao As New TableSchema.TableColumn(schema)
            colvarPkFormadorEmAccao.ColumnName = "Pk_FormadorEmAccao"
            colvarPkFormadorEmAccao.DataType = DbType.Int32
            colvarPkFormadorEmAccao.MaxLength = 0
            ' Identity key filled in by the database. Insert never sets it, and Update needs it to
            ' find the row.
            colvarPkFormadorEmAccao.AutoIncrement = True
            colvarPkFormadorEmAccao.IsNullable = False
            colvarPkFormadorEmAccao.IsPrimaryKey = True
            colvarPkFormadorEmAccao.IsForeignKey = False
            colvarPkFormadorEmAccao.IsReadOnly = False
            schema.Columns.Add(colvarPkFormadorEmAccao)

            ' Fk_Formador and Fk_Accao are required integers but are declared with IsForeignKey
            ' False, so this schema records no relation for either.
            Dim colvarFkFormador As New TableSchema.TableColumn(schema)
            colvarFkFormador.ColumnName = "Fk_Formador"
            colvarFkFormador.DataType = DbType.Int32
            colvarFkFormador.MaxLength = 0
            colvarFkFormador.AutoIncrement = False
            colvarFkFormador.IsNullable = False
            colvarFkFormador.IsPrimaryKey = False
            colvarFkFormador.IsForeignKey = False
            colvarFkFormador.IsReadOnly = False
            schema.Columns.Add(colvarFkFormador)

            Dim colvarFkAccao As New TableSchema.TableColumn(schema)
            colvarFkAccao.ColumnName = "Fk_Accao"
            colvarFkAccao.DataType = DbType.Int32
            colvarFkAccao.MaxLength = 0
            colvarFkAccao.AutoIncrement = False
            colvarFkAccao.IsNullable = False
            colvarFkAccao.IsPrimaryKey = False
            colvarFkAccao.IsForeignKey = False
            colvarFkAccao.IsReadOnly = False
            schema.Columns.Add(colvarFkAccao)

            Dim colvarHorasSala1Semestre As New TableSchema.TableColumn(schema)
            colvarHorasSala1Semestre.ColumnName = "HorasSala1Semestre"
            colvarHorasSala1Semestre.DataType = DbType.Double
            colvarHorasSala1Semestre.MaxLength = 0
            colvarHorasSala1Semestre.AutoIncrement = False
            ' From here on every hours column is a nullable Double. Null means nothing is stored,
            ' and the Double properties read it back as 0.
            colvarHorasSala1Semestre.IsNullable = True
            colvarHorasSala1Semestre.IsPrimaryKey = False
            colvarHorasSala1Semestre.IsForeignKey = False
            colvarHorasSala1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala1Semestre)

            Dim colvarHorasFCT1Semestre As New TableSchema.TableColumn(schema)
            colvarHorasFCT1Semestre.ColumnName = "HorasFCT1Semestre"
            colvarHorasFCT1Semestre.DataType = DbType.Double
            colvarHorasFCT1Semestre.MaxLength = 0
            colvarHorasFCT1Semestre.AutoIncrement = False
            colvarHorasFCT1Semestre.IsNullable = True
            colvarHorasFCT1Semestre.IsPrimaryKey = False
            colvarHorasFCT1Semestre.IsForeignKey = False
            colvarHorasFCT1Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT1Semestre)

            Dim colvarHorasSala2Semestre As New TableSchema.TableColumn(schema)
            colvarHorasSala2Semestre.ColumnName = "HorasSala2Semestre"
            colvarHorasSala2Semestre.DataType = DbType.Double
            colvarHorasSala2Semestre.MaxLength = 0
            colvarHorasSala2Semestre.AutoIncrement = False
            colvarHorasSala2Semestre.IsNullable = True
            colvarHorasSala2Semestre.IsPrimaryKey = False
            colvarHorasSala2Semestre.IsForeignKey = False
            colvarHorasSala2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala2Semestre)

            Dim colvarHorasFCT2Semestre As New TableSchema.TableColumn(schema)
            colvarHorasFCT2Semestre.ColumnName = "HorasFCT2Semestre"
            colvarHorasFCT2Semestre.DataType = DbType.Double
            colvarHorasFCT2Semestre.MaxLength = 0
            colvarHorasFCT2Semestre.AutoIncrement = False
            colvarHorasFCT2Semestre.IsNullable = True
            colvarHorasFCT2Semestre.IsPrimaryKey = False
            colvarHorasFCT2Semestre.IsForeignKey = False
            colvarHorasFCT2Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT2Semestre)

            ' TotalSala and TotalFCT are stored columns placed between semester 2 and semester 3.
            ' Nothing in this class computes them from the semester values.
            Dim colvarTotalSala As New TableSchema.TableColumn(schema)
            colvarTotalSala.ColumnName = "TotalSala"
            colvarTotalSala.DataType = DbType.Double
            colvarTotalSala.MaxLength = 0
            colvarTotalSala.AutoIncrement = False
            colvarTotalSala.IsNullable = True
            colvarTotalSala.IsPrimaryKey = False
            colvarTotalSala.IsForeignKey = False
            colvarTotalSala.IsReadOnly = False
            schema.Columns.Add(colvarTotalSala)

            Dim colvarTotalFCT As New TableSchema.TableColumn(schema)
            colvarTotalFCT.ColumnName = "TotalFCT"
            colvarTotalFCT.DataType = DbType.Double
            colvarTotalFCT.MaxLength = 0
            colvarTotalFCT.AutoIncrement = False
            colvarTotalFCT.IsNullable = True
            colvarTotalFCT.IsPrimaryKey = False
            colvarTotalFCT.IsForeignKey = False
            colvarTotalFCT.IsReadOnly = False
            schema.Columns.Add(colvarTotalFCT)

            ' The semester 3 and 4 columns come after the two totals, so they take indexes 9 to
            ' 12.
            Dim colvarHorasSala3Semestre As New TableSchema.TableColumn(schema)
            colvarHorasSala3Semestre.ColumnName = "HorasSala3Semestre"
            colvarHorasSala3Semestre.DataType = DbType.Double
            colvarHorasSala3Semestre.MaxLength = 0
            colvarHorasSala3Semestre.AutoIncrement = False
            colvarHorasSala3Semestre.IsNullable = True
            colvarHorasSala3Semestre.IsPrimaryKey = False
            colvarHorasSala3Semestre.IsForeignKey = False
            colvarHorasSala3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala3Semestre)

            Dim colvarHorasFCT3Semestre As New TableSchema.TableColumn(schema)
            colvarHorasFCT3Semestre.ColumnName = "HorasFCT3Semestre"
            colvarHorasFCT3Semestre.DataType = DbType.Double
            colvarHorasFCT3Semestre.MaxLength = 0
            colvarHorasFCT3Semestre.AutoIncrement = False
            colvarHorasFCT3Semestre.IsNullable = True
            colvarHorasFCT3Semestre.IsPrimaryKey = False
            colvarHorasFCT3Semestre.IsForeignKey = False
            colvarHorasFCT3Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT3Semestre)

            Dim colvarHorasSala4Semestre As New TableSchema.TableColumn(schema)
            colvarHorasSala4Semestre.ColumnName = "HorasSala4Semestre"
            colvarHorasSala4Semestre.DataType = DbType.Double
            colvarHorasSala4Semestre.MaxLength = 0
            colvarHorasSala4Semestre.AutoIncrement = False
            colvarHorasSala4Semestre.IsNullable = True
            colvarHorasSala4Semestre.IsPrimaryKey = False
            colvarHorasSala4Semestre.IsForeignKey = False
            colvarHorasSala4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasSala4Semestre)

            Dim colvarHorasFCT4Semestre As New TableSchema.TableColumn(schema)
            colvarHorasFCT4Semestre.ColumnName = "HorasFCT4Semestre"
            colvarHorasFCT4Semestre.DataType = DbType.Double
            colvarHorasFCT4Semestre.MaxLength = 0
            colvarHorasFCT4Semestre.AutoIncrement = False
            colvarHorasFCT4Semestre.IsNullable = True
            colvarHorasFCT4Semestre.IsPrimaryKey = False
            colvarHorasFCT4Semestre.IsForeignKey = False
            colvarHorasFCT4Semestre.IsReadOnly = False
            schema.Columns.Add(colvarHorasFCT4Semestre)

            ' Kept as the shared schema returned by Schema.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("FormadorEmAccao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic Query over this table, for example to select the rows for one Fk_Accao.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' The key and both Fk properties are plain Integer because their columns are not nullable, so
    ''' they have no HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_FormadorEmAccao")> _
    Public Property Pk_FormadorEmAccao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FormadorEmAccao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FormadorEmAccao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Formador")> _
    Public Property Fk_Formador() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Formador)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Formador, value)
        End Set
    End Property

    <XmlAttribute("Fk_Accao")> _
    Public Property Fk_Accao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Accao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Accao, value)
        End Set
    End Property

    ''' <summary>
    ''' Null-to-zero read: a null column returns 0, so an unrecorded semester reads the same as a
    ''' stored 0. Test HorasSala1SemestreHasValue to tell the two apart.
    ''' </summary>
    <XmlAttribute("HorasSala1Semestre")> _
    Public Property HorasSala1Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala1Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter takes a Double, so it stores a number. Clearing the column to null goes
            ' through HorasSala1SemestreHasValue = False.
            SetColumnValue(Columns.HorasSala1Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of the XML, where only the column attributes appear.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSala1SemestreHasValue As Boolean
        Get
            ' True exactly when the column holds a value, including a stored 0.
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala1Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setter rules: False stores null. True on a null column stores 0. True on a column
            ' already holding, say, 12.5 leaves 12.5 untouched.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala1Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasSala1Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                ' Seeds 0 only when the column is null, so setting HasValue to True never
                ' overwrites an existing count.
                SetColumnValue(Columns.HorasSala1Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 1 FCT hours, with the same pattern as HorasSala1Semestre: null reads as 0, and the
    ''' Double setter stores a number.
    ''' </summary>
    <XmlAttribute("HorasFCT1Semestre")> _
    Public Property HorasFCT1Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT1Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT1Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion of HorasFCT1Semestre. Reading tells null apart from 0; writing False clears the
    ''' column, and writing True seeds 0 only if it was null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasFCT1SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT1Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT1Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasFCT1Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasFCT1Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 2 Sala hours; a null column reads as 0, so check HorasSala2SemestreHasValue when
    ''' the difference matters.
    ''' </summary>
    <XmlAttribute("HorasSala2Semestre")> _
    Public Property HorasSala2Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala2Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSala2Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 2 Sala hours. False stores null, and True turns a null into
    ''' 0 but keeps any existing number.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSala2SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala2Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala2Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasSala2Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasSala2Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 2 FCT hours, read with null mapped to 0.
    ''' </summary>
    <XmlAttribute("HorasFCT2Semestre")> _
    Public Property HorasFCT2Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT2Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT2Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 2 FCT hours, following the same clear-or-seed rules as the
    ''' others.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasFCT2SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT2Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT2Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasFCT2Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasFCT2Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' TotalSala is only ever set by callers, so changing a semester value leaves it as it was. For
    ''' example, after HorasSala1Semestre = 10 and HorasSala2Semestre = 15, TotalSala still reads
    ''' its old value unless it is also set to 25.
    ''' </summary>
    <XmlAttribute("TotalSala")> _
    Public Property TotalSala() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalSala)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalSala, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether TotalSala is stored. False clears it to null, and True on a null total
    ''' stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalSalaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalSala).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalSala)
            If (Not value) Then
                SetColumnValue(Columns.TotalSala, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.TotalSala, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' TotalFCT works the same way as TotalSala: it is stored as given and not derived from the FCT
    ''' semester columns.
    ''' </summary>
    <XmlAttribute("TotalFCT")> _
    Public Property TotalFCT() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalFCT)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TotalFCT, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for TotalFCT; a cleared total reads as 0 through TotalFCT.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalFCTHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalFCT).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalFCT)
            If (Not value) Then
                SetColumnValue(Columns.TotalFCT, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.TotalFCT, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 3 Sala hours; this column sits at index 9, after the totals.
    ''' </summary>
    <XmlAttribute("HorasSala3Semestre")> _
    Public Property HorasSala3Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala3Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSala3Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 3 Sala hours, with the same rules as the earlier semesters.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSala3SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala3Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala3Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasSala3Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasSala3Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 3 FCT hours at index 10; null reads as 0.
    ''' </summary>
    <XmlAttribute("HorasFCT3Semestre")> _
    Public Property HorasFCT3Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT3Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT3Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 3 FCT hours.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasFCT3SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT3Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT3Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasFCT3Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasFCT3Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 4 Sala hours at index 11; null reads as 0.
    ''' </summary>
    <XmlAttribute("HorasSala4Semestre")> _
    Public Property HorasSala4Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala4Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSala4Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 4 Sala hours; False clears it, True seeds 0 only when null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSala4SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala4Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSala4Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasSala4Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasSala4Semestre, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Semester 4 FCT hours, the last column at index 12.
    ''' </summary>
    <XmlAttribute("HorasFCT4Semestre")> _
    Public Property HorasFCT4Semestre() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT4Semestre)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasFCT4Semestre, value)
        End Set
    End Property

    ''' <summary>
    ''' HasValue companion for semester 4 FCT hours.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasFCT4SemestreHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT4Semestre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasFCT4Semestre)
            If (Not value) Then
                SetColumnValue(Columns.HorasFCT4Semestre, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasFCT4Semestre, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts a pairing with every hours column filled. The arguments are Double, so none of the
    ''' nullable columns can end up null through this method. To leave a semester unrecorded, insert
    ''' through an instance and set its ...HasValue to False before saving.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formador As Integer, ByVal varFk_Accao As Integer, ByVal varHorasSala1Semestre As Double, ByVal varHorasFCT1Semestre As Double, ByVal varHorasSala2Semestre As Double, ByVal varHorasFCT2Semestre As Double, ByVal varTotalSala As Double, ByVal varTotalFCT As Double, ByVal varHorasSala3Semestre As Double, ByVal varHorasFCT3Semestre As Double, ByVal varHorasSala4Semestre As Double, ByVal varHorasFCT4Semestre As Double)
        Dim item As New FormadorEmAccao()

        item.Fk_Formador = varFk_Formador

        item.Fk_Accao = varFk_Accao

        item.HorasSala1Semestre = varHorasSala1Semestre

        item.HorasFCT1Semestre = varHorasFCT1Semestre

        item.HorasSala2Semestre = varHorasSala2Semestre

        item.HorasFCT2Semestre = varHorasFCT2Semestre

        ' The totals are stored exactly as passed; Insert does not add up the semester arguments.
        item.TotalSala = varTotalSala

        item.TotalFCT = varTotalFCT

        item.HorasSala3Semestre = varHorasSala3Semestre

        item.HorasFCT3Semestre = varHorasFCT3Semestre

        item.HorasSala4Semestre = varHorasSala4Semestre

        item.HorasFCT4Semestre = varHorasFCT4Semestre

        ' Save receives the web request user's name when running inside a request, and the thread
        ' principal's name otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites all twelve value columns of the row with this key without loading it. Any semester
    ''' not being changed must be passed with its current value, and a null column becomes a number
    ''' after this call.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FormadorEmAccao As Integer, ByVal varFk_Formador As Integer, ByVal varFk_Accao As Integer, ByVal varHorasSala1Semestre As Double, ByVal varHorasFCT1Semestre As Double, ByVal varHorasSala2Semestre As Double, ByVal varHorasFCT2Semestre As Double, ByVal varTotalSala As Double, ByVal varTotalFCT As Double, ByVal varHorasSala3Semestre As Double, ByVal varHorasFCT3Semestre As Double, ByVal varHorasSala4Semestre As Double, ByVal varHorasFCT4Semestre As Double)
        Dim item As New FormadorEmAccao()

        ' The key picks the row that the update targets.
        item.Pk_FormadorEmAccao = varPk_FormadorEmAccao

        item.Fk_Formador = varFk_Formador

        item.Fk_Accao = varFk_Accao

        item.HorasSala1Semestre = varHorasSala1Semestre

        item.HorasFCT1Semestre = varHorasFCT1Semestre

        item.HorasSala2Semestre = varHorasSala2Semestre

        item.HorasFCT2Semestre = varHorasFCT2Semestre

        item.TotalSala = varTotalSala

        item.TotalFCT = varTotalFCT

        item.HorasSala3Semestre = varHorasSala3Semestre

        item.HorasFCT3Semestre = varHorasFCT3Semestre

        item.HorasSala4Semestre = varHorasSala4Semestre

        item.HorasFCT4Semestre = varHorasFCT4Semestre

        ' With IsNew False, Save issues an update by key rather than an insert.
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
    ''' Positional accessors: 0 key, 1 Fk_Formador, 2 Fk_Accao, 3 to 6 for semesters 1 and 2 (Sala,
    ''' FCT, Sala, FCT), 7 TotalSala, 8 TotalFCT, 9 to 12 for semesters 3 and 4. Reordering the Adds
    ''' in GetTableSchema would shift all of them.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FormadorEmAccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormadorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala1SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT1SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala2SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT2SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7, because the totals sit between semester 2 and semester 3.
    ''' </summary>
    Public Shared ReadOnly Property TotalSalaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TotalFCTColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9: semester 3 starts after the two totals at 7 and 8.
    ''' </summary>
    Public Shared ReadOnly Property HorasSala3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT3SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSala4SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property HorasFCT4SemestreColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Column name strings used by the properties and the loaders. The field x exists only because
    ''' a VB structure needs an instance member.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_FormadorEmAccao As String = "Pk_FormadorEmAccao"
        Public Shared Fk_Formador As String = "Fk_Formador"
        Public Shared Fk_Accao As String = "Fk_Accao"
        Public Shared HorasSala1Semestre As String = "HorasSala1Semestre"
        Public Shared HorasFCT1Semestre As String = "HorasFCT1Semestre"
        Public Shared HorasSala2Semestre As String = "HorasSala2Semestre"
        Public Shared HorasFCT2Semestre As String = "HorasFCT2Semestre"
        Public Shared TotalSala As String = "TotalSala"
        Public Shared TotalFCT As String = "TotalFCT"
        Public Shared HorasSala3Semestre As String = "HorasSala3Semestre"
        Public Shared HorasFCT3Semestre As String = "HorasFCT3Semestre"
        Public Shared HorasSala4Semestre As String = "HorasSala4Semestre"
        Public Shared HorasFCT4Semestre As String = "HorasFCT4Semestre"
    End Structure

#End Region

End Class
End Namespace
