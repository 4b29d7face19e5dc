Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for the dbo table "ResumoMontantesRubrica", reached through
''' "ProjectosFseProvider". Each constructor runs SetSQLProps first, then applies defaults, then
''' either marks the record new or loads a row.
''' </summary>
<Serializable()> _
Public Class ResumoMontantesRubrica
    Inherits ActiveRecord(Of ResumoMontantesRubrica)
    ''' <summary>
    ''' A blank record gets defaults from SetDefaults, and MarkNew makes the next Save an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is applied instead of SetDefaults. When it
    ''' is False, no defaults are applied before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set first and then replaced by the values of the row whose
    ''' Pk_ResumoMontantesRubrica equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching one column against a value, for example ("Fk_Projecto", 7).
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on demand when BaseSchema is Nothing, so the shared members work before
    ''' any instance exists.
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
    ''' The IsSchemaInitialized guard makes this run once. The ten Add calls fix column indexes 0 to
    ''' 9 in this order: Pk_ResumoMontantesRubrica, Fk_RubricaEstruturaCustos, Aprovado, Ano1, Ano2,
    ''' Fk_Projecto, EmUso, FSE, ClassificacaoEconomica, Ano. The *Column properties depend on that
    ''' order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ResumoMontantesRubrica", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkResumoMontantesRubrica As New TableSchema.TableColumn(schema)
            colvarPkResumoMontantesRubrica.ColumnName = "Pk_ResumoMontantesRubrica"
            colvarPkResumoMontantesRubrica.DataType = DbType.Int32
            colvarPkResumoMontantesRubrica.MaxLength = 0
            ' The identity key is assigned by the database on insert, so Insert leaves it unset.
            colvarPkResumoMontantesRubrica.AutoIncrement = True
            colvarPkResumoMontantesRubrica.IsNullable = False
            colvarPkResumoMontantesRubrica.IsPrimaryKey = True
            colvarPkResumoMontantesRubrica.IsForeignKey = False
            colvarPkResumoMontantesRubrica.IsReadOnly = False
            schema.Columns.Add(colvarPkResumoMontantesRubrica)

            Dim colvarFkRubricaEstruturaCustos As New TableSchema.TableColumn(schema)
            colvarFkRubricaEstruturaCustos.ColumnName = "Fk_RubricaEstruturaCustos"
            colvarFkRubricaEstruturaCustos.DataType = DbType.Int32
            colvarFkRubricaEstruturaCustos.MaxLength = 0
            colvarFkRubricaEstruturaCustos.AutoIncrement = False
            colvarFkRubricaEstruturaCustos.IsNullable = False
            colvarFkRubricaEstruturaCustos.IsPrimaryKey = False
            ' Despite its Fk_ prefix, this column is declared with IsForeignKey False, as is
            ' Fk_Projecto, so this schema records no relation for either.
            colvarFkRubricaEstruturaCustos.IsForeignKey = False
            colvarFkRubricaEstruturaCustos.IsReadOnly = False
            schema.Columns.Add(colvarFkRubricaEstruturaCustos)

            Dim colvarAprovado As New TableSchema.TableColumn(schema)
            colvarAprovado.ColumnName = "Aprovado"
            colvarAprovado.DataType = DbType.Double
            colvarAprovado.MaxLength = 0
            colvarAprovado.AutoIncrement = False
            ' Aprovado, Ano1 and Ano2 are nullable doubles. Their typed properties report NULL as
            ' 0, so only the matching HasValue property can tell NULL apart from a stored 0.
            colvarAprovado.IsNullable = True
            colvarAprovado.IsPrimaryKey = False
            colvarAprovado.IsForeignKey = False
            colvarAprovado.IsReadOnly = False
            schema.Columns.Add(colvarAprovado)

            Dim colvarAno1 As New TableSchema.TableColumn(schema)
            colvarAno1.ColumnName = "Ano1"
            colvarAno1.DataType = DbType.Double
            colvarAno1.MaxLength = 0
            colvarAno1.AutoIncrement = False
            colvarAno1.IsNullable = True
            colvarAno1.IsPrimaryKey = False
            colvarAno1.IsForeignKey = False
            colvarAno1.IsReadOnly = False
            schema.Columns.Add(colvarAno1)

            Dim colvarAno2 As New TableSchema.TableColumn(schema)
            colvarAno2.ColumnName = "Ano2"
            colvarAno2.DataType = DbType.Double
            colvarAno2.MaxLength = 0
            colvarAno2.AutoIncrement = False
            colvarAno2.IsNullable = True
            colvarAno2.IsPrimaryKey = False
            colvarAno2.IsForeignKey = False
            colvarAno2.IsReadOnly = False
            schema.Columns.Add(colvarAno2)

            Dim colvarFkProjecto As New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "Fk_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = False
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarEmUso As New TableSchema.TableColumn(schema)
            colvarEmUso.ColumnName = "EmUso"
            colvarEmUso.DataType = DbType.Boolean
            colvarEmUso.MaxLength = 0
            colvarEmUso.AutoIncrement = False
            ' EmUso and FSE are required booleans, so their properties read them directly without
            ' a nullable wrapper.
            colvarEmUso.IsNullable = False
            colvarEmUso.IsPrimaryKey = False
            colvarEmUso.IsForeignKey = False
            colvarEmUso.IsReadOnly = False
            schema.Columns.Add(colvarEmUso)

            Dim colvarFSE As New TableSchema.TableColumn(schema)
            colvarFSE.ColumnName = "FSE"
            colvarFSE.DataType = DbType.Boolean
            colvarFSE.MaxLength = 0
            colvarFSE.AutoIncrement = False
            colvarFSE.IsNullable = False
            colvarFSE.IsPrimaryKey = False
            colvarFSE.IsForeignKey = False
            colvarFSE.IsReadOnly = False
            schema.Columns.Add(colvarFSE)

            Dim colvarClassificacaoEconomica As New TableSchema.TableColumn(schema)
            colvarClassificacaoEconomica.ColumnName = "ClassificacaoEconomica"
            ' ClassificacaoEconomica is a nullable Unicode string (DbType.String) of up to 50
            ' characters, unlike the AnsiString columns in the other tables.
            colvarClassificacaoEconomica.DataType = DbType.String
            colvarClassificacaoEconomica.MaxLength = 50
            colvarClassificacaoEconomica.AutoIncrement = False
            colvarClassificacaoEconomica.IsNullable = True
            colvarClassificacaoEconomica.IsPrimaryKey = False
            colvarClassificacaoEconomica.IsForeignKey = False
            colvarClassificacaoEconomica.IsReadOnly = False
            schema.Columns.Add(colvarClassificacaoEconomica)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            ' Ano is the only nullable integer column; its property and AnoHasValue follow the
            ' same null handling as the double columns.
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            ' Registering the schema under the table name lets the provider resolve later queries
            ' against this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("ResumoMontantesRubrica", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Returns an unfiltered query over this table, bound to the lazily built schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("Pk_ResumoMontantesRubrica")> _
    Public Property Pk_ResumoMontantesRubrica() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ResumoMontantesRubrica)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ResumoMontantesRubrica, value)
        End Set
    End Property

    <XmlAttribute("Fk_RubricaEstruturaCustos")> _
    Public Property Fk_RubricaEstruturaCustos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_RubricaEstruturaCustos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_RubricaEstruturaCustos, value)
        End Set
    End Property

    <XmlAttribute("Aprovado")> _
    Public Property Aprovado() As Double
        Get
            ' Reading through Nullable(Of Double) avoids failing on NULL. Both a NULL value and a
            ' stored 0 come back as 0, so callers that must tell them apart should check
            ' AprovadoHasValue.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Aprovado)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter always stores a number, so this property cannot put NULL back; setting
            ' AprovadoHasValue to False does that.
            SetColumnValue(Columns.Aprovado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AprovadoHasValue As Boolean
        Get
            ' Returns True only when the stored Aprovado is not NULL. A stored 0 still counts as
            ' having a value.
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Aprovado).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Aprovado)
            ' Setting False writes Nothing, which is NULL. Setting True writes 0 only when the
            ' value is currently NULL, so an existing 12.5 is left as 12.5.
            If (Not value) Then
                SetColumnValue(Columns.Aprovado, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Aprovado, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ano1")> _
    Public Property Ano1() As Double
        Get
            ' Same mapping as Aprovado: NULL in Ano1 reads as 0, and Ano1HasValue distinguishes
            ' that case.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano1)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Ano1, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Ano1HasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano1).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano1)
            ' Setting False clears Ano1 to NULL. Setting True fills in 0 only if Ano1 was NULL and
            ' otherwise keeps the current value.
            If (Not value) Then
                SetColumnValue(Columns.Ano1, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano1, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ano2")> _
    Public Property Ano2() As Double
        Get
            ' NULL in Ano2 reads as 0. Use Ano2HasValue when the difference matters.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano2)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Ano2, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Ano2HasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano2).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Ano2)
            ' Setting False clears Ano2 to NULL. Setting True on a NULL Ano2 stores 0 and leaves
            ' any other value unchanged.
            If (Not value) Then
                SetColumnValue(Columns.Ano2, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano2, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Projecto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property

    <XmlAttribute("EmUso")> _
    Public Property EmUso() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.EmUso)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.EmUso, value)
        End Set
    End Property

    <XmlAttribute("FSE")> _
    Public Property FSE() As Boolean
        Get
            Return GetColumnValue(Of Boolean)(Columns.FSE)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.FSE, value)
        End Set
    End Property

    <XmlAttribute("ClassificacaoEconomica")> _
    Public Property ClassificacaoEconomica() As String
        Get
            ' Because the column is nullable, this may return Nothing.
            Return GetColumnValue(Of String)(Columns.ClassificacaoEconomica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ClassificacaoEconomica, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Reads Ano through Nullable(Of Integer), so a NULL year comes back as 0, the same as
            ' a stored 0.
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
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
            ' Setting False clears Ano to NULL. Setting True stores 0 only when Ano was NULL; a
            ' year such as 2 is kept.
            If (Not value) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Sets all nine non-key columns and saves a new row. Because the typed setters always store a
    ''' value, Aprovado, Ano1, Ano2 and Ano are saved as numbers and never as NULL; passing 0 saves
    ''' 0. The user name given to Save comes from the web request when there is one, otherwise from
    ''' the thread principal.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_RubricaEstruturaCustos As Integer, ByVal varAprovado As Double, ByVal varAno1 As Double, ByVal varAno2 As Double, ByVal varFk_Projecto As Integer, ByVal varEmUso As Boolean, ByVal varFSE As Boolean, ByVal varClassificacaoEconomica As String, ByVal varAno As Integer)
        Dim item As New ResumoMontantesRubrica()

        item.Fk_RubricaEstruturaCustos = varFk_RubricaEstruturaCustos

        item.Aprovado = varAprovado

        item.Ano1 = varAno1

        item.Ano2 = varAno2

        item.Fk_Projecto = varFk_Projecto

        item.EmUso = varEmUso

        item.FSE = varFSE

        item.ClassificacaoEconomica = varClassificacaoEconomica

        item.Ano = varAno

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' The row is not read first. Every column, including the key, is set from the arguments, so
    ''' the row with that Pk_ResumoMontantesRubrica gets exactly these values, and the nullable
    ''' numeric columns end up non-NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ResumoMontantesRubrica As Integer, ByVal varFk_RubricaEstruturaCustos As Integer, ByVal varAprovado As Double, ByVal varAno1 As Double, ByVal varAno2 As Double, ByVal varFk_Projecto As Integer, ByVal varEmUso As Boolean, ByVal varFSE As Boolean, ByVal varClassificacaoEconomica As String, ByVal varAno As Integer)
        Dim item As New ResumoMontantesRubrica()

        item.Pk_ResumoMontantesRubrica = varPk_ResumoMontantesRubrica

        item.Fk_RubricaEstruturaCustos = varFk_RubricaEstruturaCustos

        item.Aprovado = varAprovado

        item.Ano1 = varAno1

        item.Ano2 = varAno2

        item.Fk_Projecto = varFk_Projecto

        item.EmUso = varEmUso

        item.FSE = varFSE

        item.ClassificacaoEconomica = varClassificacaoEconomica

        item.Ano = varAno

        ' Clearing IsNew makes Save treat the record as existing; without it the record would stay
        ' new and Save would insert a row.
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
    ''' Index 0 refers to the first column added in GetTableSchema; each following property uses the
    ''' next index in that order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ResumoMontantesRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RubricaEstruturaCustosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AprovadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Ano1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Ano2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property EmUsoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property FSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ClassificacaoEconomicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9 is Ano, the last column added; adding or reordering columns in GetTableSchema shifts
    ''' these indexes.
    ''' </summary>
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must have at least one instance member; x provides it, and the
        ''' shared strings hold the column names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings must match the ColumnName values set in GetTableSchema, because the
        ''' properties look up values by these names.
        ''' </summary>
        Public Shared Pk_ResumoMontantesRubrica As String = "Pk_ResumoMontantesRubrica"
        Public Shared Fk_RubricaEstruturaCustos As String = "Fk_RubricaEstruturaCustos"
        Public Shared Aprovado As String = "Aprovado"
        Public Shared Ano1 As String = "Ano1"
        Public Shared Ano2 As String = "Ano2"
        Public Shared Fk_Projecto As String = "Fk_Projecto"
        Public Shared EmUso As String = "EmUso"
        Public Shared FSE As String = "FSE"
        Public Shared ClassificacaoEconomica As String = "ClassificacaoEconomica"
        Public Shared Ano As String = "Ano"
    End Structure

#End Region

End Class
End Namespace
