' Maps one row of the DocumentoFormadorEventual table, served by the ProjectosFseProvider data
' service, onto a SubSonic ActiveRecord object. A shared table definition of 28 columns is built
' lazily, once, and registered with the provider. Every constructor, the Schema property,
' CreateQuery and the typed column getters reach it through SetSQLProps, so it exists before any
' row is defaulted, loaded or saved. Each property reads and writes its value through
' GetColumnValue and SetColumnValue, keyed by the name strings in the Columns structure. The 22
' nullable Double columns are exposed as plain Doubles, each with a paired HasValue flag that
' carries the null state. The shared Insert and Update methods take every column as an argument,
' fill a fresh instance and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace DAL
''' <summary>
''' ActiveRecord class which wraps the DocumentoFormadorEventual table.
''' </summary>
<Serializable()> _
Public Class DocumentoFormadorEventual
    Inherits ActiveRecord(Of DocumentoFormadorEventual)
#Region "Constructors"
    ''' <summary>
    ''' Default constructor for a new, unsaved row. It builds the schema first, then applies the
    ''' schema's column defaults through InitSetDefaults, then calls MarkNew so that a later Save
    ''' inserts a row instead of updating one.
    ''' </summary>
    Public Sub New()
        ' Must come before the defaults step, because the defaults are read from the column
        ' definitions this call builds. After the first call it does nothing beyond the
        ' IsSchemaInitialized check.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Variant for new rows that skips InitSetDefaults. With True it calls ForceDefaults instead.
    ''' With False no defaults step runs at all and the object starts from whatever the base class
    ''' holds. In both cases the object is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
	''' <summary>
	''' Private wrapper so the constructors apply the base class defaults in one named step. The
	''' useDatabaseDefaults constructor is the only constructor that does not call it.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
    ''' <summary>
    ''' Loads the stored row whose key column Pk_DocumentoFormadorEventual matches keyID. Defaults
    ''' are applied before LoadByKey runs. Unlike the first two constructors, this one never calls
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column name and value, for example New
    ''' DocumentoFormadorEventual(Columns.Fk_Documento, 7). Passing a name from the Columns
    ''' structure keeps the string identical to the ColumnName registered in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
#End Region
	
#Region "Schema and Query Accessor"
	''' <summary>
	''' Returns a SubSonic Query bound to this table. Because it goes through the Schema property,
	''' the table definition is built even if no instance has been created yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
    ''' <summary>
    ''' Shared accessor for the table definition. BaseSchema stays Nothing until GetTableSchema
    ''' first completes, so this getter builds it on demand; from then on it returns that same
    ''' registered table object.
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
    ''' Protected entry point used by every constructor and by Schema. It only forwards to
    ''' GetTableSchema, which holds the once-only guard.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub    

    ''' <summary>
    ''' Builds the column list only while IsSchemaInitialized is false. Columns are added in a fixed
    ''' order, and the typed column getters later read them back by position. Inserting or
    ''' reordering a column here therefore shifts every index after it, and those getters must be
    ''' renumbered to match.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The table is created against the ProjectosFseProvider data service. The AddSchema
            ' call at the end must use the same provider name, or the definition is registered
            ' with a different provider than the one the table is bound to.
            Dim tbl As TableSchema.Table = New TableSchema.Table("DocumentoFormadorEventual", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"

            ' Index 0 is the integer primary key. AutoIncrement is set, so the database assigns
            ' the value. That is why Insert takes no key argument, while Update needs one to pick
            ' its row.
            Dim colvarPk_DocumentoFormadorEventual As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarPk_DocumentoFormadorEventual.ColumnName = "Pk_DocumentoFormadorEventual"
            colvarPk_DocumentoFormadorEventual.DataType = DbType.Int32
            colvarPk_DocumentoFormadorEventual.MaxLength = 0
            ' AutoIncrement together with IsPrimaryKey marks this as the one column the object
            ' does not supply on insert.
            colvarPk_DocumentoFormadorEventual.AutoIncrement = True
            colvarPk_DocumentoFormadorEventual.IsNullable = False
            colvarPk_DocumentoFormadorEventual.IsPrimaryKey = True
            colvarPk_DocumentoFormadorEventual.IsForeignKey = False
            colvarPk_DocumentoFormadorEventual.IsReadOnly = False
            tbl.Columns.Add(colvarPk_DocumentoFormadorEventual)

            ' Indices 1 to 4 are the four Fk_ integer columns. All four are non-nullable, which
            ' matches their plain Integer properties that have no HasValue companion.
            Dim colvarFk_Formador As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_Formador.ColumnName = "Fk_Formador"
            colvarFk_Formador.DataType = DbType.Int32
            colvarFk_Formador.MaxLength = 0
            colvarFk_Formador.AutoIncrement = False
            colvarFk_Formador.IsNullable = False
            colvarFk_Formador.IsPrimaryKey = False
            ' IsForeignKey is False on this and every other column, so the schema itself records
            ' no relation to other tables; the Fk_ columns are plain integers at this level.
            colvarFk_Formador.IsForeignKey = False
            colvarFk_Formador.IsReadOnly = False
            tbl.Columns.Add(colvarFk_Formador)

            ' Index 2. Its definition is identical in shape to Fk_Formador; only the name differs.
            Dim colvarFk_Rubrica As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_Rubrica.ColumnName = "Fk_Rubrica"
            colvarFk_Rubrica.DataType = DbType.Int32
            colvarFk_Rubrica.MaxLength = 0
            colvarFk_Rubrica.AutoIncrement = False
            colvarFk_Rubrica.IsNullable = False
            colvarFk_Rubrica.IsPrimaryKey = False
            colvarFk_Rubrica.IsForeignKey = False
            colvarFk_Rubrica.IsReadOnly = False
            tbl.Columns.Add(colvarFk_Rubrica)

            ' Index 3, the column the loading example for the name-and-value constructor uses.
            Dim colvarFk_Documento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_Documento.ColumnName = "Fk_Documento"
            colvarFk_Documento.DataType = DbType.Int32
            colvarFk_Documento.MaxLength = 0
            colvarFk_Documento.AutoIncrement = False
            colvarFk_Documento.IsNullable = False
            colvarFk_Documento.IsPrimaryKey = False
            colvarFk_Documento.IsForeignKey = False
            colvarFk_Documento.IsReadOnly = False
            tbl.Columns.Add(colvarFk_Documento)

            ' Index 4, the last non-nullable column. Everything added after it allows null.
            Dim colvarFk_FormandoEventual As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFk_FormandoEventual.ColumnName = "Fk_FormandoEventual"
            colvarFk_FormandoEventual.DataType = DbType.Int32
            colvarFk_FormandoEventual.MaxLength = 0
            colvarFk_FormandoEventual.AutoIncrement = False
            colvarFk_FormandoEventual.IsNullable = False
            colvarFk_FormandoEventual.IsPrimaryKey = False
            colvarFk_FormandoEventual.IsForeignKey = False
            colvarFk_FormandoEventual.IsReadOnly = False
            tbl.Columns.Add(colvarFk_FormandoEventual)

            ' From index 5 on, every numeric column is a nullable Double with MaxLength 0. That
            ' nullability is why their properties read through Nullable(Of Double) and come with
            ' HasValue companions.
            Dim colvarTotalRemuneracaoEfectiva As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalRemuneracaoEfectiva.ColumnName = "TotalRemuneracaoEfectiva"
            colvarTotalRemuneracaoEfectiva.DataType = DbType.Double
            colvarTotalRemuneracaoEfectiva.MaxLength = 0
            colvarTotalRemuneracaoEfectiva.AutoIncrement = False
            ' IsNullable True here is what lets the HasValue setter store Nothing in this column.
            colvarTotalRemuneracaoEfectiva.IsNullable = True
            colvarTotalRemuneracaoEfectiva.IsPrimaryKey = False
            colvarTotalRemuneracaoEfectiva.IsForeignKey = False
            colvarTotalRemuneracaoEfectiva.IsReadOnly = False
            tbl.Columns.Add(colvarTotalRemuneracaoEfectiva)

            Dim colvarRemuneracaoHora As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarRemuneracaoHora.ColumnName = "RemuneracaoHora"
            colvarRemuneracaoHora.DataType = DbType.Double
            colvarRemuneracaoHora.MaxLength = 0
            colvarRemuneracaoHora.AutoIncrement = False
            colvarRemuneracaoHora.IsNullable = True
            colvarRemuneracaoHora.IsPrimaryKey = False
            colvarRemuneracaoHora.IsForeignKey = False
            colvarRemuneracaoHora.IsReadOnly = False
            tbl.Columns.Add(colvarRemuneracaoHora)

            Dim colvarNHorasProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNHorasProjecto.ColumnName = "NHorasProjecto"
            colvarNHorasProjecto.DataType = DbType.Double
            colvarNHorasProjecto.MaxLength = 0
            colvarNHorasProjecto.AutoIncrement = False
            colvarNHorasProjecto.IsNullable = True
            colvarNHorasProjecto.IsPrimaryKey = False
            colvarNHorasProjecto.IsForeignKey = False
            colvarNHorasProjecto.IsReadOnly = False
            tbl.Columns.Add(colvarNHorasProjecto)

            Dim colvarTotalProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalProjecto.ColumnName = "TotalProjecto"
            colvarTotalProjecto.DataType = DbType.Double
            colvarTotalProjecto.MaxLength = 0
            colvarTotalProjecto.AutoIncrement = False
            colvarTotalProjecto.IsNullable = True
            colvarTotalProjecto.IsPrimaryKey = False
            colvarTotalProjecto.IsForeignKey = False
            colvarTotalProjecto.IsReadOnly = False
            tbl.Columns.Add(colvarTotalProjecto)

            Dim colvarTotalImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalImputado.ColumnName = "TotalImputado"
            colvarTotalImputado.DataType = DbType.Double
            colvarTotalImputado.MaxLength = 0
            colvarTotalImputado.AutoIncrement = False
            colvarTotalImputado.IsNullable = True
            colvarTotalImputado.IsPrimaryKey = False
            colvarTotalImputado.IsForeignKey = False
            colvarTotalImputado.IsReadOnly = False
            tbl.Columns.Add(colvarTotalImputado)

            Dim colvarNHorasImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNHorasImputado.ColumnName = "NHorasImputado"
            colvarNHorasImputado.DataType = DbType.Double
            colvarNHorasImputado.MaxLength = 0
            colvarNHorasImputado.AutoIncrement = False
            colvarNHorasImputado.IsNullable = True
            colvarNHorasImputado.IsPrimaryKey = False
            colvarNHorasImputado.IsForeignKey = False
            colvarNHorasImputado.IsReadOnly = False
            tbl.Columns.Add(colvarNHorasImputado)

            Dim colvarRemHora As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarRemHora.ColumnName = "RemHora"
            colvarRemHora.DataType = DbType.Double
            colvarRemHora.MaxLength = 0
            colvarRemHora.AutoIncrement = False
            colvarRemHora.IsNullable = True
            colvarRemHora.IsPrimaryKey = False
            colvarRemHora.IsForeignKey = False
            colvarRemHora.IsReadOnly = False
            tbl.Columns.Add(colvarRemHora)

            ' Index 12. Like every other Double column, it is defined without any range, so the
            ' schema accepts any Double.
            Dim colvarPercentagemImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarPercentagemImputado.ColumnName = "PercentagemImputado"
            colvarPercentagemImputado.DataType = DbType.Double
            colvarPercentagemImputado.MaxLength = 0
            colvarPercentagemImputado.AutoIncrement = False
            colvarPercentagemImputado.IsNullable = True
            colvarPercentagemImputado.IsPrimaryKey = False
            colvarPercentagemImputado.IsForeignKey = False
            colvarPercentagemImputado.IsReadOnly = False
            tbl.Columns.Add(colvarPercentagemImputado)

            Dim colvarNFVencimentoImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNFVencimentoImputado.ColumnName = "NFVencimentoImputado"
            colvarNFVencimentoImputado.DataType = DbType.Double
            colvarNFVencimentoImputado.MaxLength = 0
            colvarNFVencimentoImputado.AutoIncrement = False
            colvarNFVencimentoImputado.IsNullable = True
            colvarNFVencimentoImputado.IsPrimaryKey = False
            colvarNFVencimentoImputado.IsForeignKey = False
            colvarNFVencimentoImputado.IsReadOnly = False
            tbl.Columns.Add(colvarNFVencimentoImputado)

            ' Index 14, the last Double column before the single text column.
            Dim colvarTotalAbonosImputado As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalAbonosImputado.ColumnName = "TotalAbonosImputado"
            colvarTotalAbonosImputado.DataType = DbType.Double
            colvarTotalAbonosImputado.MaxLength = 0
            colvarTotalAbonosImputado.AutoIncrement = False
            colvarTotalAbonosImputado.IsNullable = True
            colvarTotalAbonosImputado.IsPrimaryKey = False
            colvarTotalAbonosImputado.IsForeignKey = False
            colvarTotalAbonosImputado.IsReadOnly = False
            tbl.Columns.Add(colvarTotalAbonosImputado)

            ' Index 15 is the only text column, a String of at most 200 characters. It is also the
            ' only nullable column without a HasValue companion, since a String property can hold
            ' Nothing directly.
            Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarObservacoes.ColumnName = "Observacoes"
            colvarObservacoes.DataType = DbType.String
            ' The 200-character limit exists only in this definition; the Observacoes property
            ' performs no length check of its own.
            colvarObservacoes.MaxLength = 200
            colvarObservacoes.AutoIncrement = False
            colvarObservacoes.IsNullable = True
            colvarObservacoes.IsPrimaryKey = False
            colvarObservacoes.IsForeignKey = False
            colvarObservacoes.IsReadOnly = False
            tbl.Columns.Add(colvarObservacoes)

            ' The remaining twelve columns, indices 16 through 27, repeat the nullable Double
            ' definition. VencimentoMensal is 16 and TotalImputadoCandidatura is 27, matching the
            ' typed column getters.
            Dim colvarVencimentoMensal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarVencimentoMensal.ColumnName = "VencimentoMensal"
            colvarVencimentoMensal.DataType = DbType.Double
            colvarVencimentoMensal.MaxLength = 0
            colvarVencimentoMensal.AutoIncrement = False
            colvarVencimentoMensal.IsNullable = True
            colvarVencimentoMensal.IsPrimaryKey = False
            colvarVencimentoMensal.IsForeignKey = False
            colvarVencimentoMensal.IsReadOnly = False
            tbl.Columns.Add(colvarVencimentoMensal)

            Dim colvarTaxaSSCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTaxaSSCGA.ColumnName = "TaxaSSCGA"
            colvarTaxaSSCGA.DataType = DbType.Double
            colvarTaxaSSCGA.MaxLength = 0
            colvarTaxaSSCGA.AutoIncrement = False
            colvarTaxaSSCGA.IsNullable = True
            colvarTaxaSSCGA.IsPrimaryKey = False
            colvarTaxaSSCGA.IsForeignKey = False
            colvarTaxaSSCGA.IsReadOnly = False
            tbl.Columns.Add(colvarTaxaSSCGA)

            Dim colvarValorSSCGA As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarValorSSCGA.ColumnName = "ValorSSCGA"
            colvarValorSSCGA.DataType = DbType.Double
            colvarValorSSCGA.MaxLength = 0
            colvarValorSSCGA.AutoIncrement = False
            colvarValorSSCGA.IsNullable = True
            colvarValorSSCGA.IsPrimaryKey = False
            colvarValorSSCGA.IsForeignKey = False
            colvarValorSSCGA.IsReadOnly = False
            tbl.Columns.Add(colvarValorSSCGA)

            Dim colvarSubDiaRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarSubDiaRefeicao.ColumnName = "SubDiaRefeicao"
            colvarSubDiaRefeicao.DataType = DbType.Double
            colvarSubDiaRefeicao.MaxLength = 0
            colvarSubDiaRefeicao.AutoIncrement = False
            colvarSubDiaRefeicao.IsNullable = True
            colvarSubDiaRefeicao.IsPrimaryKey = False
            colvarSubDiaRefeicao.IsForeignKey = False
            colvarSubDiaRefeicao.IsReadOnly = False
            tbl.Columns.Add(colvarSubDiaRefeicao)

            Dim colvarNumDiasUteisRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNumDiasUteisRefeicao.ColumnName = "NumDiasUteisRefeicao"
            colvarNumDiasUteisRefeicao.DataType = DbType.Double
            colvarNumDiasUteisRefeicao.MaxLength = 0
            colvarNumDiasUteisRefeicao.AutoIncrement = False
            colvarNumDiasUteisRefeicao.IsNullable = True
            colvarNumDiasUteisRefeicao.IsPrimaryKey = False
            colvarNumDiasUteisRefeicao.IsForeignKey = False
            colvarNumDiasUteisRefeicao.IsReadOnly = False
            tbl.Columns.Add(colvarNumDiasUteisRefeicao)

            Dim colvarTotalRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalRefeicao.ColumnName = "TotalRefeicao"
            colvarTotalRefeicao.DataType = DbType.Double
            colvarTotalRefeicao.MaxLength = 0
            colvarTotalRefeicao.AutoIncrement = False
            colvarTotalRefeicao.IsNullable = True
            colvarTotalRefeicao.IsPrimaryKey = False
            colvarTotalRefeicao.IsForeignKey = False
            colvarTotalRefeicao.IsReadOnly = False
            tbl.Columns.Add(colvarTotalRefeicao)

            Dim colvarHorasSemanais As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = False
            colvarHorasSemanais.IsNullable = True
            colvarHorasSemanais.IsPrimaryKey = False
            colvarHorasSemanais.IsForeignKey = False
            colvarHorasSemanais.IsReadOnly = False
            tbl.Columns.Add(colvarHorasSemanais)

            Dim colvarCustoHoraPOPH As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCustoHoraPOPH.ColumnName = "CustoHoraPOPH"
            colvarCustoHoraPOPH.DataType = DbType.Double
            colvarCustoHoraPOPH.MaxLength = 0
            colvarCustoHoraPOPH.AutoIncrement = False
            colvarCustoHoraPOPH.IsNullable = True
            colvarCustoHoraPOPH.IsPrimaryKey = False
            colvarCustoHoraPOPH.IsForeignKey = False
            colvarCustoHoraPOPH.IsReadOnly = False
            tbl.Columns.Add(colvarCustoHoraPOPH)

            Dim colvarHorasMensaisLectivas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarHorasMensaisLectivas.ColumnName = "HorasMensaisLectivas"
            colvarHorasMensaisLectivas.DataType = DbType.Double
            colvarHorasMensaisLectivas.MaxLength = 0
            colvarHorasMensaisLectivas.AutoIncrement = False
            colvarHorasMensaisLectivas.IsNullable = True
            colvarHorasMensaisLectivas.IsPrimaryKey = False
            colvarHorasMensaisLectivas.IsForeignKey = False
            colvarHorasMensaisLectivas.IsReadOnly = False
            tbl.Columns.Add(colvarHorasMensaisLectivas)

            Dim colvarHorasMensaisNaoLectivas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarHorasMensaisNaoLectivas.ColumnName = "HorasMensaisNaoLectivas"
            colvarHorasMensaisNaoLectivas.DataType = DbType.Double
            colvarHorasMensaisNaoLectivas.MaxLength = 0
            colvarHorasMensaisNaoLectivas.AutoIncrement = False
            colvarHorasMensaisNaoLectivas.IsNullable = True
            colvarHorasMensaisNaoLectivas.IsPrimaryKey = False
            colvarHorasMensaisNaoLectivas.IsForeignKey = False
            colvarHorasMensaisNaoLectivas.IsReadOnly = False
            tbl.Columns.Add(colvarHorasMensaisNaoLectivas)

            Dim colvarTotalHorasMensais As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalHorasMensais.ColumnName = "TotalHorasMensais"
            colvarTotalHorasMensais.DataType = DbType.Double
            colvarTotalHorasMensais.MaxLength = 0
            colvarTotalHorasMensais.AutoIncrement = False
            colvarTotalHorasMensais.IsNullable = True
            colvarTotalHorasMensais.IsPrimaryKey = False
            colvarTotalHorasMensais.IsForeignKey = False
            colvarTotalHorasMensais.IsReadOnly = False
            tbl.Columns.Add(colvarTotalHorasMensais)

            ' Last column added, index 27. At this point tbl.Columns holds 28 entries.
            Dim colvarTotalImputadoCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalImputadoCandidatura.ColumnName = "TotalImputadoCandidatura"
            colvarTotalImputadoCandidatura.DataType = DbType.Double
            colvarTotalImputadoCandidatura.MaxLength = 0
            colvarTotalImputadoCandidatura.AutoIncrement = False
            colvarTotalImputadoCandidatura.IsNullable = True
            colvarTotalImputadoCandidatura.IsPrimaryKey = False
            colvarTotalImputadoCandidatura.IsForeignKey = False
            colvarTotalImputadoCandidatura.IsReadOnly = False
            tbl.Columns.Add(colvarTotalImputadoCandidatura)

            ' BaseSchema is assigned only after all 28 columns are added. AddSchema then registers
            ' the finished table under its table name with the same provider used to create it.
            BaseSchema = tbl
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoFormadorEventual", tbl)
        End If
    End Sub

#End Region

#Region "Props"
		
	''' <summary>
	''' Primary key property. It reads through GetColumnValue(Of Integer) because the column is not
	''' nullable. Update assigns it before saving so the save targets that row; Insert never assigns
	''' it.
	''' </summary>
	<XmlAttribute("Pk_DocumentoFormadorEventual")> _
	Public Property Pk_DocumentoFormadorEventual() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoFormadorEventual)
		End Get
		Set
			SetColumnValue(Columns.Pk_DocumentoFormadorEventual, value)
		End Set
	End Property
	
	''' <summary>
	''' Each Fk_ property is a plain Integer get/set keyed by its Columns name. When the object is
	''' XML-serialized, each appears as an attribute with the same name as the column.
	''' </summary>
	<XmlAttribute("Fk_Formador")> _
	Public Property Fk_Formador() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Formador)
		End Get
		Set
			SetColumnValue(Columns.Fk_Formador, value)
		End Set
	End Property
	
	''' <summary>
	''' Same shape as Fk_Formador. The Integer type means the value cannot be set to null through
	''' this property.
	''' </summary>
	<XmlAttribute("Fk_Rubrica")> _
	Public Property Fk_Rubrica() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Rubrica)
		End Get
		Set
			SetColumnValue(Columns.Fk_Rubrica, value)
		End Set
	End Property
	
	<XmlAttribute("Fk_Documento")> _
	Public Property Fk_Documento() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Documento)
		End Get
		Set
			SetColumnValue(Columns.Fk_Documento, value)
		End Set
	End Property
	
	<XmlAttribute("Fk_FormandoEventual")> _
	Public Property Fk_FormandoEventual() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_FormandoEventual)
		End Get
		Set
			SetColumnValue(Columns.Fk_FormandoEventual, value)
		End Set
	End Property
	
	''' <summary>
	''' A nullable Double exposed as a Double, so a null column reads back as 0. For example, a
	''' stored NULL and a stored 0 both make this getter return 0; only
	''' TotalRemuneracaoEfectivaHasValue tells them apart.
	''' </summary>
	<XmlAttribute("TotalRemuneracaoEfectiva")> _
	Public Property TotalRemuneracaoEfectiva() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva)
			' The getter tests HasValue and substitutes 0, because reading a.Value on an empty
			' Nullable(Of Double) throws InvalidOperationException.
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			' The setter always stores a concrete Double, so assigning through this property can
			' never make the column null; only the HasValue setter can.
			SetColumnValue(Columns.TotalRemuneracaoEfectiva, value)
		End Set
	End Property
	
	''' <summary>
	''' XmlIgnore keeps this flag out of XML output, so serialized objects carry only the Double
	''' attribute, which reads 0 when the column is null. The getter returns True exactly when the
	''' stored value is not null.
	''' </summary>
	<XmlIgnore()> _
	Public Property TotalRemuneracaoEfectivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' False clears the column to null. True turns a null column into 0. True on a column
            ' that already holds a number changes nothing. Example: with 40.5 stored, setting True
            ' keeps 40.5, while setting False and then True leaves 0.
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva)
            If Not value Then
                SetColumnValue(Columns.TotalRemuneracaoEfectiva, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                ' Is binds more tightly than And, so this branch runs only when True was requested
                ' and the column is currently null.
                SetColumnValue(Columns.TotalRemuneracaoEfectiva, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Uses the same null-to-0 reading as the other Double columns. RemuneracaoHoraHasValue is the
	''' only way to tell an unset value from a stored 0.
	''' </summary>
	<XmlAttribute("RemuneracaoHora")> _
	Public Property RemuneracaoHora() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoHora)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.RemuneracaoHora, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property RemuneracaoHoraHasValue() As Boolean
        Get
            ' Comparing a Nullable(Of Double) with Is Nothing yields True when it holds no value,
            ' so this getter returns the inverse of the stored value's HasValue.
            If GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoHora) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoHora)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoHora, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.RemuneracaoHora, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Worked case: if the defaults leave this column null, NHorasProjecto reads 0 and
	''' NHorasProjectoHasValue reads False. After NHorasProjecto = 0, the getter still reads 0 but
	''' HasValue becomes True.
	''' </summary>
	<XmlAttribute("NHorasProjecto")> _
	Public Property NHorasProjecto() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NHorasProjecto)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.NHorasProjecto, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NHorasProjectoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NHorasProjecto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' The current value is read first so the True branch can tell a null column from one
            ' holding a number. The False branch never needs it.
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.NHorasProjecto)
            If Not value Then
                SetColumnValue(Columns.NHorasProjecto, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.NHorasProjecto, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Nothing in this class derives TotalProjecto from other columns; whatever the caller assigns
	''' is stored as given.
	''' </summary>
	<XmlAttribute("TotalProjecto")> _
	Public Property TotalProjecto() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalProjecto)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalProjecto, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalProjectoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalProjecto) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalProjecto)
            If Not value Then
                SetColumnValue(Columns.TotalProjecto, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalProjecto, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Insert and Update always pass a Double for this column, so rows they write hold a number
	''' here. A null appears only if the column was null when loaded or was cleared through
	''' TotalImputadoHasValue = False.
	''' </summary>
	<XmlAttribute("TotalImputado")> _
	Public Property TotalImputado() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputado)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalImputado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Setting TotalImputadoHasValue = True on a loaded row that already holds, say, 1200
            ' leaves 1200 in place; neither branch fires.
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputado)
            If Not value Then
                SetColumnValue(Columns.TotalImputado, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalImputado, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' The XmlAttribute name equals the column name and the Columns entry. Renaming one without the
	''' others changes the serialized form without changing the stored column.
	''' </summary>
	<XmlAttribute("NHorasImputado")> _
	Public Property NHorasImputado() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NHorasImputado)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.NHorasImputado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NHorasImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NHorasImputado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.NHorasImputado)
            If Not value Then
                SetColumnValue(Columns.NHorasImputado, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.NHorasImputado, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' RemHora is its own column at index 11, separate from RemuneracaoHora at index 6. The two are
	''' stored and read independently, and neither setter touches the other.
	''' </summary>
	<XmlAttribute("RemHora")> _
	Public Property RemHora() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemHora)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.RemHora, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property RemHoraHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.RemHora) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.RemHora)
            If Not value Then
                SetColumnValue(Columns.RemHora, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.RemHora, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Stored as a raw Double with no range check, and this class neither scales nor clamps it, so
	''' 0.25 and 25 are both kept exactly as assigned.
	''' </summary>
	<XmlAttribute("PercentagemImputado")> _
	Public Property PercentagemImputado() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemImputado)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.PercentagemImputado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property PercentagemImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemImputado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemImputado)
            If Not value Then
                SetColumnValue(Columns.PercentagemImputado, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.PercentagemImputado, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Same pattern: a null reads as 0, and NFVencimentoImputadoHasValue reports whether a number
	''' is actually stored.
	''' </summary>
	<XmlAttribute("NFVencimentoImputado")> _
	Public Property NFVencimentoImputado() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NFVencimentoImputado)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.NFVencimentoImputado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NFVencimentoImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NFVencimentoImputado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.NFVencimentoImputado)
            If Not value Then
                SetColumnValue(Columns.NFVencimentoImputado, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.NFVencimentoImputado, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Backed by index 14, the last Double column before Observacoes in the schema order.
	''' </summary>
	<XmlAttribute("TotalAbonosImputado")> _
	Public Property TotalAbonosImputado() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalAbonosImputado)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalAbonosImputado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalAbonosImputadoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalAbonosImputado) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalAbonosImputado)
            If Not value Then
                SetColumnValue(Columns.TotalAbonosImputado, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalAbonosImputado, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' A String property read with GetColumnValue(Of String); it has no HasValue companion and no
	''' length check here.
	''' </summary>
	<XmlAttribute("Observacoes")> _
	Public Property Observacoes() As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set
			SetColumnValue(Columns.Observacoes, value)
		End Set
	End Property
	
	''' <summary>
	''' Backed by index 16, the first column after the text column. It reads 0 when the stored value
	''' is null.
	''' </summary>
	<XmlAttribute("VencimentoMensal")> _
	Public Property VencimentoMensal() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencimentoMensal)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.VencimentoMensal, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property VencimentoMensalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.VencimentoMensal) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.VencimentoMensal)
            If Not value Then
                SetColumnValue(Columns.VencimentoMensal, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.VencimentoMensal, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' TaxaSSCGA and ValorSSCGA are separate stored columns, and no code in this class keeps one
	''' consistent with the other.
	''' </summary>
	<XmlAttribute("TaxaSSCGA")> _
	Public Property TaxaSSCGA() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSSCGA)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TaxaSSCGA, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TaxaSSCGAHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSSCGA) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaSSCGA)
            If Not value Then
                SetColumnValue(Columns.TaxaSSCGA, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TaxaSSCGA, 0)
                Return
            End If
        End Set
    End Property
	
	<XmlAttribute("ValorSSCGA")> _
	Public Property ValorSSCGA() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSSCGA)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.ValorSSCGA, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ValorSSCGAHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.ValorSSCGA) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSSCGA)
            If Not value Then
                SetColumnValue(Columns.ValorSSCGA, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.ValorSSCGA, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' SubDiaRefeicao, NumDiasUteisRefeicao and TotalRefeicao are three independent stored values.
	''' For example, setting SubDiaRefeicao = 4.5 leaves TotalRefeicao unchanged, because nothing
	''' here recalculates it.
	''' </summary>
	<XmlAttribute("SubDiaRefeicao")> _
	Public Property SubDiaRefeicao() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SubDiaRefeicao)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.SubDiaRefeicao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property SubDiaRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.SubDiaRefeicao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.SubDiaRefeicao)
            If Not value Then
                SetColumnValue(Columns.SubDiaRefeicao, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.SubDiaRefeicao, 0)
                Return
            End If
        End Set
    End Property
	
	<XmlAttribute("NumDiasUteisRefeicao")> _
	Public Property NumDiasUteisRefeicao() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasUteisRefeicao)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.NumDiasUteisRefeicao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property NumDiasUteisRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasUteisRefeicao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasUteisRefeicao)
            If Not value Then
                SetColumnValue(Columns.NumDiasUteisRefeicao, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.NumDiasUteisRefeicao, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' The stored total is returned as is, not computed from the two preceding columns; a null
	''' stored total reads 0 even when both of those hold numbers.
	''' </summary>
	<XmlAttribute("TotalRefeicao")> _
	Public Property TotalRefeicao() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalRefeicao)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalRefeicao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalRefeicaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalRefeicao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalRefeicao)
            If Not value Then
                SetColumnValue(Columns.TotalRefeicao, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalRefeicao, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Same null-to-0 reading; HorasSemanaisHasValue = False is the way to store null here.
	''' </summary>
	<XmlAttribute("HorasSemanais")> _
	Public Property HorasSemanais() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasSemanais)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasSemanais, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property HorasSemanaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.HorasSemanais) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.HorasSemanais)
            If Not value Then
                SetColumnValue(Columns.HorasSemanais, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.HorasSemanais, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Same pattern. The column name is used exactly as it stands in the schema, XML attribute and
	''' Columns entry.
	''' </summary>
	<XmlAttribute("CustoHoraPOPH")> _
	Public Property CustoHoraPOPH() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoHoraPOPH)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.CustoHoraPOPH, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CustoHoraPOPHHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.CustoHoraPOPH) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.CustoHoraPOPH)
            If Not value Then
                SetColumnValue(Columns.CustoHoraPOPH, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.CustoHoraPOPH, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Example: with HorasMensaisLectivas = 80 and HorasMensaisNaoLectivas = 20, TotalHorasMensais
	''' still reads whatever was last set, or 0 if null, because it is stored and not summed.
	''' </summary>
	<XmlAttribute("HorasMensaisLectivas")> _
	Public Property HorasMensaisLectivas() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisLectivas)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasMensaisLectivas, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property HorasMensaisLectivasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisLectivas) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasMensaisLectivas, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.HorasMensaisLectivas, 0)
                Return
            End If
        End Set
    End Property
	
	<XmlAttribute("HorasMensaisNaoLectivas")> _
	Public Property HorasMensaisNaoLectivas() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisNaoLectivas)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasMensaisNaoLectivas, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property HorasMensaisNaoLectivasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisNaoLectivas) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.HorasMensaisNaoLectivas)
            If Not value Then
                SetColumnValue(Columns.HorasMensaisNaoLectivas, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.HorasMensaisNaoLectivas, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' Backed by index 26. It is independent of the lectivas and nao lectivas columns even though
	''' all three are held together on this object.
	''' </summary>
	<XmlAttribute("TotalHorasMensais")> _
	Public Property TotalHorasMensais() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalHorasMensais)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalHorasMensais, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalHorasMensaisHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalHorasMensais) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalHorasMensais)
            If Not value Then
                SetColumnValue(Columns.TotalHorasMensais, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalHorasMensais, 0)
                Return
            End If
        End Set
    End Property
	
	''' <summary>
	''' The last property, backed by index 27, the final column added in GetTableSchema.
	''' </summary>
	<XmlAttribute("TotalImputadoCandidatura")> _
	Public Property TotalImputadoCandidatura() As Double
		Get
			Dim a As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputadoCandidatura)
			If Not a.HasValue Then
				Return 0
			Else
				Return a.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.TotalImputadoCandidatura, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property TotalImputadoCandidaturaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputadoCandidatura) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            Dim value0 = GetColumnValue(Of Nullable(Of Double))(Columns.TotalImputadoCandidatura)
            If Not value Then
                SetColumnValue(Columns.TotalImputadoCandidatura, Nothing)
                Return
            ElseIf value And value0 Is Nothing Then
                SetColumnValue(Columns.TotalImputadoCandidatura, 0)
                Return
            End If
        End Set
    End Property
	
    #End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Builds a new row from one argument per column except the key. It uses the default
    ''' constructor, so the schema is built, defaults are applied and the object is marked new.
    ''' Every Double argument becomes a non-null value, so only Observacoes can end up null, when
    ''' varObservacoes is Nothing. The database supplies Pk_DocumentoFormadorEventual.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Formador As Integer, ByVal varFk_Rubrica As Integer, ByVal varFk_Documento As Integer, ByVal varFk_FormandoEventual As Integer, ByVal varTotalRemuneracaoEfectiva As Double, ByVal varRemuneracaoHora As Double, ByVal varNHorasProjecto As Double, ByVal varTotalProjecto As Double, ByVal varTotalImputado As Double, ByVal varNHorasImputado As Double, ByVal varRemHora As Double, ByVal varPercentagemImputado As Double, ByVal varNFVencimentoImputado As Double, ByVal varTotalAbonosImputado As Double, ByVal varObservacoes As String, ByVal varVencimentoMensal As Double, ByVal varTaxaSSCGA As Double, ByVal varValorSSCGA As Double, ByVal varSubDiaRefeicao As Double, ByVal varNumDiasUteisRefeicao As Double, ByVal varTotalRefeicao As Double, ByVal varHorasSemanais As Double, ByVal varCustoHoraPOPH As Double, ByVal varHorasMensaisLectivas As Double, ByVal varHorasMensaisNaoLectivas As Double, ByVal varTotalHorasMensais As Double, ByVal varTotalImputadoCandidatura As Double)
        Dim item As DocumentoFormadorEventual = New DocumentoFormadorEventual()
        item.Fk_Formador = varFk_Formador
        item.Fk_Rubrica = varFk_Rubrica
        item.Fk_Documento = varFk_Documento
        item.Fk_FormandoEventual = varFk_FormandoEventual
        item.TotalRemuneracaoEfectiva = varTotalRemuneracaoEfectiva
        item.RemuneracaoHora = varRemuneracaoHora
        item.NHorasProjecto = varNHorasProjecto
        item.TotalProjecto = varTotalProjecto
        item.TotalImputado = varTotalImputado
        item.NHorasImputado = varNHorasImputado
        item.RemHora = varRemHora
        item.PercentagemImputado = varPercentagemImputado
        item.NFVencimentoImputado = varNFVencimentoImputado
        item.TotalAbonosImputado = varTotalAbonosImputado
        item.Observacoes = varObservacoes
        item.VencimentoMensal = varVencimentoMensal
        item.TaxaSSCGA = varTaxaSSCGA
        item.ValorSSCGA = varValorSSCGA
        item.SubDiaRefeicao = varSubDiaRefeicao
        item.NumDiasUteisRefeicao = varNumDiasUteisRefeicao
        item.TotalRefeicao = varTotalRefeicao
        item.HorasSemanais = varHorasSemanais
        item.CustoHoraPOPH = varCustoHoraPOPH
        item.HorasMensaisLectivas = varHorasMensaisLectivas
        item.HorasMensaisNaoLectivas = varHorasMensaisNaoLectivas
        item.TotalHorasMensais = varTotalHorasMensais
        ' All 27 non-key columns are assigned before Save. Values left at the defaults by
        ' InitSetDefaults are overwritten by these arguments.
        item.TotalImputadoCandidatura = varTotalImputadoCandidatura
        ' The name passed to Save is taken from the web request's user when HttpContext.Current
        ' exists, and from the thread's current principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh object instead of loading the row, assigns the key and every column from the
    ''' arguments, then clears IsNew so Save updates the row with that key. The caller must
    ''' therefore supply every column's intended value, not only the ones that changed.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DocumentoFormadorEventual As Integer, ByVal varFk_Formador As Integer, ByVal varFk_Rubrica As Integer, ByVal varFk_Documento As Integer, ByVal varFk_FormandoEventual As Integer, ByVal varTotalRemuneracaoEfectiva As Double, ByVal varRemuneracaoHora As Double, ByVal varNHorasProjecto As Double, ByVal varTotalProjecto As Double, ByVal varTotalImputado As Double, ByVal varNHorasImputado As Double, ByVal varRemHora As Double, ByVal varPercentagemImputado As Double, ByVal varNFVencimentoImputado As Double, ByVal varTotalAbonosImputado As Double, ByVal varObservacoes As String, ByVal varVencimentoMensal As Double, ByVal varTaxaSSCGA As Double, ByVal varValorSSCGA As Double, ByVal varSubDiaRefeicao As Double, ByVal varNumDiasUteisRefeicao As Double, ByVal varTotalRefeicao As Double, ByVal varHorasSemanais As Double, ByVal varCustoHoraPOPH As Double, ByVal varHorasMensaisLectivas As Double, ByVal varHorasMensaisNaoLectivas As Double, ByVal varTotalHorasMensais As Double, ByVal varTotalImputadoCandidatura As Double)
        Dim item As DocumentoFormadorEventual = New DocumentoFormadorEventual()
        ' The key must be assigned before Save, because it identifies which stored row the update
        ' targets.
        item.Pk_DocumentoFormadorEventual = varPk_DocumentoFormadorEventual
        item.Fk_Formador = varFk_Formador
        item.Fk_Rubrica = varFk_Rubrica
        item.Fk_Documento = varFk_Documento
        item.Fk_FormandoEventual = varFk_FormandoEventual
        item.TotalRemuneracaoEfectiva = varTotalRemuneracaoEfectiva
        item.RemuneracaoHora = varRemuneracaoHora
        item.NHorasProjecto = varNHorasProjecto
        item.TotalProjecto = varTotalProjecto
        item.TotalImputado = varTotalImputado
        item.NHorasImputado = varNHorasImputado
        item.RemHora = varRemHora
        item.PercentagemImputado = varPercentagemImputado
        item.NFVencimentoImputado = varNFVencimentoImputado
        item.TotalAbonosImputado = varTotalAbonosImputado
        item.Observacoes = varObservacoes
        item.VencimentoMensal = varVencimentoMensal
        item.TaxaSSCGA = varTaxaSSCGA
        item.ValorSSCGA = varValorSSCGA
        item.SubDiaRefeicao = varSubDiaRefeicao
        item.NumDiasUteisRefeicao = varNumDiasUteisRefeicao
        item.TotalRefeicao = varTotalRefeicao
        item.HorasSemanais = varHorasSemanais
        item.CustoHoraPOPH = varCustoHoraPOPH
        item.HorasMensaisLectivas = varHorasMensaisLectivas
        item.HorasMensaisNaoLectivas = varHorasMensaisNaoLectivas
        item.TotalHorasMensais = varTotalHorasMensais
        item.TotalImputadoCandidatura = varTotalImputadoCandidatura
        ' The default constructor called MarkNew. Without resetting IsNew here, Save would insert
        ' a new row instead of updating the keyed one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"
    
    ''' <summary>
    ''' Returns the column at position 0 of the schema. These getters depend on the add order in
    ''' GetTableSchema, and because they go through Schema, the table is built on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentoFormadorEventualColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property Fk_FormandoEventualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property TotalRemuneracaoEfectivaColumn() As TableSchema.TableColumn
        Get
            ' TotalRemuneracaoEfectiva is the sixth column added, so its position is 5.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NHorasProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TotalProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property TotalImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NHorasImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property RemHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property PercentagemImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property NFVencimentoImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property TotalAbonosImputadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
        Get
            ' Observacoes sits at 15 because the key, four Fk_ columns and ten Double columns
            ' precede it: 1 + 4 + 10 = 15.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property VencimentoMensalColumn() As TableSchema.TableColumn
        Get
            ' The first of the twelve trailing Double columns: 15 + 1 = 16.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaSSCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property ValorSSCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property SubDiaRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property NumDiasUteisRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property TotalRefeicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSemanaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property CustoHoraPOPHColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property HorasMensaisLectivasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property HorasMensaisNaoLectivasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property TotalHorasMensaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property TotalImputadoCandidaturaColumn() As TableSchema.TableColumn
        Get
            ' Position 27 is the last of 28 columns. If a column were removed from GetTableSchema
            ' without renumbering these getters, this index would fall outside the collection.
            Return Schema.Columns(27)
        End Get
    End Property
	
    ''' <summary>
    ''' Holds each column name as a shared string used by every property getter and setter. Each
    ''' string must match its ColumnName in GetTableSchema exactly, because values are looked up by
    ''' name.
    ''' </summary>
    Public Structure Columns
        
	    ''' <summary>
	    ''' A Visual Basic Structure must declare at least one instance member; x satisfies that
	    ''' rule and is not read anywhere in this class.
	    ''' </summary>
	    Dim x As Integer
		''' <summary>
		''' Each value equals its field name, so Columns.Fk_Rubrica yields "Fk_Rubrica" for the
		''' property accessors, LoadByParam or query filters.
		''' </summary>
		Public Shared Pk_DocumentoFormadorEventual As String = "Pk_DocumentoFormadorEventual"
		Public Shared Fk_Formador As String = "Fk_Formador"
		Public Shared Fk_Rubrica As String = "Fk_Rubrica"
		Public Shared Fk_Documento As String = "Fk_Documento"
		Public Shared Fk_FormandoEventual As String = "Fk_FormandoEventual"
		Public Shared TotalRemuneracaoEfectiva As String = "TotalRemuneracaoEfectiva"
		Public Shared RemuneracaoHora As String = "RemuneracaoHora"
		Public Shared NHorasProjecto As String = "NHorasProjecto"
		Public Shared TotalProjecto As String = "TotalProjecto"
		Public Shared TotalImputado As String = "TotalImputado"
		Public Shared NHorasImputado As String = "NHorasImputado"
		Public Shared RemHora As String = "RemHora"
		Public Shared PercentagemImputado As String = "PercentagemImputado"
		Public Shared NFVencimentoImputado As String = "NFVencimentoImputado"
		Public Shared TotalAbonosImputado As String = "TotalAbonosImputado"
		Public Shared Observacoes As String = "Observacoes"
		Public Shared VencimentoMensal As String = "VencimentoMensal"
		Public Shared TaxaSSCGA As String = "TaxaSSCGA"
		Public Shared ValorSSCGA As String = "ValorSSCGA"
		Public Shared SubDiaRefeicao As String = "SubDiaRefeicao"
		Public Shared NumDiasUteisRefeicao As String = "NumDiasUteisRefeicao"
		Public Shared TotalRefeicao As String = "TotalRefeicao"
		Public Shared HorasSemanais As String = "HorasSemanais"
		Public Shared CustoHoraPOPH As String = "CustoHoraPOPH"
		Public Shared HorasMensaisLectivas As String = "HorasMensaisLectivas"
		Public Shared HorasMensaisNaoLectivas As String = "HorasMensaisNaoLectivas"
		Public Shared TotalHorasMensais As String = "TotalHorasMensais"
		Public Shared TotalImputadoCandidatura As String = "TotalImputadoCandidatura"
    End Structure
    
    #End Region
    
End Class
End Namespace
