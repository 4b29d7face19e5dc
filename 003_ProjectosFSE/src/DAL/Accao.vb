' Maps rows of the dbo.Accao table, reached through the data provider registered as
' ProjectosFseProvider, onto an active-record object with one typed property per column. Every
' constructor first builds the table schema once through SetSQLProps, then applies defaults, loads
' a row by key, or loads a row by one column value. Property getters and setters read and write
' values by the names held in the Columns structure, while the shared XxxColumn accessors fetch
' schema columns by position, so the order in which GetTableSchema adds columns is state the rest
' of the class depends on. Each nullable column comes as a pair: a value property that reports 0
' or 1 January 1900 for null, and a HasValue property that reads or sets the null state. The
' shared Insert and Update methods fill a fresh instance from a full argument list and save it
' under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
<Serializable()> _
Public Class Accao
    Inherits ActiveRecord(Of Accao)
    ''' <summary>
    ''' Parameterless constructor used by Insert and Update: the schema is built before SetDefaults
    ''' runs, and MarkNew flags the instance as a row not yet in the table.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, because this constructor
    ''' never calls InitSetDefaults the way the parameterless one does; either way the instance is
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper used by three of the four constructors; the Boolean constructor skips it and
    ''' calls ForceDefaults instead.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set before LoadByKey runs, and unlike the first two constructors this one does
    ''' not call MarkNew, leaving the new or existing state to the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is expected to be one of the strings in the Columns structure so that it matches
    ''' a column name declared in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any default, load or
    ''' column access touches it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily builds the schema when BaseSchema is still Nothing, which lets shared callers such as
    ''' CreateQuery and the XxxColumn accessors work before any instance has been constructed.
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
    ''' Runs its body only while IsSchemaInitialized is False, so repeated calls from every
    ''' constructor cost one check after the first build.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Accao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkAccao As New TableSchema.TableColumn(schema)
            colvarPkAccao.ColumnName = "Pk_Accao"
            colvarPkAccao.DataType = DbType.Int32
            colvarPkAccao.MaxLength = 0
            ' Marked auto-increment, so the database assigns the key; Insert never sets Pk_Accao,
            ' and only Update supplies it.
            colvarPkAccao.AutoIncrement = True
            colvarPkAccao.IsNullable = False
            colvarPkAccao.IsPrimaryKey = True
            colvarPkAccao.IsForeignKey = False
            colvarPkAccao.IsReadOnly = False
            schema.Columns.Add(colvarPkAccao)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            ' Fk_Projecto, NumeroAccao, NumeroCurso, Designacao and DesignacaoTurma are declared
            ' not nullable, which is why their properties read plain Integer or String without a
            ' HasValue companion.
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarNumeroAccao As New TableSchema.TableColumn(schema)
            colvarNumeroAccao.ColumnName = "NumeroAccao"
            colvarNumeroAccao.DataType = DbType.Int32
            colvarNumeroAccao.MaxLength = 0
            colvarNumeroAccao.AutoIncrement = False
            colvarNumeroAccao.IsNullable = False
            colvarNumeroAccao.IsPrimaryKey = False
            colvarNumeroAccao.IsForeignKey = False
            colvarNumeroAccao.IsReadOnly = False
            schema.Columns.Add(colvarNumeroAccao)

            Dim colvarNumeroCurso As New TableSchema.TableColumn(schema)
            colvarNumeroCurso.ColumnName = "NumeroCurso"
            colvarNumeroCurso.DataType = DbType.Int32
            colvarNumeroCurso.MaxLength = 0
            colvarNumeroCurso.AutoIncrement = False
            colvarNumeroCurso.IsNullable = False
            colvarNumeroCurso.IsPrimaryKey = False
            colvarNumeroCurso.IsForeignKey = False
            colvarNumeroCurso.IsReadOnly = False
            schema.Columns.Add(colvarNumeroCurso)

            Dim colvarDesignacao As New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            ' AnsiString is the DbType for non-Unicode text; the 300 recorded here is the column's
            ' declared length, and the Designacao setter passes values through without checking
            ' it.
            colvarDesignacao.DataType = DbType.AnsiString
            colvarDesignacao.MaxLength = 300
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = False
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarDesignacaoTurma As New TableSchema.TableColumn(schema)
            colvarDesignacaoTurma.ColumnName = "DesignacaoTurma"
            colvarDesignacaoTurma.DataType = DbType.AnsiString
            ' Declared length 200 for DesignacaoTurma; as with Designacao, no length check happens
            ' in the setter.
            colvarDesignacaoTurma.MaxLength = 200
            colvarDesignacaoTurma.AutoIncrement = False
            colvarDesignacaoTurma.IsNullable = False
            colvarDesignacaoTurma.IsPrimaryKey = False
            colvarDesignacaoTurma.IsForeignKey = False
            colvarDesignacaoTurma.IsReadOnly = False
            schema.Columns.Add(colvarDesignacaoTurma)

            Dim colvarFkTurma As New TableSchema.TableColumn(schema)
            colvarFkTurma.ColumnName = "Fk_Turma"
            colvarFkTurma.DataType = DbType.Int32
            colvarFkTurma.MaxLength = 0
            colvarFkTurma.AutoIncrement = False
            ' First nullable column; every column from here to DataFimCiclo is nullable and gets a
            ' value property plus a HasValue property further down.
            colvarFkTurma.IsNullable = True
            colvarFkTurma.IsPrimaryKey = False
            colvarFkTurma.IsForeignKey = False
            colvarFkTurma.IsReadOnly = False
            schema.Columns.Add(colvarFkTurma)

            Dim colvarNumeroAlunosEmCandidatura As New TableSchema.TableColumn(schema)
            colvarNumeroAlunosEmCandidatura.ColumnName = "NumeroAlunosEmCandidatura"
            colvarNumeroAlunosEmCandidatura.DataType = DbType.Int32
            colvarNumeroAlunosEmCandidatura.MaxLength = 0
            colvarNumeroAlunosEmCandidatura.AutoIncrement = False
            ' Nullable Int32 column; its getter reports null as 0, so
            ' NumeroAlunosEmCandidaturaHasValue is the only way to tell an empty value from a
            ' stored zero.
            colvarNumeroAlunosEmCandidatura.IsNullable = True
            colvarNumeroAlunosEmCandidatura.IsPrimaryKey = False
            colvarNumeroAlunosEmCandidatura.IsForeignKey = False
            colvarNumeroAlunosEmCandidatura.IsReadOnly = False
            schema.Columns.Add(colvarNumeroAlunosEmCandidatura)

            Dim colvarHorasEmCandidatura As New TableSchema.TableColumn(schema)
            colvarHorasEmCandidatura.ColumnName = "HorasEmCandidatura"
            colvarHorasEmCandidatura.DataType = DbType.Int32
            colvarHorasEmCandidatura.MaxLength = 0
            colvarHorasEmCandidatura.AutoIncrement = False
            colvarHorasEmCandidatura.IsNullable = True
            colvarHorasEmCandidatura.IsPrimaryKey = False
            colvarHorasEmCandidatura.IsForeignKey = False
            colvarHorasEmCandidatura.IsReadOnly = False
            schema.Columns.Add(colvarHorasEmCandidatura)

            Dim colvarVolumeEmCandidatura As New TableSchema.TableColumn(schema)
            colvarVolumeEmCandidatura.ColumnName = "VolumeEmCandidatura"
            colvarVolumeEmCandidatura.DataType = DbType.Int32
            colvarVolumeEmCandidatura.MaxLength = 0
            colvarVolumeEmCandidatura.AutoIncrement = False
            colvarVolumeEmCandidatura.IsNullable = True
            colvarVolumeEmCandidatura.IsPrimaryKey = False
            colvarVolumeEmCandidatura.IsForeignKey = False
            colvarVolumeEmCandidatura.IsReadOnly = False
            schema.Columns.Add(colvarVolumeEmCandidatura)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            ' Ano is stored as a plain Int32 rather than a date type, and like the other nullable
            ' integers it reads back as 0 when null.
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarNumeroAlunosRealizado As New TableSchema.TableColumn(schema)
            colvarNumeroAlunosRealizado.ColumnName = "NumeroAlunosRealizado"
            colvarNumeroAlunosRealizado.DataType = DbType.Int32
            colvarNumeroAlunosRealizado.MaxLength = 0
            colvarNumeroAlunosRealizado.AutoIncrement = False
            colvarNumeroAlunosRealizado.IsNullable = True
            colvarNumeroAlunosRealizado.IsPrimaryKey = False
            colvarNumeroAlunosRealizado.IsForeignKey = False
            colvarNumeroAlunosRealizado.IsReadOnly = False
            schema.Columns.Add(colvarNumeroAlunosRealizado)

            Dim colvarHorasRealizado As New TableSchema.TableColumn(schema)
            colvarHorasRealizado.ColumnName = "HorasRealizado"
            colvarHorasRealizado.DataType = DbType.Int32
            colvarHorasRealizado.MaxLength = 0
            colvarHorasRealizado.AutoIncrement = False
            colvarHorasRealizado.IsNullable = True
            colvarHorasRealizado.IsPrimaryKey = False
            colvarHorasRealizado.IsForeignKey = False
            colvarHorasRealizado.IsReadOnly = False
            schema.Columns.Add(colvarHorasRealizado)

            Dim colvarVolumeRealizado As New TableSchema.TableColumn(schema)
            colvarVolumeRealizado.ColumnName = "VolumeRealizado"
            colvarVolumeRealizado.DataType = DbType.Int32
            colvarVolumeRealizado.MaxLength = 0
            colvarVolumeRealizado.AutoIncrement = False
            colvarVolumeRealizado.IsNullable = True
            colvarVolumeRealizado.IsPrimaryKey = False
            colvarVolumeRealizado.IsForeignKey = False
            colvarVolumeRealizado.IsReadOnly = False
            schema.Columns.Add(colvarVolumeRealizado)

            Dim colvarInicio As New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            ' First of four nullable DateTime columns; their getters report null as 1 January 1900
            ' rather than DateTime.MinValue.
            colvarInicio.DataType = DbType.DateTime
            colvarInicio.MaxLength = 0
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = True
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schema.Columns.Add(colvarInicio)

            Dim colvarFim As New TableSchema.TableColumn(schema)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.DateTime
            colvarFim.MaxLength = 0
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = True
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schema.Columns.Add(colvarFim)

            Dim colvarDataInicioCiclo As New TableSchema.TableColumn(schema)
            colvarDataInicioCiclo.ColumnName = "DataInicioCiclo"
            colvarDataInicioCiclo.DataType = DbType.DateTime
            colvarDataInicioCiclo.MaxLength = 0
            colvarDataInicioCiclo.AutoIncrement = False
            colvarDataInicioCiclo.IsNullable = True
            colvarDataInicioCiclo.IsPrimaryKey = False
            colvarDataInicioCiclo.IsForeignKey = False
            colvarDataInicioCiclo.IsReadOnly = False
            schema.Columns.Add(colvarDataInicioCiclo)

            Dim colvarDataFimCiclo As New TableSchema.TableColumn(schema)
            colvarDataFimCiclo.ColumnName = "DataFimCiclo"
            colvarDataFimCiclo.DataType = DbType.DateTime
            colvarDataFimCiclo.MaxLength = 0
            colvarDataFimCiclo.AutoIncrement = False
            colvarDataFimCiclo.IsNullable = True
            colvarDataFimCiclo.IsPrimaryKey = False
            colvarDataFimCiclo.IsForeignKey = False
            colvarDataFimCiclo.IsReadOnly = False
            schema.Columns.Add(colvarDataFimCiclo)

            ' The Schema property tests this field, so once it is assigned Schema stops calling
            ' SetSQLProps; it is set before registration so the provider receives a completed
            ' table description.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("Accao", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Goes through the Schema property rather than BaseSchema, so the schema is built on demand;
    ''' each call returns a new Query.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' XmlAttribute names match the column names, so XML serialization writes each column as an
    ''' attribute of the same name.
    ''' </summary>
    <XmlAttribute("Pk_Accao")> _
    Public Property Pk_Accao() As Integer
        Get
            ' Values are read through the shared Columns string rather than by position, so this
            ' property keeps working if the column order changes.
            Return GetColumnValue(Of Integer)(Columns.Pk_Accao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Accao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            ' Non-nullable Integer column read directly as Integer with no null handling, matching
            ' IsNullable = False in the schema.
            Return GetColumnValue(Of Integer)(Columns.Fk_Projecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    <XmlAttribute("NumeroAccao")> _
    Public Property NumeroAccao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumeroAccao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroAccao, value)
        End Set
    End Property

    <XmlAttribute("NumeroCurso")> _
    Public Property NumeroCurso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.NumeroCurso)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroCurso, value)
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            ' Read as String; the schema declares this column not nullable, but nothing here stops
            ' Nothing from being assigned through the setter.
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("DesignacaoTurma")> _
    Public Property DesignacaoTurma() As String
        Get
            ' Same plain String access as Designacao, against the 200-length DesignacaoTurma
            ' column.
            Return GetColumnValue(Of String)(Columns.DesignacaoTurma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DesignacaoTurma, value)
        End Set
    End Property

    ''' <summary>
    ''' Null-to-default pattern shared by every nullable column below: the value is read as
    ''' Nullable(Of Integer) and null is reported as 0, so a row with Fk_Turma null and a row with
    ''' Fk_Turma 0 both read 0 here.
    ''' </summary>
    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            ' Reading as Nullable keeps the null state visible for the HasValue test; reading
            ' directly as Integer would leave no way to detect it.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a non-null value; to store null, set Fk_TurmaHasValue to
            ' False instead.
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this out of serialized XML, so the XML carries only the Fk_Turma attribute
    ''' and a null Fk_Turma is written as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False always stores null. Setting True stores 0 only when the column is
            ' currently null; for example, True on a null column stores 0, while True on a column
            ' holding 7 leaves 7 in place.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                ' After this step Fk_Turma still reads 0, exactly as it did while null, but
                ' Fk_TurmaHasValue now reads True because a real 0 is stored.
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern as Fk_Turma, backed by the NumeroAlunosEmCandidatura column.
    ''' </summary>
    <XmlAttribute("NumeroAlunosEmCandidatura")> _
    Public Property NumeroAlunosEmCandidatura() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosEmCandidatura)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroAlunosEmCandidatura, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroAlunosEmCandidaturaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosEmCandidatura).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as Fk_TurmaHasValue: False stores null, and True replaces only a null with
            ' 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosEmCandidatura)
            If (Not value) Then
                SetColumnValue(Columns.NumeroAlunosEmCandidatura, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumeroAlunosEmCandidatura, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern, backed by the HorasEmCandidatura column.
    ''' </summary>
    <XmlAttribute("HorasEmCandidatura")> _
    Public Property HorasEmCandidatura() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasEmCandidatura)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.HorasEmCandidatura, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasEmCandidaturaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasEmCandidatura).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0 and leaves any existing
            ' number unchanged.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasEmCandidatura)
            If (Not value) Then
                SetColumnValue(Columns.HorasEmCandidatura, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasEmCandidatura, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern, backed by the VolumeEmCandidatura column.
    ''' </summary>
    <XmlAttribute("VolumeEmCandidatura")> _
    Public Property VolumeEmCandidatura() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeEmCandidatura)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.VolumeEmCandidatura, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property VolumeEmCandidaturaHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeEmCandidatura).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeEmCandidatura)
            If (Not value) Then
                SetColumnValue(Columns.VolumeEmCandidatura, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.VolumeEmCandidatura, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null is reported as 0, so a missing Ano can only be told apart from a stored 0 through
    ''' AnoHasValue.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            If (Not value) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern, backed by the NumeroAlunosRealizado column.
    ''' </summary>
    <XmlAttribute("NumeroAlunosRealizado")> _
    Public Property NumeroAlunosRealizado() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosRealizado)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroAlunosRealizado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroAlunosRealizadoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosRealizado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroAlunosRealizado)
            If (Not value) Then
                SetColumnValue(Columns.NumeroAlunosRealizado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NumeroAlunosRealizado, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern, backed by the HorasRealizado column.
    ''' </summary>
    <XmlAttribute("HorasRealizado")> _
    Public Property HorasRealizado() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasRealizado)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.HorasRealizado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasRealizadoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasRealizado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.HorasRealizado)
            If (Not value) Then
                SetColumnValue(Columns.HorasRealizado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasRealizado, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 pattern, backed by the VolumeRealizado column.
    ''' </summary>
    <XmlAttribute("VolumeRealizado")> _
    Public Property VolumeRealizado() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeRealizado)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.VolumeRealizado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property VolumeRealizadoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeRealizado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null; True fills only a null value with 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.VolumeRealizado)
            If (Not value) Then
                SetColumnValue(Columns.VolumeRealizado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.VolumeRealizado, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date version of the null pattern: a null Inicio is reported as 1 January 1900 at midnight,
    ''' so a genuinely stored 1900-01-01 and a null look the same here.
    ''' </summary>
    <XmlAttribute("Inicio")> _
    Public Property Inicio() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Inicio)
            If Not (tempValue.HasValue) Then
                ' A new DateTime is built on each null read; comparing against this value is only
                ' a reliable null test when InicioHasValue is also checked.
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property InicioHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Inicio).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Inicio)
            If (Not value) Then
                ' Setting False always stores null for Inicio.
                SetColumnValue(Columns.Inicio, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                ' True on a null column stores 1 January 1900, the same date the getter was
                ' already reporting, so Inicio reads unchanged while InicioHasValue turns True.
                SetColumnValue(Columns.Inicio, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same 1 January 1900 null substitute as Inicio, backed by the Fim column.
    ''' </summary>
    <XmlAttribute("Fim")> _
    Public Property Fim() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Fim)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.Fim, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FimHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Fim).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Fim)
            If (Not value) Then
                ' False stores null; True fills only a null Fim with 1 January 1900.
                SetColumnValue(Columns.Fim, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fim, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same 1 January 1900 null substitute, backed by the DataInicioCiclo column.
    ''' </summary>
    <XmlAttribute("DataInicioCiclo")> _
    Public Property DataInicioCiclo() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicioCiclo)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataInicioCiclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataInicioCicloHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicioCiclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataInicioCiclo)
            If (Not value) Then
                ' False stores null; True fills only a null value with 1 January 1900.
                SetColumnValue(Columns.DataInicioCiclo, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataInicioCiclo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same 1 January 1900 null substitute, backed by the DataFimCiclo column.
    ''' </summary>
    <XmlAttribute("DataFimCiclo")> _
    Public Property DataFimCiclo() As DateTime
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFimCiclo)
            If Not (tempValue.HasValue) Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataFimCiclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataFimCicloHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFimCiclo).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataFimCiclo)
            If (Not value) Then
                ' False stores null; True fills only a null value with 1 January 1900.
                SetColumnValue(Columns.DataFimCiclo, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.DataFimCiclo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Writes a value to every column except the auto-increment key; because the parameters are
    ''' Integer and DateTime, nullable columns can never be left null here, so passing 0 for varAno
    ''' stores 0, not null. To keep a column null, build an instance and use its HasValue property
    ''' instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Projecto As Integer, ByVal varNumeroAccao As Integer, ByVal varNumeroCurso As Integer, ByVal varDesignacao As String, ByVal varDesignacaoTurma As String, ByVal varFk_Turma As Integer, ByVal varNumeroAlunosEmCandidatura As Integer, ByVal varHorasEmCandidatura As Integer, ByVal varVolumeEmCandidatura As Integer, ByVal varAno As Integer, ByVal varNumeroAlunosRealizado As Integer, ByVal varHorasRealizado As Integer, ByVal varVolumeRealizado As Integer, ByVal varInicio As DateTime, ByVal varFim As DateTime, ByVal varDataInicioCiclo As DateTime, ByVal varDataFimCiclo As DateTime)
        ' The parameterless constructor applies defaults and marks the item new, which is what
        ' makes Save insert a row rather than update one.
        Dim item As New Accao()

        item.Fk_Projecto = varFk_Projecto

        item.NumeroAccao = varNumeroAccao

        item.NumeroCurso = varNumeroCurso

        item.Designacao = varDesignacao

        item.DesignacaoTurma = varDesignacaoTurma

        item.Fk_Turma = varFk_Turma

        item.NumeroAlunosEmCandidatura = varNumeroAlunosEmCandidatura

        item.HorasEmCandidatura = varHorasEmCandidatura

        item.VolumeEmCandidatura = varVolumeEmCandidatura

        item.Ano = varAno

        item.NumeroAlunosRealizado = varNumeroAlunosRealizado

        item.HorasRealizado = varHorasRealizado

        item.VolumeRealizado = varVolumeRealizado

        item.Inicio = varInicio

        item.Fim = varFim

        item.DataInicioCiclo = varDataInicioCiclo

        item.DataFimCiclo = varDataFimCiclo

        ' The saving user's name comes from the web request when one is active; otherwise it falls
        ' back to the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_Accao with the given values without
    ''' loading the row first, so any value not meant to change must still be passed in with its
    ''' current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Accao As Integer, ByVal varFk_Projecto As Integer, ByVal varNumeroAccao As Integer, ByVal varNumeroCurso As Integer, ByVal varDesignacao As String, ByVal varDesignacaoTurma As String, ByVal varFk_Turma As Integer, ByVal varNumeroAlunosEmCandidatura As Integer, ByVal varHorasEmCandidatura As Integer, ByVal varVolumeEmCandidatura As Integer, ByVal varAno As Integer, ByVal varNumeroAlunosRealizado As Integer, ByVal varHorasRealizado As Integer, ByVal varVolumeRealizado As Integer, ByVal varInicio As DateTime, ByVal varFim As DateTime, ByVal varDataInicioCiclo As DateTime, ByVal varDataFimCiclo As DateTime)
        Dim item As New Accao()

        ' The key must be set so that Save targets this existing row.
        item.Pk_Accao = varPk_Accao

        item.Fk_Projecto = varFk_Projecto

        item.NumeroAccao = varNumeroAccao

        item.NumeroCurso = varNumeroCurso

        item.Designacao = varDesignacao

        item.DesignacaoTurma = varDesignacaoTurma

        item.Fk_Turma = varFk_Turma

        item.NumeroAlunosEmCandidatura = varNumeroAlunosEmCandidatura

        item.HorasEmCandidatura = varHorasEmCandidatura

        item.VolumeEmCandidatura = varVolumeEmCandidatura

        item.Ano = varAno

        item.NumeroAlunosRealizado = varNumeroAlunosRealizado

        item.HorasRealizado = varHorasRealizado

        item.VolumeRealizado = varVolumeRealizado

        item.Inicio = varInicio

        item.Fim = varFim

        item.DataInicioCiclo = varDataInicioCiclo

        item.DataFimCiclo = varDataFimCiclo

        ' The constructor marked the item new; clearing IsNew makes Save treat it as an existing
        ' row identified by Pk_Accao instead of inserting a copy.
        item.IsNew = False

        ' Same choice of user name as in Insert: the web request user when one is active,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each of these accessors returns a column by its position in the list built by
    ''' GetTableSchema, so they must stay in step with the order of the Add calls there.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroAccaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroCursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoTurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Position 6 is Fk_Turma, the seventh column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroAlunosEmCandidaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property HorasEmCandidaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property VolumeEmCandidaturaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Position 10 is Ano, the eleventh column added.
    ''' </summary>
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroAlunosRealizadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property HorasRealizadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property VolumeRealizadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    ''' <summary>
    ''' Position 14 is Inicio, the first of the four DateTime columns.
    ''' </summary>
    Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property FimColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property DataInicioCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Position 17 is DataFimCiclo, the last column added; an index past it would fail at run time.
    ''' </summary>
    Public Shared ReadOnly Property DataFimCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column names used as keys by every property getter and setter; each string must
    ''' equal the ColumnName given in GetTableSchema, or the property would address a column that
    ''' does not exist.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member; every other member
        ''' here is Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are writable Shared fields rather than constants, so assigning one would change
        ''' the column name every instance uses for that property.
        ''' </summary>
        Public Shared Pk_Accao As String = "Pk_Accao"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared NumeroAccao As String = "NumeroAccao"
        Public Shared NumeroCurso As String = "NumeroCurso"
        Public Shared Designacao As String = "Designacao"
        Public Shared DesignacaoTurma As String = "DesignacaoTurma"
        ''' <summary>
        ''' The name of the first nullable column; this string is both the GetColumnValue key and
        ''' the XmlAttribute name on the Fk_Turma property.
        ''' </summary>
        Public Shared Fk_Turma As String = "Fk_Turma"
        Public Shared NumeroAlunosEmCandidatura As String = "NumeroAlunosEmCandidatura"
        Public Shared HorasEmCandidatura As String = "HorasEmCandidatura"
        Public Shared VolumeEmCandidatura As String = "VolumeEmCandidatura"
        Public Shared Ano As String = "Ano"
        Public Shared NumeroAlunosRealizado As String = "NumeroAlunosRealizado"
        Public Shared HorasRealizado As String = "HorasRealizado"
        Public Shared VolumeRealizado As String = "VolumeRealizado"
        Public Shared Inicio As String = "Inicio"
        Public Shared Fim As String = "Fim"
        Public Shared DataInicioCiclo As String = "DataInicioCiclo"
        Public Shared DataFimCiclo As String = "DataFimCiclo"
    End Structure

#End Region

End Class
End Namespace
