Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Active record for one row of dbo.TabelaDeImportacaoDados. It holds a text NContribuinte and five
''' nullable Double columns. Each Double column has a property that reads null as 0, plus a HasValue
''' property that tells null from a real 0 and can clear the column.
''' </summary>
<Serializable()> _
Public Class TabelaDeImportacaoDados
    Inherits ActiveRecord(Of TabelaDeImportacaoDados)
    ''' <summary>
    ''' New unsaved record with SetDefaults applied; MarkNew makes Save insert it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Only ForceDefaults runs, and only when asked. SetDefaults is skipped here, so with False the
    ''' columns start without any defaults step.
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
    ''' Defaults come first, then LoadByKey overwrites them with the stored row for that primary
    ''' key.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. columnName should be one of the Columns strings, for example
    ''' Columns.NContribuinte.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this before touching columns, because column access needs the table
    ''' schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy build for shared callers such as CreateQuery, which may run before any instance
            ' has been created.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard makes the build and the provider registration happen once per type rather than
        ' on every constructor call.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("TabelaDeImportacaoDados", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPKTabelaDeImportacaoDados As New TableSchema.TableColumn(schema)
            colvarPKTabelaDeImportacaoDados.ColumnName = "PK_TabelaDeImportacaoDados"
            colvarPKTabelaDeImportacaoDados.DataType = DbType.Int32
            colvarPKTabelaDeImportacaoDados.MaxLength = 0
            ' Key generated by the database on insert. Insert leaves it unset, and Update needs it
            ' to find the row.
            colvarPKTabelaDeImportacaoDados.AutoIncrement = True
            colvarPKTabelaDeImportacaoDados.IsNullable = False
            colvarPKTabelaDeImportacaoDados.IsPrimaryKey = True
            colvarPKTabelaDeImportacaoDados.IsForeignKey = False
            colvarPKTabelaDeImportacaoDados.IsReadOnly = False
            ' Add order defines the positions read by the ...Column properties: key 0,
            ' NContribuinte 1, VancimentoBase 2, TaxaSSCGA 3, SubDiaRefeicao 4, NDiasFereicao 5,
            ' HorasSemanais 6. Reordering these blocks changes what those properties return.
            schema.Columns.Add(colvarPKTabelaDeImportacaoDados)

            Dim colvarNContribuinte As New TableSchema.TableColumn(schema)
            colvarNContribuinte.ColumnName = "NContribuinte"
            colvarNContribuinte.DataType = DbType.AnsiString
            ' Non-Unicode text of up to 255 characters. It is nullable, and it has no HasValue
            ' companion because a String can itself be Nothing.
            colvarNContribuinte.MaxLength = 255
            colvarNContribuinte.AutoIncrement = False
            colvarNContribuinte.IsNullable = True
            colvarNContribuinte.IsPrimaryKey = False
            colvarNContribuinte.IsForeignKey = False
            colvarNContribuinte.IsReadOnly = False
            schema.Columns.Add(colvarNContribuinte)

            Dim colvarVancimentoBase As New TableSchema.TableColumn(schema)
            colvarVancimentoBase.ColumnName = "VancimentoBase"
            ' Double and nullable, like the four columns after it. That nullability is why each of
            ' them gets a HasValue property below.
            colvarVancimentoBase.DataType = DbType.Double
            colvarVancimentoBase.MaxLength = 0
            colvarVancimentoBase.AutoIncrement = False
            colvarVancimentoBase.IsNullable = True
            colvarVancimentoBase.IsPrimaryKey = False
            colvarVancimentoBase.IsForeignKey = False
            colvarVancimentoBase.IsReadOnly = False
            schema.Columns.Add(colvarVancimentoBase)

            Dim colvarTaxaSSCGA As New TableSchema.TableColumn(schema)
            colvarTaxaSSCGA.ColumnName = "TaxaSSCGA"
            colvarTaxaSSCGA.DataType = DbType.Double
            colvarTaxaSSCGA.MaxLength = 0
            colvarTaxaSSCGA.AutoIncrement = False
            colvarTaxaSSCGA.IsNullable = True
            colvarTaxaSSCGA.IsPrimaryKey = False
            colvarTaxaSSCGA.IsForeignKey = False
            colvarTaxaSSCGA.IsReadOnly = False
            schema.Columns.Add(colvarTaxaSSCGA)

            Dim colvarSubDiaRefeicao As New TableSchema.TableColumn(schema)
            colvarSubDiaRefeicao.ColumnName = "SubDiaRefeicao"
            colvarSubDiaRefeicao.DataType = DbType.Double
            colvarSubDiaRefeicao.MaxLength = 0
            colvarSubDiaRefeicao.AutoIncrement = False
            colvarSubDiaRefeicao.IsNullable = True
            colvarSubDiaRefeicao.IsPrimaryKey = False
            colvarSubDiaRefeicao.IsForeignKey = False
            colvarSubDiaRefeicao.IsReadOnly = False
            schema.Columns.Add(colvarSubDiaRefeicao)

            Dim colvarNDiasFereicao As New TableSchema.TableColumn(schema)
            colvarNDiasFereicao.ColumnName = "NDiasFereicao"
            colvarNDiasFereicao.DataType = DbType.Double
            colvarNDiasFereicao.MaxLength = 0
            colvarNDiasFereicao.AutoIncrement = False
            colvarNDiasFereicao.IsNullable = True
            colvarNDiasFereicao.IsPrimaryKey = False
            colvarNDiasFereicao.IsForeignKey = False
            colvarNDiasFereicao.IsReadOnly = False
            schema.Columns.Add(colvarNDiasFereicao)

            Dim colvarHorasSemanais As New TableSchema.TableColumn(schema)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = False
            colvarHorasSemanais.IsNullable = True
            colvarHorasSemanais.IsPrimaryKey = False
            colvarHorasSemanais.IsForeignKey = False
            colvarHorasSemanais.IsReadOnly = False
            schema.Columns.Add(colvarHorasSemanais)

            ' Kept in the shared BaseSchema, so every instance and shared member of this type uses
            ' one definition.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("TabelaDeImportacaoDados", schema)
        End If
    End Sub

#Region "Query Accessor"
    ''' <summary>
    ''' Query over this table for filtered reads. Touching Schema builds the definition if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    <XmlAttribute("PK_TabelaDeImportacaoDados")> _
    Public Property PK_TabelaDeImportacaoDados() As Integer
        Get
            ' The key column is not nullable in the schema, so the plain Integer read needs no
            ' null handling.
            Return GetColumnValue(Of Integer)(Columns.PK_TabelaDeImportacaoDados)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.PK_TabelaDeImportacaoDados, value)
        End Set
    End Property

    <XmlAttribute("NContribuinte")> _
    Public Property NContribuinte() As String
        Get
            ' May be Nothing, since the column is nullable and this accessor substitutes no
            ' default.
            Return GetColumnValue(Of String)(Columns.NContribuinte)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NContribuinte, value)
        End Set
    End Property

    <XmlAttribute("VancimentoBase")> _
    Public Property VancimentoBase() As Double
        Get
            ' Reads as a nullable Double so a database null does not fail the conversion. Null is
            ' then reported as 0, so a stored 0 and a missing value look the same through this
            ' property.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VancimentoBase)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.VancimentoBase, value)
        End Set
    End Property

    ''' <summary>
    ''' True when the column holds any value, including 0. Check this before trusting a 0 from
    ''' VancimentoBase. XML serialization ignores it, so only the value attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VancimentoBaseHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.VancimentoBase).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True writes 0 only when the column is null and
            ' otherwise keeps the stored value. Example: null then True gives 0; 950.5 then True
            ' stays 950.5; either then False gives null, which reads back as 0 with HasValue
            ' False.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VancimentoBase)
            If (Not value) Then
                SetColumnValue(Columns.VancimentoBase, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.VancimentoBase, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TaxaSSCGA")> _
    Public Property TaxaSSCGA() As Double
        Get
            ' Same null-to-0 rule as VancimentoBase: a missing rate reads as 0.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaSSCGA, value)
        End Set
    End Property

    ''' <summary>
    ''' Distinguishes a stored rate of 0 from no rate at all.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TaxaSSCGAHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False nulls the rate. Setting True stores 0 on a null rate and changes
            ' nothing on an existing rate.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA)
            If (Not value) Then
                SetColumnValue(Columns.TaxaSSCGA, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.TaxaSSCGA, 0)
            End If
        End Set
    End Property

    <XmlAttribute("SubDiaRefeicao")> _
    Public Property SubDiaRefeicao() As Double
        Get
            ' Null reads back as 0, which cannot be told apart here from a stored 0.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SubDiaRefeicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Use this, not a comparison with 0, to tell whether SubDiaRefeicao was supplied.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SubDiaRefeicaoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Example: with SubDiaRefeicao null, setting True makes the stored value 0; setting
            ' False afterwards makes it null again.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao)
            If (Not value) Then
                SetColumnValue(Columns.SubDiaRefeicao, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.SubDiaRefeicao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NDiasFereicao")> _
    Public Property NDiasFereicao() As Double
        Get
            ' Declared Double in the schema, so fractional values are accepted; null is returned
            ' as 0.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NDiasFereicao)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NDiasFereicao, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether NDiasFereicao holds any value. XML output skips this property.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NDiasFereicaoHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.NDiasFereicao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Only two transitions write anything: False writes null, and True writes 0 over a
            ' null. True on an existing value does nothing.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NDiasFereicao)
            If (Not value) Then
                SetColumnValue(Columns.NDiasFereicao, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.NDiasFereicao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasSemanais")> _
    Public Property HorasSemanais() As Double
        Get
            ' A null weekly-hours value comes back as 0, so a 0 here may mean no value;
            ' HorasSemanaisHasValue says which.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais)
            If Not (tempValue.HasValue) Then
                Return 0
            Else
                Return tempValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSemanais, value)
        End Set
    End Property

    ''' <summary>
    ''' True for any stored number, including 0, and False only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasSemanaisHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as the other HasValue setters: False writes null, and True
            ' writes 0 only over a null.
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais)
            If (Not value) Then
                SetColumnValue(Columns.HorasSemanais, Nothing)
            ElseIf (value And Not tempValue.HasValue) Then
                SetColumnValue(Columns.HorasSemanais, 0)
            End If
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Inserts one row with every column given. The numeric parameters are plain Doubles, so rows
    ''' created here never have null numeric columns; only NContribuinte can be Nothing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNContribuinte As String, ByVal varVancimentoBase As Double, ByVal varTaxaSSCGA As Double, ByVal varSubDiaRefeicao As Double, ByVal varNDiasFereicao As Double, ByVal varHorasSemanais As Double)
        Dim item As New TabelaDeImportacaoDados()

        item.NContribuinte = varNContribuinte

        item.VancimentoBase = varVancimentoBase

        item.TaxaSSCGA = varTaxaSSCGA

        item.SubDiaRefeicao = varSubDiaRefeicao

        item.NDiasFereicao = varNDiasFereicao

        item.HorasSemanais = varHorasSemanais

        ' Audit name for Save: the web user's name inside an HTTP request, otherwise the current
        ' thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes a full row over the one with the given key without loading it, so every column is
    ''' replaced. This method cannot leave a numeric column null or unchanged.
    ''' </summary>
    Public Shared Sub Update(ByVal varPK_TabelaDeImportacaoDados As Integer, ByVal varNContribuinte As String, ByVal varVancimentoBase As Double, ByVal varTaxaSSCGA As Double, ByVal varSubDiaRefeicao As Double, ByVal varNDiasFereicao As Double, ByVal varHorasSemanais As Double)
        Dim item As New TabelaDeImportacaoDados()

        item.PK_TabelaDeImportacaoDados = varPK_TabelaDeImportacaoDados

        item.NContribuinte = varNContribuinte

        item.VancimentoBase = varVancimentoBase

        item.TaxaSSCGA = varTaxaSSCGA

        item.SubDiaRefeicao = varSubDiaRefeicao

        item.NDiasFereicao = varNDiasFereicao

        item.HorasSemanais = varHorasSemanais

        ' Needed because the parameterless constructor marked the item new. Without this reset,
        ' Save would insert another row instead of updating.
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
    ''' Position-based lookup, valid only while GetTableSchema adds the key first.
    ''' </summary>
    Public Shared ReadOnly Property PK_TabelaDeImportacaoDadosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property NContribuinteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2 in the add order. It returns the schema column object, not a value.
    ''' </summary>
    Public Shared ReadOnly Property VancimentoBaseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaSSCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SubDiaRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NDiasFereicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSemanaisColumn() As TableSchema.TableColumn
        Get
            ' Index 6, the last column added. Inserting a column block earlier in GetTableSchema
            ' would shift this position.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field. This one is what lets
        ''' Columns compile around its shared members.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Name strings used by every property accessor. Each has to match a ColumnName set in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared PK_TabelaDeImportacaoDados As String = "PK_TabelaDeImportacaoDados"
        Public Shared NContribuinte As String = "NContribuinte"
        Public Shared VancimentoBase As String = "VancimentoBase"
        Public Shared TaxaSSCGA As String = "TaxaSSCGA"
        Public Shared SubDiaRefeicao As String = "SubDiaRefeicao"
        Public Shared NDiasFereicao As String = "NDiasFereicao"
        Public Shared HorasSemanais As String = "HorasSemanais"
    End Structure

#End Region

End Class
End Namespace
