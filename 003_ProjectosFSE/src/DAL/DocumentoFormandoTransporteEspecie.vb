Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Maps rows of dbo.DocumentoFormandoTransporteEspecie onto the SubSonic ActiveRecord base: two
''' nullable integer references, four nullable amounts and a route text. Properties read and write
''' columns by the names in Columns, and each nullable non-string one is paired with a HasValue
''' helper. The shared schema from GetTableSchema fixes the positions used by the Column properties,
''' and Insert and Update build an object and save it in one call.
''' </summary>
<Serializable()> _
Public Class DocumentoFormandoTransporteEspecie
    Inherits ActiveRecord(Of DocumentoFormandoTransporteEspecie)
    ''' <summary>
    ''' Schema first so columns exist, then defaults, and MarkNew last so a later Save inserts a new
    ''' row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True uses ForceDefaults instead of SetDefaults; False applies no defaults at all. Both end
    ''' by marking the object new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If

        MarkNew()
    End Sub

    ''' <summary>
    ''' Common default-setting call used by the constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row with this primary key. Defaults are applied before the load and then replaced
    ''' by stored values, and MarkNew is not called.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column; pass a Columns name such as Columns.Fk_Formando so the name
    ''' matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Delegates to GetTableSchema, which does the once-only build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is Nothing, so shared members work before
    ''' any constructor runs.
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
    ''' Skips everything once IsSchemaInitialized is true, so only the first call pays for building
    ''' the column list.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DocumentoFormandoTransporteEspecie", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' Bound to ProjectosFseProvider, the same provider name used for the AddSchema call at
            ' the end.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkDocumentoFormandoTransporteEspecie As New TableSchema.TableColumn(schema)
            ' Add order gives positions 0 to 7: Pk, Fk_DocumentoFormandoTransporte, Fk_Formando,
            ' Bilhetes, Passe, Subsidio, Percurso, ValorEspecie. The Column accessors rely on
            ' these indices, so any reordering here shifts them.
            colvarPkDocumentoFormandoTransporteEspecie.ColumnName = "Pk_DocumentoFormandoTransporteEspecie"
            colvarPkDocumentoFormandoTransporteEspecie.DataType = DbType.Int32
            colvarPkDocumentoFormandoTransporteEspecie.MaxLength = 0
            ' Identity column assigned by the database, so Insert has no parameter for it.
            colvarPkDocumentoFormandoTransporteEspecie.AutoIncrement = True
            colvarPkDocumentoFormandoTransporteEspecie.IsNullable = False
            colvarPkDocumentoFormandoTransporteEspecie.IsPrimaryKey = True
            colvarPkDocumentoFormandoTransporteEspecie.IsForeignKey = False
            colvarPkDocumentoFormandoTransporteEspecie.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentoFormandoTransporteEspecie)

            Dim colvarFkDocumentoFormandoTransporte As New TableSchema.TableColumn(schema)
            colvarFkDocumentoFormandoTransporte.ColumnName = "Fk_DocumentoFormandoTransporte"
            colvarFkDocumentoFormandoTransporte.DataType = DbType.Int32
            colvarFkDocumentoFormandoTransporte.MaxLength = 0
            colvarFkDocumentoFormandoTransporte.AutoIncrement = False
            ' Unlike Fk_Formando in the other record classes shown here, both reference columns in
            ' this table are nullable, which is why their properties come with HasValue
            ' companions.
            colvarFkDocumentoFormandoTransporte.IsNullable = True
            colvarFkDocumentoFormandoTransporte.IsPrimaryKey = False
            colvarFkDocumentoFormandoTransporte.IsForeignKey = False
            colvarFkDocumentoFormandoTransporte.IsReadOnly = False
            schema.Columns.Add(colvarFkDocumentoFormandoTransporte)

            Dim colvarFkFormando As New TableSchema.TableColumn(schema)
            colvarFkFormando.ColumnName = "Fk_Formando"
            colvarFkFormando.DataType = DbType.Int32
            colvarFkFormando.MaxLength = 0
            colvarFkFormando.AutoIncrement = False
            ' Nullable as well; its property reads a null as 0.
            colvarFkFormando.IsNullable = True
            colvarFkFormando.IsPrimaryKey = False
            colvarFkFormando.IsForeignKey = False
            colvarFkFormando.IsReadOnly = False
            schema.Columns.Add(colvarFkFormando)

            Dim colvarBilhetes As New TableSchema.TableColumn(schema)
            colvarBilhetes.ColumnName = "Bilhetes"
            ' Bilhetes, Passe, Subsidio and ValorEspecie are all nullable doubles handled the same
            ' way: read as 0 when null, with a HasValue helper.
            colvarBilhetes.DataType = DbType.Double
            colvarBilhetes.MaxLength = 0
            colvarBilhetes.AutoIncrement = False
            colvarBilhetes.IsNullable = True
            colvarBilhetes.IsPrimaryKey = False
            colvarBilhetes.IsForeignKey = False
            colvarBilhetes.IsReadOnly = False
            schema.Columns.Add(colvarBilhetes)

            Dim colvarPasse As New TableSchema.TableColumn(schema)
            colvarPasse.ColumnName = "Passe"
            colvarPasse.DataType = DbType.Double
            colvarPasse.MaxLength = 0
            colvarPasse.AutoIncrement = False
            colvarPasse.IsNullable = True
            colvarPasse.IsPrimaryKey = False
            colvarPasse.IsForeignKey = False
            colvarPasse.IsReadOnly = False
            schema.Columns.Add(colvarPasse)

            Dim colvarSubsidio As New TableSchema.TableColumn(schema)
            colvarSubsidio.ColumnName = "Subsidio"
            colvarSubsidio.DataType = DbType.Double
            colvarSubsidio.MaxLength = 0
            colvarSubsidio.AutoIncrement = False
            colvarSubsidio.IsNullable = True
            colvarSubsidio.IsPrimaryKey = False
            colvarSubsidio.IsForeignKey = False
            colvarSubsidio.IsReadOnly = False
            schema.Columns.Add(colvarSubsidio)

            Dim colvarPercurso As New TableSchema.TableColumn(schema)
            colvarPercurso.ColumnName = "Percurso"
            ' AnsiString is non-Unicode text, here up to 350 characters; the property exposes it
            ' as a String and may return Nothing.
            colvarPercurso.DataType = DbType.AnsiString
            colvarPercurso.MaxLength = 350
            colvarPercurso.AutoIncrement = False
            colvarPercurso.IsNullable = True
            colvarPercurso.IsPrimaryKey = False
            colvarPercurso.IsForeignKey = False
            colvarPercurso.IsReadOnly = False
            schema.Columns.Add(colvarPercurso)

            Dim colvarValorEspecie As New TableSchema.TableColumn(schema)
            colvarValorEspecie.ColumnName = "ValorEspecie"
            colvarValorEspecie.DataType = DbType.Double
            colvarValorEspecie.MaxLength = 0
            colvarValorEspecie.AutoIncrement = False
            colvarValorEspecie.IsNullable = True
            colvarValorEspecie.IsPrimaryKey = False
            colvarValorEspecie.IsForeignKey = False
            colvarValorEspecie.IsReadOnly = False
            schema.Columns.Add(colvarValorEspecie)

            ' Stored in the base slot read by Schema, then registered with the provider under the
            ' table name so queries can find it by name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormandoTransporteEspecie", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Query builder over this table; Schema ensures the definitions exist before the query uses
    ''' them.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' XmlAttribute makes each mapped column serialize as an attribute named after the column.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoFormandoTransporteEspecie")> _
    Public Property Pk_DocumentoFormandoTransporteEspecie() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormandoTransporteEspecie)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentoFormandoTransporteEspecie, value)
        End Set
    End Property

    <XmlAttribute("Fk_DocumentoFormandoTransporte")> _
    Public Property Fk_DocumentoFormandoTransporte() As Integer
        Get
            ' Null becomes 0, so a missing reference and a reference value of 0 read the same. Use
            ' Fk_DocumentoFormandoTransporteHasValue to tell them apart.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoTransporte)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_DocumentoFormandoTransporte, value)
        End Set
    End Property

    ''' <summary>
    ''' Not serialized; it only reports or changes the nullness of Fk_DocumentoFormandoTransporte.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DocumentoFormandoTransporteHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoTransporte).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_DocumentoFormandoTransporte)
            ' False stores Nothing. True stores 0 only when the column is null, leaving an
            ' existing reference unchanged. Example: a stored 42 with HasValue = True stays 42; a
            ' null with HasValue = True becomes 0.
            If (Not value) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoTransporte, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_DocumentoFormandoTransporte, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Formando")> _
    Public Property Fk_Formando() As Integer
        Get
            ' Same null-to-0 mapping as the other reference column; check Fk_FormandoHasValue
            ' before treating 0 as a real value.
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
            ' Same rule: False clears to null, and True fills 0 only if the column is currently
            ' null.
            If (Not value) Then
                SetColumnValue(Columns.Fk_Formando, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Fk_Formando, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Bilhetes")> _
    Public Property Bilhetes() As Double
        Get
            ' A null count of tickets and a count of 0 both read as 0 here.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Bilhetes)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Bilhetes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property BilhetesHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Bilhetes).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Bilhetes)
            ' Example: Bilhetes 3, then BilhetesHasValue = False gives null (reads 0);
            ' BilhetesHasValue = True then stores 0.
            If (Not value) Then
                SetColumnValue(Columns.Bilhetes, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Bilhetes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Passe")> _
    Public Property Passe() As Double
        Get
            ' Null reads as 0; a stored 30.5 reads 30.5.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Passe)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Passe, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PasseHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Passe).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Passe)
            ' False clears Passe to null. True sets 0 only when it is null, so a stored amount is
            ' kept.
            If (Not value) Then
                SetColumnValue(Columns.Passe, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Passe, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Subsidio")> _
    Public Property Subsidio() As Double
        Get
            ' Null becomes 0; SubsidioHasValue shows whether an amount was actually stored.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Subsidio)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Subsidio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SubsidioHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.Subsidio).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Subsidio)
            ' Same rule as the other amounts: clearing writes Nothing, and restoring writes 0 only
            ' over a null.
            If (Not value) Then
                SetColumnValue(Columns.Subsidio, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.Subsidio, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Percurso")> _
    Public Property Percurso() As String
        Get
            ' Returns Nothing when the column is null; no empty-string default is substituted.
            Return GetColumnValue(Of String)(Columns.Percurso)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Percurso, value)
        End Set
    End Property

    <XmlAttribute("ValorEspecie")> _
    Public Property ValorEspecie() As Double
        Get
            ' Null reads as 0, e.g. a stored 12 reads 12 and a null reads 0.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorEspecie)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorEspecie, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorEspecieHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorEspecie).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorEspecie)
            ' False stores null. True fills 0 only when null, so a stored ValorEspecie is not
            ' overwritten.
            If (Not value) Then
                SetColumnValue(Columns.ValorEspecie, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.ValorEspecie, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Creates a new object, assigns every non-key column and saves; the key comes from the
    ''' database. All numeric parameters are non-nullable, so this path always stores numbers, never
    ''' nulls. For example, passing 0 for Fk_DocumentoFormandoTransporte stores 0, and afterwards
    ''' HasValue reports True.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_DocumentoFormandoTransporte As Integer, ByVal varFk_Formando As Integer, ByVal varBilhetes As Double, ByVal varPasse As Double, ByVal varSubsidio As Double, ByVal varPercurso As String, ByVal varValorEspecie As Double)
        Dim item As New DocumentoFormandoTransporteEspecie()

        item.Fk_DocumentoFormandoTransporte = varFk_DocumentoFormandoTransporte

        item.Fk_Formando = varFk_Formando

        item.Bilhetes = varBilhetes

        item.Passe = varPasse

        item.Subsidio = varSubsidio

        item.Percurso = varPercurso

        item.ValorEspecie = varValorEspecie

        ' Save gets the ASP.NET request user's name when a request is active, otherwise the thread
        ' principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds an unloaded object with the key and every column assigned, so all eight passed values
    ''' go to the row with that key in one save.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormandoTransporteEspecie As Integer, ByVal varFk_DocumentoFormandoTransporte As Integer, ByVal varFk_Formando As Integer, ByVal varBilhetes As Double, ByVal varPasse As Double, ByVal varSubsidio As Double, ByVal varPercurso As String, ByVal varValorEspecie As Double)
        Dim item As New DocumentoFormandoTransporteEspecie()

        item.Pk_DocumentoFormandoTransporteEspecie = varPk_DocumentoFormandoTransporteEspecie

        item.Fk_DocumentoFormandoTransporte = varFk_DocumentoFormandoTransporte

        item.Fk_Formando = varFk_Formando

        item.Bilhetes = varBilhetes

        item.Passe = varPasse

        item.Subsidio = varSubsidio

        item.Percurso = varPercurso

        item.ValorEspecie = varValorEspecie

        ' Overrides the constructor's new flag so Save updates the row for this key instead of
        ' inserting another.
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
    ''' Shared accessors returning schema columns by the positions set in GetTableSchema; they go
    ''' through Schema, so no instance is needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormandoTransporteEspecieColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DocumentoFormandoTransporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FormandoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property BilhetesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property PasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property SubsidioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property PercursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Last position, 7, matching ValorEspecie as the final column added to the schema.
    ''' </summary>
    Public Shared ReadOnly Property ValorEspecieColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    ''' <summary>
    ''' Column-name keys used by every property accessor above. Each must match the ColumnName given
    ''' in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must have at least one instance member; x meets that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_DocumentoFormandoTransporteEspecie As String = "Pk_DocumentoFormandoTransporteEspecie"
        Public Shared Fk_DocumentoFormandoTransporte As String = "Fk_DocumentoFormandoTransporte"
        Public Shared Fk_Formando As String = "Fk_Formando"
        Public Shared Bilhetes As String = "Bilhetes"
        Public Shared Passe As String = "Passe"
        Public Shared Subsidio As String = "Subsidio"
        Public Shared Percurso As String = "Percurso"
        Public Shared ValorEspecie As String = "ValorEspecie"
    End Structure

#End Region

End Class
End Namespace
