Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace DAL
    ''' <summary>
    ''' Maps rows of the dbo Projecto table, reached through the ProjectosFseProvider data provider,
    ''' onto a SubSonic ActiveRecord so that one Projecto instance holds the column values of one
    ''' row. Every constructor first calls SetSQLProps, which builds the shared 26-column table
    ''' definition once, keeps it in BaseSchema and registers it with the provider. The Schema
    ''' property, CreateQuery and the typed column properties reach that same definition and build
    ''' it on demand. The data properties read and write values by the names in the Columns
    ''' structure, and each nullable number or flag is shown as a plain value with a HasValue
    ''' companion that can set or clear NULL. The shared Insert and Update methods create an
    ''' instance, assign every column through those properties and call Save with the current
    ''' request or thread user name; Update first clears IsNew so that an existing key is written.
    ''' </summary>
    <Serializable()> _
	Public Class Projecto
        Inherits ActiveRecord(Of Projecto)
		
		''' <summary>
		''' The default settings are applied and the record is marked new, so the first Save inserts
		''' a row.
		''' </summary>
		Public Sub New()
			' Building the table definition comes first, so the columns are known before any
			' default is applied or any value is stored.
			SetSQLProps()
			' The same call sequence is repeated in the key and column-value constructors, so all
			' three start from identical default values.
			InitSetDefaults()
			' This runs after the defaults, so whatever SetDefaults placed in the columns becomes
			' part of the first insert.
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults = False no defaults are applied at all, unlike New(). With
		''' True, ForceDefaults is used in place of SetDefaults. The record is marked new in both
		''' cases.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			' The schema step is the same as in New(), so the definition exists whichever
			' constructor runs first.
			SetSQLProps()
			' Only a True argument reaches ForceDefaults. With False, every column stays unset
			' until a property assigns it.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' MarkNew is called on both branches, so this constructor never loads a row.
			MarkNew()
		End Sub
        
		''' <summary>
		''' This is the single path from the constructors to SetDefaults. It is used by New(),
		''' New(keyID) and New(columnName, columnValue), but not by New(useDatabaseDefaults).
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
        
		''' <summary>
		''' Unlike the other constructors there is no MarkNew call here. Defaults are set before the
		''' row with this primary key is loaded.
		''' </summary>
		Public Sub New(keyID As Object)
			' The schema must exist before LoadByKey, because the key column Pk_Projecto is found
			' through it.
			SetSQLProps()
			InitSetDefaults()
			' Values read from the loaded row are written over the defaults set on the line
			' before.
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' columnName should be one of the names in Columns, since it must match a column in the
		''' schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			' Same order as the key constructor: schema first, then defaults, then the load.
			SetSQLProps()
			InitSetDefaults()
			' For example, New(Columns.Numero, someNumber) loads by the Numero column rather than
			' by the key. The name is passed on unchanged.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' This runs on every construction. GetTableSchema only builds the schema when
		''' IsSchemaInitialized is false.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' SetSQLProps is Protected Shared, so only this class and derived classes call it. It
			' is the only route to the private GetTableSchema.
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' The definition is shared by every instance and by the static members, so it is built at
		''' most once per schema state, not once per record.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Schema can be read before any instance exists, for example through CreateQuery
                ' or the typed column properties. It is therefore built on first access.
                If BaseSchema Is Nothing Then
                    ' Building here fills BaseSchema as a side effect. The Return below then hands
                    ' back that shared table.
                    SetSQLProps()
                End If
                ' After the build above, this is the same table object that GetTableSchema
                ' registered with the provider.
                Return BaseSchema
            End Get
        End Property
		
		''' <summary>
		''' Columns are added in a fixed order, from Pk_Projecto at index 0 to TaxaEscalaoC at index
		''' 25. The typed column properties depend on that order.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The guard keeps the schema from being rebuilt and registered again with the provider
			' on every call.
			If(Not IsSchemaInitialized)Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("Projecto", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
				' An empty collection is created before the first Add, so each column is appended
				' in turn.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' The table is declared in the dbo schema of that provider.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Projecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Each ColumnName set in this method has to match the string with the same name in
				' the Columns structure, because the properties look values up by those strings.
				colvarPk_Projecto.ColumnName = "Pk_Projecto"
				' Int32 matches the Integer type of the Pk_Projecto property.
				colvarPk_Projecto.DataType = DbType.Int32
				' MaxLength 0 is used for every non-string column here. Only the AnsiString
				' columns carry a length.
				colvarPk_Projecto.MaxLength = 0
				' The database assigns this key on insert, so Insert never sets it and Update must
				' be given it.
				colvarPk_Projecto.AutoIncrement = true
				' The key is required and flagged IsPrimaryKey, which makes it the column that
				' LoadByKey and Update go by.
				colvarPk_Projecto.IsNullable = false
				colvarPk_Projecto.IsPrimaryKey = true
				colvarPk_Projecto.IsForeignKey = false
				colvarPk_Projecto.IsReadOnly = false
				
				' This first Add becomes index 0, the index that Pk_ProjectoColumn returns.
				schemaTable.Columns.Add(colvarPk_Projecto)
				
				' Fk_Medida is declared with IsForeignKey = False, so the schema records no
				' relation for it.
				Dim colvarFk_Medida As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFk_Medida.ColumnName = "Fk_Medida"
				colvarFk_Medida.DataType = DbType.Int32
				colvarFk_Medida.MaxLength = 0
				colvarFk_Medida.AutoIncrement = false
				' Required, so every row holds an Fk_Medida value.
				colvarFk_Medida.IsNullable = false
				colvarFk_Medida.IsPrimaryKey = false
				colvarFk_Medida.IsForeignKey = false
				colvarFk_Medida.IsReadOnly = false
				
				' Index 1, as returned by Fk_MedidaColumn.
				schemaTable.Columns.Add(colvarFk_Medida)
				
				Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumero.ColumnName = "Numero"
				' AnsiString means the Numero property deals in plain String values.
				colvarNumero.DataType = DbType.AnsiString
				' AnsiString with MaxLength 150 means the column holds at most 150 single-byte
				' characters. Numero is also required.
				colvarNumero.MaxLength = 150
				colvarNumero.AutoIncrement = false
				colvarNumero.IsNullable = false
				colvarNumero.IsPrimaryKey = false
				colvarNumero.IsForeignKey = false
				colvarNumero.IsReadOnly = false
				
				' Index 2, as returned by NumeroColumn.
				schemaTable.Columns.Add(colvarNumero)
				
				Dim colvarDataInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataInicio.ColumnName = "DataInicio"
				' DateTime columns map to DateTime properties with no NULL handling, since both
				' date columns are required.
				colvarDataInicio.DataType = DbType.DateTime
				colvarDataInicio.MaxLength = 0
				colvarDataInicio.AutoIncrement = false
				' DataInicio and DataFim are both required columns. Nothing here checks that
				' DataFim falls after DataInicio.
				colvarDataInicio.IsNullable = false
				colvarDataInicio.IsPrimaryKey = false
				colvarDataInicio.IsForeignKey = false
				colvarDataInicio.IsReadOnly = false
				
				' Index 3, as returned by DataInicioColumn.
				schemaTable.Columns.Add(colvarDataInicio)
				
				Dim colvarDataFim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDataFim.ColumnName = "DataFim"
				colvarDataFim.DataType = DbType.DateTime
				colvarDataFim.MaxLength = 0
				colvarDataFim.AutoIncrement = false
				colvarDataFim.IsNullable = false
				colvarDataFim.IsPrimaryKey = false
				colvarDataFim.IsForeignKey = false
				colvarDataFim.IsReadOnly = false
				
				' Index 4, as returned by DataFimColumn.
				schemaTable.Columns.Add(colvarDataFim)
				
				Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarActivo.ColumnName = "Activo"
				' Activo is a required Boolean, so unlike the later flags it has no HasValue
				' companion.
				colvarActivo.DataType = DbType.Boolean
				colvarActivo.MaxLength = 0
				colvarActivo.AutoIncrement = false
				colvarActivo.IsNullable = false
				colvarActivo.IsPrimaryKey = false
				colvarActivo.IsForeignKey = false
				colvarActivo.IsReadOnly = false
				
				' Index 5, as returned by ActivoColumn.
				schemaTable.Columns.Add(colvarActivo)
				
				Dim colvarPercentagemFSE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPercentagemFSE.ColumnName = "PercentagemFSE"
				colvarPercentagemFSE.DataType = DbType.Int32
				colvarPercentagemFSE.MaxLength = 0
				colvarPercentagemFSE.AutoIncrement = false
				' Required, and it is the only column in this table that is given a
				' DefaultSetting.
				colvarPercentagemFSE.IsNullable = false
				colvarPercentagemFSE.IsPrimaryKey = false
				colvarPercentagemFSE.IsForeignKey = false
				colvarPercentagemFSE.IsReadOnly = false
				' This is the column's database default expression, a default of 0.
				colvarPercentagemFSE.DefaultSetting = "((0))"
				
				' Index 6, as returned by PercentagemFSEColumn.
				schemaTable.Columns.Add(colvarPercentagemFSE)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				' CreatedOn is required, so Insert and Update always pass a DateTime for it.
				colvarCreatedOn.IsNullable = false
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				' Index 7, as returned by CreatedOnColumn.
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				' ModifiedOn is required in the same way as CreatedOn.
				colvarModifiedOn.IsNullable = false
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				' Index 8, as returned by ModifiedOnColumn.
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' CreatedBy and ModifiedBy hold at most 100 characters. User names passed to Save
				' that are longer do not fit.
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				' Unlike the two audit dates, the user name columns may hold NULL.
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				' Index 9, as returned by CreatedByColumn.
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				' Same 100-character limit as CreatedBy.
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				' Index 10, as returned by ModifiedByColumn.
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarAlimentacaoEspecie As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAlimentacaoEspecie.ColumnName = "AlimentacaoEspecie"
				colvarAlimentacaoEspecie.DataType = DbType.Boolean
				colvarAlimentacaoEspecie.MaxLength = 0
				colvarAlimentacaoEspecie.AutoIncrement = false
				' From here on the columns are nullable. That is why the matching properties come
				' with a HasValue companion.
				colvarAlimentacaoEspecie.IsNullable = true
				colvarAlimentacaoEspecie.IsPrimaryKey = false
				colvarAlimentacaoEspecie.IsForeignKey = false
				colvarAlimentacaoEspecie.IsReadOnly = false
				
				' Index 11, as returned by AlimentacaoEspecieColumn.
				schemaTable.Columns.Add(colvarAlimentacaoEspecie)
				
				Dim colvarAlojamentoEspecie As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAlojamentoEspecie.ColumnName = "AlojamentoEspecie"
				' Nullable Boolean, handled like AlimentacaoEspecie: false on NULL, plus a
				' HasValue companion.
				colvarAlojamentoEspecie.DataType = DbType.Boolean
				colvarAlojamentoEspecie.MaxLength = 0
				colvarAlojamentoEspecie.AutoIncrement = false
				colvarAlojamentoEspecie.IsNullable = true
				colvarAlojamentoEspecie.IsPrimaryKey = false
				colvarAlojamentoEspecie.IsForeignKey = false
				colvarAlojamentoEspecie.IsReadOnly = false
				
				' Index 12, as returned by AlojamentoEspecieColumn.
				schemaTable.Columns.Add(colvarAlojamentoEspecie)
				
				Dim colvarTransporteEspecie As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTransporteEspecie.ColumnName = "TransporteEspecie"
				colvarTransporteEspecie.DataType = DbType.Boolean
				colvarTransporteEspecie.MaxLength = 0
				colvarTransporteEspecie.AutoIncrement = false
				colvarTransporteEspecie.IsNullable = true
				colvarTransporteEspecie.IsPrimaryKey = false
				colvarTransporteEspecie.IsForeignKey = false
				colvarTransporteEspecie.IsReadOnly = false
				
				' Index 13, as returned by TransporteEspecieColumn.
				schemaTable.Columns.Add(colvarTransporteEspecie)
				
				Dim colvarNumAlunosProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumAlunosProjecto.ColumnName = "NumAlunosProjecto"
				' The student and class counts are stored as Double, not Integer, and read as 0.0
				' when NULL.
				colvarNumAlunosProjecto.DataType = DbType.Double
				colvarNumAlunosProjecto.MaxLength = 0
				colvarNumAlunosProjecto.AutoIncrement = false
				colvarNumAlunosProjecto.IsNullable = true
				colvarNumAlunosProjecto.IsPrimaryKey = false
				colvarNumAlunosProjecto.IsForeignKey = false
				colvarNumAlunosProjecto.IsReadOnly = false
				
				' Index 14, as returned by NumAlunosProjectoColumn.
				schemaTable.Columns.Add(colvarNumAlunosProjecto)
				
				Dim colvarNumTotalAlunosProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumTotalAlunosProjecto.ColumnName = "NumTotalAlunosProjecto"
				' The total counts use the same Double type as the per-project counts.
				colvarNumTotalAlunosProjecto.DataType = DbType.Double
				colvarNumTotalAlunosProjecto.MaxLength = 0
				colvarNumTotalAlunosProjecto.AutoIncrement = false
				colvarNumTotalAlunosProjecto.IsNullable = true
				colvarNumTotalAlunosProjecto.IsPrimaryKey = false
				colvarNumTotalAlunosProjecto.IsForeignKey = false
				colvarNumTotalAlunosProjecto.IsReadOnly = false
				
				' Index 15, as returned by NumTotalAlunosProjectoColumn.
				schemaTable.Columns.Add(colvarNumTotalAlunosProjecto)
				
				Dim colvarNumTurmasProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumTurmasProjecto.ColumnName = "NumTurmasProjecto"
				colvarNumTurmasProjecto.DataType = DbType.Double
				colvarNumTurmasProjecto.MaxLength = 0
				colvarNumTurmasProjecto.AutoIncrement = false
				colvarNumTurmasProjecto.IsNullable = true
				colvarNumTurmasProjecto.IsPrimaryKey = false
				colvarNumTurmasProjecto.IsForeignKey = false
				colvarNumTurmasProjecto.IsReadOnly = false
				
				' Index 16, as returned by NumTurmasProjectoColumn.
				schemaTable.Columns.Add(colvarNumTurmasProjecto)
				
				Dim colvarNumTotalTurmasProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumTotalTurmasProjecto.ColumnName = "NumTotalTurmasProjecto"
				colvarNumTotalTurmasProjecto.DataType = DbType.Double
				colvarNumTotalTurmasProjecto.MaxLength = 0
				colvarNumTotalTurmasProjecto.AutoIncrement = false
				colvarNumTotalTurmasProjecto.IsNullable = true
				colvarNumTotalTurmasProjecto.IsPrimaryKey = false
				colvarNumTotalTurmasProjecto.IsForeignKey = false
				colvarNumTotalTurmasProjecto.IsReadOnly = false
				
				' Index 17, as returned by NumTotalTurmasProjectoColumn.
				schemaTable.Columns.Add(colvarNumTotalTurmasProjecto)
				
				Dim colvarTaxaImputacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTaxaImputacao.ColumnName = "TaxaImputacao"
				' TaxaImputacao and the three TaxaEscalao columns are nullable Doubles and read as
				' 0.0 when empty.
				colvarTaxaImputacao.DataType = DbType.Double
				colvarTaxaImputacao.MaxLength = 0
				colvarTaxaImputacao.AutoIncrement = false
				colvarTaxaImputacao.IsNullable = true
				colvarTaxaImputacao.IsPrimaryKey = false
				colvarTaxaImputacao.IsForeignKey = false
				colvarTaxaImputacao.IsReadOnly = false
				
				' Index 18, as returned by TaxaImputacaoColumn.
				schemaTable.Columns.Add(colvarTaxaImputacao)
				
				Dim colvarNumeroMesesParaVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumeroMesesParaVencimento.ColumnName = "NumeroMesesParaVencimento"
				' This is the one nullable Int32 column, so its property and companion use
				' Nullable(Of Integer) rather than Nullable(Of Double).
				colvarNumeroMesesParaVencimento.DataType = DbType.Int32
				colvarNumeroMesesParaVencimento.MaxLength = 0
				colvarNumeroMesesParaVencimento.AutoIncrement = false
				colvarNumeroMesesParaVencimento.IsNullable = true
				colvarNumeroMesesParaVencimento.IsPrimaryKey = false
				colvarNumeroMesesParaVencimento.IsForeignKey = false
				colvarNumeroMesesParaVencimento.IsReadOnly = false
				
				' Index 19, as returned by NumeroMesesParaVencimentoColumn.
				schemaTable.Columns.Add(colvarNumeroMesesParaVencimento)
				
				Dim colvarTaxaEscalaoA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTaxaEscalaoA.ColumnName = "TaxaEscalaoA"
				colvarTaxaEscalaoA.DataType = DbType.Double
				colvarTaxaEscalaoA.MaxLength = 0
				colvarTaxaEscalaoA.AutoIncrement = false
				colvarTaxaEscalaoA.IsNullable = true
				colvarTaxaEscalaoA.IsPrimaryKey = false
				colvarTaxaEscalaoA.IsForeignKey = false
				colvarTaxaEscalaoA.IsReadOnly = false
				
				' Index 20, as returned by TaxaEscalaoAColumn.
				schemaTable.Columns.Add(colvarTaxaEscalaoA)
				
				Dim colvarTaxaEscalaoB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTaxaEscalaoB.ColumnName = "TaxaEscalaoB"
				colvarTaxaEscalaoB.DataType = DbType.Double
				colvarTaxaEscalaoB.MaxLength = 0
				colvarTaxaEscalaoB.AutoIncrement = false
				colvarTaxaEscalaoB.IsNullable = true
				colvarTaxaEscalaoB.IsPrimaryKey = false
				colvarTaxaEscalaoB.IsForeignKey = false
				colvarTaxaEscalaoB.IsReadOnly = false
				
				' Index 21, as returned by TaxaEscalaoBColumn.
				schemaTable.Columns.Add(colvarTaxaEscalaoB)
				
				Dim colvarNumPOCH As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumPOCH.ColumnName = "NumPOCH"
				colvarNumPOCH.DataType = DbType.AnsiString
				' Same 150-character limit as Numero, but NumPOCH may be NULL.
				colvarNumPOCH.MaxLength = 150
				colvarNumPOCH.AutoIncrement = false
				colvarNumPOCH.IsNullable = true
				colvarNumPOCH.IsPrimaryKey = false
				colvarNumPOCH.IsForeignKey = false
				colvarNumPOCH.IsReadOnly = false
				
				' Index 22, as returned by NumPOCHColumn.
				schemaTable.Columns.Add(colvarNumPOCH)
				
				Dim colvarNumMinParaCalculos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumMinParaCalculos.ColumnName = "NumMinParaCalculos"
				colvarNumMinParaCalculos.DataType = DbType.Double
				colvarNumMinParaCalculos.MaxLength = 0
				colvarNumMinParaCalculos.AutoIncrement = false
				colvarNumMinParaCalculos.IsNullable = true
				colvarNumMinParaCalculos.IsPrimaryKey = false
				colvarNumMinParaCalculos.IsForeignKey = false
				colvarNumMinParaCalculos.IsReadOnly = false
				
				' Index 23, as returned by NumMinParaCalculosColumn.
				schemaTable.Columns.Add(colvarNumMinParaCalculos)
				
				Dim colvarProjetoPT2020 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarProjetoPT2020.ColumnName = "ProjetoPT2020"
				colvarProjetoPT2020.DataType = DbType.Boolean
				colvarProjetoPT2020.MaxLength = 0
				colvarProjetoPT2020.AutoIncrement = false
				colvarProjetoPT2020.IsNullable = true
				colvarProjetoPT2020.IsPrimaryKey = false
				colvarProjetoPT2020.IsForeignKey = false
				colvarProjetoPT2020.IsReadOnly = false
				
				' Index 24, as returned by ProjetoPT2020Column.
				schemaTable.Columns.Add(colvarProjetoPT2020)
				
				' TaxaEscalaoC comes after ProjetoPT2020, so it is not next to TaxaEscalaoA and
				' TaxaEscalaoB in the index order.
				Dim colvarTaxaEscalaoC As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTaxaEscalaoC.ColumnName = "TaxaEscalaoC"
				colvarTaxaEscalaoC.DataType = DbType.Double
				colvarTaxaEscalaoC.MaxLength = 0
				colvarTaxaEscalaoC.AutoIncrement = false
				colvarTaxaEscalaoC.IsNullable = true
				colvarTaxaEscalaoC.IsPrimaryKey = false
				colvarTaxaEscalaoC.IsForeignKey = false
				colvarTaxaEscalaoC.IsReadOnly = false
				
				' The last Add, index 25. The schema is complete after this line.
				schemaTable.Columns.Add(colvarTaxaEscalaoC)
				
				' BaseSchema must be set here, since Schema returns it and the typed column
				' properties index into it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("ProjectosFseProvider").AddSchema("Projecto",schemaTable)
			End If
		End Sub
		
		#Region "Query Accessor"
		''' <summary>
		''' Each call returns a new Query over this table, so conditions added to one query do not
		''' carry over to the next.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' This goes through Schema, so the table definition is built even if no record has
			' been created yet.
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region ".ctors and Default Settings"
		
		
		#End Region
		
		#Region "Data Properties"
		
		''' <summary>
		''' Each XmlAttribute name equals the column name. Because the getters turn NULL into 0 or
		''' false, a NULL column serializes as that value.
		''' </summary>
		<XmlAttribute("Pk_Projecto")> _
		Public Property Pk_Projecto As Integer
			Get
				' Values are read by the string in Columns.Pk_Projecto, which matches the
				' ColumnName set in GetTableSchema.
				Return GetColumnValue(Of Integer)(Columns.Pk_Projecto)
			End Get
			Set
				' Update relies on this setter to point a fresh instance at an existing row before
				' saving.
				SetColumnValue(Columns.Pk_Projecto, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Medida")> _
		Public Property Fk_Medida As Integer
			Get
				' Read by name through Columns.Fk_Medida, with no NULL handling because the column
				' is required.
				Return GetColumnValue(Of Integer)(Columns.Fk_Medida)
			End Get
			Set
				SetColumnValue(Columns.Fk_Medida, value)
			End Set
		End Property
		
		<XmlAttribute("Numero")> _
		Public Property Numero As String
			Get
				' Returns the stored text as it is. A value longer than the 150-character column
				' is not checked here.
				Return GetColumnValue(Of String)(Columns.Numero)
			End Get
			Set
				SetColumnValue(Columns.Numero, value)
			End Set
		End Property
		
		<XmlAttribute("DataInicio")> _
		Public Property DataInicio As DateTime
			Get
				' A required date, read straight as DateTime with no Nullable wrapper.
				Return GetColumnValue(Of DateTime)(Columns.DataInicio)
			End Get
			Set
				SetColumnValue(Columns.DataInicio, value)
			End Set
		End Property
		
		<XmlAttribute("DataFim")> _
		Public Property DataFim As DateTime
			Get
				' No ordering against DataInicio is enforced in either getter or setter.
				Return GetColumnValue(Of DateTime)(Columns.DataFim)
			End Get
			Set
				SetColumnValue(Columns.DataFim, value)
			End Set
		End Property
		
		<XmlAttribute("Activo")> _
		Public Property Activo As Boolean
			Get
				' A required flag. Unlike the nullable flags below, it has no fallback branch.
				Return GetColumnValue(Of Boolean)(Columns.Activo)
			End Get
			Set
				SetColumnValue(Columns.Activo, value)
			End Set
		End Property
		
		<XmlAttribute("PercentagemFSE")> _
		Public Property PercentagemFSE As Integer
			Get
				' Returns the stored integer. The column's own default is 0.
				Return GetColumnValue(Of Integer)(Columns.PercentagemFSE)
			End Get
			Set
				' Any Integer is passed through; this setter applies no range check.
				SetColumnValue(Columns.PercentagemFSE, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' Read directly; the column is required.
				Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' Same pattern as CreatedOn.
				Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' This column is nullable, so the getter can return Nothing.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				' Nullable in the same way as CreatedBy, so this can return Nothing.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("AlimentacaoEspecie")> _
		Public Property AlimentacaoEspecie As Boolean
			Get
				' A NULL column reads as false, so false and NULL look the same here. Use
				' AlimentacaoEspecieHasValue to tell them apart.
				Dim Value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlimentacaoEspecie)
				' HasValue separates a stored true or false from NULL before the fallback below is
				' used.
				If Value.HasValue
					return Value.Value
				Else
					return false
				End If
			End Get
			Set
				' The parameter is a plain Boolean, so this setter always stores true or false.
				' Only AlimentacaoEspecieHasValue = False can put NULL back.
				SetColumnValue(Columns.AlimentacaoEspecie, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of serialization, so the NULL-versus-false difference is
		''' lost on an XML round trip.
		''' </summary>
		<XmlIgnore()> _
		Public Property AlimentacaoEspecieHasValue As Boolean
			Get
				' Reports only whether a value is stored, not which value.
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.AlimentacaoEspecie).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlimentacaoEspecie)
				' False clears the column to Nothing, so it is stored as NULL. True only writes
				' false when the column is empty and leaves any stored value alone. For example, a
				' stored true stays true after AlimentacaoEspecieHasValue = True.
				If Not value then
					SetColumnValue(Columns.AlimentacaoEspecie, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.AlimentacaoEspecie, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("AlojamentoEspecie")> _
		Public Property AlojamentoEspecie As Boolean
			Get
				' Same NULL-to-false reading as AlimentacaoEspecie. A NULL column and a stored
				' false both return false.
				Dim Value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlojamentoEspecie)
				If Value.HasValue
					return Value.Value
				Else
					return false
				End If
			End Get
			Set
				' Always stores a non-NULL Boolean.
				SetColumnValue(Columns.AlojamentoEspecie, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AlojamentoEspecieHasValue As Boolean
			Get
				' True whenever the column holds true or false, and False only for NULL.
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.AlojamentoEspecie).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Example: with the column NULL, AlojamentoEspecieHasValue = True stores false,
				' and both the flag and the property then read false.
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AlojamentoEspecie)
				If Not value then
					' Clears whatever was stored. AlojamentoEspecie then reads false again.
					SetColumnValue(Columns.AlojamentoEspecie, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.AlojamentoEspecie, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("TransporteEspecie")> _
		Public Property TransporteEspecie As Boolean
			Get
				' NULL reads as false, following the same pattern as the other two nullable flags.
				Dim Value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TransporteEspecie)
				If Value.HasValue
					return Value.Value
				Else
					return false
				End If
			End Get
			Set
				' Stores the given Boolean, never NULL.
				SetColumnValue(Columns.TransporteEspecie, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TransporteEspecieHasValue As Boolean
			Get
				' This is the way to tell an unset TransporteEspecie from a stored false.
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.TransporteEspecie).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TransporteEspecie)
				If Not value then
					' Setting the companion to False empties the column regardless of its current
					' value.
					SetColumnValue(Columns.TransporteEspecie, Nothing)
				ElseIf value And Not current.HasValue then
					' Fills an empty column with false and leaves a stored true or false
					' unchanged.
					SetColumnValue(Columns.TransporteEspecie, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumAlunosProjecto")> _
		Public Property NumAlunosProjecto As Double
			Get
				' A NULL column reads as 0.0, so a stored zero and a missing count look the same.
				' Check NumAlunosProjectoHasValue when the difference matters.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumAlunosProjecto)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Assigning 0.0 stores a real zero, which NumAlunosProjectoHasValue then reports
				' as present.
				SetColumnValue(Columns.NumAlunosProjecto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumAlunosProjectoHasValue As Boolean
			Get
				' Example: a stored 0.0 gives True here, while NULL gives False, even though
				' NumAlunosProjecto returns 0.0 in both cases.
				If GetColumnValue(Of Nullable(Of Double))(Columns.NumAlunosProjecto).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumAlunosProjecto)
				' Setting True on an empty column stores 0, not a count. Setting False stores
				' NULL, even over an existing value.
				If Not value then
					SetColumnValue(Columns.NumAlunosProjecto, Nothing)
				ElseIf value And Not current.HasValue then
					' This branch only runs when the column was empty, so an existing count is
					' never overwritten with 0.
					SetColumnValue(Columns.NumAlunosProjecto, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumTotalAlunosProjecto")> _
		Public Property NumTotalAlunosProjecto As Double
			Get
				' NULL reads as 0.0, as for NumAlunosProjecto.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalAlunosProjecto)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the given Double. Nothing relates it to NumAlunosProjecto.
				SetColumnValue(Columns.NumTotalAlunosProjecto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumTotalAlunosProjectoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalAlunosProjecto).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Same rules as NumAlunosProjectoHasValue: False clears the column, True fills
				' only an empty one with 0.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalAlunosProjecto)
				If Not value then
					SetColumnValue(Columns.NumTotalAlunosProjecto, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.NumTotalAlunosProjecto, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumTurmasProjecto")> _
		Public Property NumTurmasProjecto As Double
			Get
				' NULL reads as 0.0.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTurmasProjecto)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the given Double as it is; fractional counts are accepted.
				SetColumnValue(Columns.NumTurmasProjecto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumTurmasProjectoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.NumTurmasProjecto).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' False stores NULL, and True writes 0 only where nothing is stored.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTurmasProjecto)
				If Not value then
					SetColumnValue(Columns.NumTurmasProjecto, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.NumTurmasProjecto, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumTotalTurmasProjecto")> _
		Public Property NumTotalTurmasProjecto As Double
			Get
				' NULL reads as 0.0, the same as a stored zero.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalTurmasProjecto)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				SetColumnValue(Columns.NumTotalTurmasProjecto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumTotalTurmasProjectoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalTurmasProjecto).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Same clear-or-fill rules as the other numeric companions.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumTotalTurmasProjecto)
				If Not value then
					SetColumnValue(Columns.NumTotalTurmasProjecto, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.NumTotalTurmasProjecto, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TaxaImputacao")> _
		Public Property TaxaImputacao As Double
			Get
				' NULL reads as 0.0, so an unset rate and a zero rate look the same.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaImputacao)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the rate as given; no range is enforced.
				SetColumnValue(Columns.TaxaImputacao, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxaImputacaoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaImputacao).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Example: after TaxaImputacao = 0.5, setting TaxaImputacaoHasValue = False stores
				' NULL and TaxaImputacao then reads 0.0.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaImputacao)
				If Not value then
					SetColumnValue(Columns.TaxaImputacao, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.TaxaImputacao, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("NumeroMesesParaVencimento")> _
		Public Property NumeroMesesParaVencimento As Integer
			Get
				' A NULL column reads as 0 months. NumeroMesesParaVencimentoHasValue is the only
				' way to see that nothing was stored.
				Dim Value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMesesParaVencimento)
				If Value.HasValue
					' A stored month count is returned unchanged, including negative values.
					return Value.Value
				Else
					return 0
				End If
			End Get
			Set
				' The setter takes a plain Integer, so it always stores a number and never NULL.
				SetColumnValue(Columns.NumeroMesesParaVencimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroMesesParaVencimentoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMesesParaVencimento).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Reads the current value as Nullable(Of Integer), matching the column's Int32
				' type.
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMesesParaVencimento)
				If Not value then
					SetColumnValue(Columns.NumeroMesesParaVencimento, Nothing)
				ElseIf value And Not current.HasValue then
					' Fills an empty column with 0 months and leaves a stored count alone.
					SetColumnValue(Columns.NumeroMesesParaVencimento, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TaxaEscalaoA")> _
		Public Property TaxaEscalaoA As Double
			Get
				' NULL reads as 0.0.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoA)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the given Double.
				SetColumnValue(Columns.TaxaEscalaoA, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxaEscalaoAHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoA).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Example: with the column NULL, TaxaEscalaoAHasValue = True stores 0, and
				' TaxaEscalaoA then reads 0.0 while the companion reads True.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoA)
				If Not value then
					SetColumnValue(Columns.TaxaEscalaoA, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.TaxaEscalaoA, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TaxaEscalaoB")> _
		Public Property TaxaEscalaoB As Double
			Get
				' Same NULL-to-0.0 reading as TaxaEscalaoA.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoB)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				SetColumnValue(Columns.TaxaEscalaoB, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxaEscalaoBHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoB).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' False clears the column, and True fills it with 0 only if it was empty.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoB)
				If Not value then
					SetColumnValue(Columns.TaxaEscalaoB, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.TaxaEscalaoB, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Unlike the nullable numbers and flags, this string is returned as stored and can be
		''' Nothing. It has no HasValue companion.
		''' </summary>
		<XmlAttribute("NumPOCH")> _
		Public Property NumPOCH As String
			Get
				Return GetColumnValue(Of String)(Columns.NumPOCH)
			End Get
			Set
				' Assigning Nothing leaves the column empty, which is how NumPOCH differs from the
				' numeric properties.
				SetColumnValue(Columns.NumPOCH, value)
			End Set
		End Property
		
		<XmlAttribute("NumMinParaCalculos")> _
		Public Property NumMinParaCalculos As Double
			Get
				' NULL reads as 0.0.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumMinParaCalculos)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the given Double.
				SetColumnValue(Columns.NumMinParaCalculos, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumMinParaCalculosHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.NumMinParaCalculos).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Same clear-or-fill rules as the other numeric companions.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumMinParaCalculos)
				If Not value then
					SetColumnValue(Columns.NumMinParaCalculos, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.NumMinParaCalculos, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ProjetoPT2020")> _
		Public Property ProjetoPT2020 As Boolean
			Get
				' NULL reads as false, in the same way as the three Especie flags.
				Dim Value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ProjetoPT2020)
				If Value.HasValue
					return Value.Value
				Else
					return false
				End If
			End Get
			Set
				' Always stores true or false.
				SetColumnValue(Columns.ProjetoPT2020, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ProjetoPT2020HasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ProjetoPT2020).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' False stores NULL, and True stores false only when the column is empty.
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ProjetoPT2020)
				If Not value then
					SetColumnValue(Columns.ProjetoPT2020, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.ProjetoPT2020, false)
				End If
			End Set
		End Property
		
		<XmlAttribute("TaxaEscalaoC")> _
		Public Property TaxaEscalaoC As Double
			Get
				' NULL reads as 0.0, as for TaxaEscalaoA and TaxaEscalaoB.
				Dim Value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoC)
				If Value.HasValue
					return Value.Value
				Else
					return 0.0
				End If
			End Get
			Set
				' Stores the given Double.
				SetColumnValue(Columns.TaxaEscalaoC, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TaxaEscalaoCHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoC).HasValue
					return True
				Else
					return False
				End If
			End Get
			Set
				' Last of the HasValue companions, with the same clear-or-fill rules as the rest.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaEscalaoC)
				If Not value then
					SetColumnValue(Columns.TaxaEscalaoC, Nothing)
				ElseIf value And Not current.HasValue then
					SetColumnValue(Columns.TaxaEscalaoC, 0)
				End If
			End Set
		End Property
		
		#End Region
		
        ''' <summary>
        ''' Pk_Projecto is not a parameter because the column is auto-increment. The nullable
        ''' columns take non-nullable parameters, so a row added here never holds NULL in them; zero
        ''' or false is written instead. The new record is not returned to the caller.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Medida As Integer, ByVal varNumero As String, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varActivo As Boolean, ByVal varPercentagemFSE As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varAlimentacaoEspecie As Boolean, ByVal varAlojamentoEspecie As Boolean, ByVal varTransporteEspecie As Boolean, ByVal varNumAlunosProjecto As Double, ByVal varNumTotalAlunosProjecto As Double, ByVal varNumTurmasProjecto As Double, ByVal varNumTotalTurmasProjecto As Double, ByVal varTaxaImputacao As Double, ByVal varNumeroMesesParaVencimento As Integer, ByVal varTaxaEscalaoA As Double, ByVal varTaxaEscalaoB As Double, ByVal varNumPOCH As String, ByVal varNumMinParaCalculos As Double, ByVal varProjetoPT2020 As Boolean, ByVal varTaxaEscalaoC As Double)
            ' New() applies SetDefaults and calls MarkNew, so the Save below inserts.
            Dim item As New Projecto()

            ' Each argument goes through its typed property setter, so the value is stored under
            ' the column name from Columns.
            item.Fk_Medida = varFk_Medida
            item.Numero = varNumero
            item.DataInicio = varDataInicio
            item.DataFim = varDataFim
            item.Activo = varActivo
            item.PercentagemFSE = varPercentagemFSE
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            ' The string arguments are the exception to the no-NULL rule: Nothing passed for
            ' CreatedBy, ModifiedBy or NumPOCH is passed on to SetColumnValue unchanged.
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            item.AlimentacaoEspecie = varAlimentacaoEspecie
            item.AlojamentoEspecie = varAlojamentoEspecie
            item.TransporteEspecie = varTransporteEspecie
            ' These go through setters that take a plain Double, so 0.0 is stored as a value
            ' rather than as NULL.
            item.NumAlunosProjecto = varNumAlunosProjecto
            item.NumTotalAlunosProjecto = varNumTotalAlunosProjecto
            item.NumTurmasProjecto = varNumTurmasProjecto
            item.NumTotalTurmasProjecto = varNumTotalTurmasProjecto
            item.TaxaImputacao = varTaxaImputacao
            item.NumeroMesesParaVencimento = varNumeroMesesParaVencimento
            item.TaxaEscalaoA = varTaxaEscalaoA
            item.TaxaEscalaoB = varTaxaEscalaoB
            ' NumPOCH is the one optional text column among the arguments.
            item.NumPOCH = varNumPOCH
            item.NumMinParaCalculos = varNumMinParaCalculos
            item.ProjetoPT2020 = varProjetoPT2020
            ' Every one of the 25 non-key columns has been assigned by this point, so no default
            ' value left by New() remains.
            item.TaxaEscalaoC = varTaxaEscalaoC
            ' HttpContext.Current is Nothing outside an ASP.NET request. In that case the name of
            ' the thread's current principal is passed to Save instead of the request user's.
            If System.Web.HttpContext.Current IsNot Nothing Then item.Save(System.Web.HttpContext.Current.User.Identity.Name) Else item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

        End Sub


        ''' <summary>
        ''' This writes the whole row by key without reading it first. Every column takes the value
        ''' passed in, including CreatedOn and CreatedBy. Callers must therefore supply all fields,
        ''' not only the ones that changed.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Projecto As Integer, ByVal varFk_Medida As Integer, ByVal varNumero As String, ByVal varDataInicio As DateTime, ByVal varDataFim As DateTime, ByVal varActivo As Boolean, ByVal varPercentagemFSE As Integer, ByVal varCreatedOn As DateTime, ByVal varModifiedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varAlimentacaoEspecie As Boolean, ByVal varAlojamentoEspecie As Boolean, ByVal varTransporteEspecie As Boolean, ByVal varNumAlunosProjecto As Double, ByVal varNumTotalAlunosProjecto As Double, ByVal varNumTurmasProjecto As Double, ByVal varNumTotalTurmasProjecto As Double, ByVal varTaxaImputacao As Double, ByVal varNumeroMesesParaVencimento As Integer, ByVal varTaxaEscalaoA As Double, ByVal varTaxaEscalaoB As Double, ByVal varNumPOCH As String, ByVal varNumMinParaCalculos As Double, ByVal varProjetoPT2020 As Boolean, ByVal varTaxaEscalaoC As Double)
            ' New() applies defaults and marks the item new. Every column is then overwritten, and
            ' IsNew is cleared before the save.
            Dim item As New Projecto()

            ' The key is set by hand so that Save targets this row. It must name a row that
            ' already exists.
            item.Pk_Projecto = varPk_Projecto
            item.Fk_Medida = varFk_Medida
            item.Numero = varNumero
            item.DataInicio = varDataInicio
            item.DataFim = varDataFim
            item.Activo = varActivo
            item.PercentagemFSE = varPercentagemFSE
            ' Whatever the caller passes here is stored as CreatedOn.
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            item.AlimentacaoEspecie = varAlimentacaoEspecie
            item.AlojamentoEspecie = varAlojamentoEspecie
            item.TransporteEspecie = varTransporteEspecie
            item.NumAlunosProjecto = varNumAlunosProjecto
            item.NumTotalAlunosProjecto = varNumTotalAlunosProjecto
            item.NumTurmasProjecto = varNumTurmasProjecto
            item.NumTotalTurmasProjecto = varNumTotalTurmasProjecto
            item.TaxaImputacao = varTaxaImputacao
            item.NumeroMesesParaVencimento = varNumeroMesesParaVencimento
            item.TaxaEscalaoA = varTaxaEscalaoA
            item.TaxaEscalaoB = varTaxaEscalaoB
            item.NumPOCH = varNumPOCH
            item.NumMinParaCalculos = varNumMinParaCalculos
            item.ProjetoPT2020 = varProjetoPT2020
            ' The last assignment. All 26 columns, key included, now hold caller values.
            item.TaxaEscalaoC = varTaxaEscalaoC
            ' The item was built with New(), which calls MarkNew. Clearing IsNew here makes Save
            ' update the row keyed by varPk_Projecto. Without this line, Save would insert a
            ' second row instead.
            item.IsNew = false
            ' The same identity choice as in Insert applies here.
            If System.Web.HttpContext.Current IsNot Nothing Then item.Save(System.Web.HttpContext.Current.User.Identity.Name) Else item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End Sub
		
		#Region "Typed Columns"
		
		
        Public Shared ReadOnly Property Pk_ProjectoColumn() As TableSchema.TableColumn
            Get
                ' Columns are fetched by position, so each index must match the order of the
                ' Columns.Add calls in GetTableSchema. Inserting or moving a column there shifts
                ' every later index, and these properties would then return the wrong column.
                Return Schema.Columns(0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fk_MedidaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is the second Add in GetTableSchema, Fk_Medida.
                Return Schema.Columns(1)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is Numero.
                Return Schema.Columns(2)
            End Get
        End Property
		
        Public Shared ReadOnly Property DataInicioColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is DataInicio.
                Return Schema.Columns(3)
            End Get
        End Property
		
        Public Shared ReadOnly Property DataFimColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is DataFim.
                Return Schema.Columns(4)
            End Get
        End Property
		
        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is Activo.
                Return Schema.Columns(5)
            End Get
        End Property
		
        Public Shared ReadOnly Property PercentagemFSEColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is PercentagemFSE, the column that carries the DefaultSetting.
                Return Schema.Columns(6)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is CreatedOn.
                Return Schema.Columns(7)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is ModifiedOn.
                Return Schema.Columns(8)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is CreatedBy.
                Return Schema.Columns(9)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is ModifiedBy.
                Return Schema.Columns(10)
            End Get
        End Property
		
        Public Shared ReadOnly Property AlimentacaoEspecieColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is AlimentacaoEspecie, the first of the nullable columns.
                Return Schema.Columns(11)
            End Get
        End Property
		
        Public Shared ReadOnly Property AlojamentoEspecieColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is AlojamentoEspecie.
                Return Schema.Columns(12)
            End Get
        End Property
		
        Public Shared ReadOnly Property TransporteEspecieColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is TransporteEspecie.
                Return Schema.Columns(13)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumAlunosProjectoColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is NumAlunosProjecto.
                Return Schema.Columns(14)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumTotalAlunosProjectoColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is NumTotalAlunosProjecto.
                Return Schema.Columns(15)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumTurmasProjectoColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is NumTurmasProjecto.
                Return Schema.Columns(16)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumTotalTurmasProjectoColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is NumTotalTurmasProjecto.
                Return Schema.Columns(17)
            End Get
        End Property
		
        Public Shared ReadOnly Property TaxaImputacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is TaxaImputacao.
                Return Schema.Columns(18)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumeroMesesParaVencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is NumeroMesesParaVencimento.
                Return Schema.Columns(19)
            End Get
        End Property
		
        Public Shared ReadOnly Property TaxaEscalaoAColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is TaxaEscalaoA.
                Return Schema.Columns(20)
            End Get
        End Property
		
        Public Shared ReadOnly Property TaxaEscalaoBColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is TaxaEscalaoB.
                Return Schema.Columns(21)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumPOCHColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is NumPOCH, the 23rd Add.
                Return Schema.Columns(22)
            End Get
        End Property
		
        Public Shared ReadOnly Property NumMinParaCalculosColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is NumMinParaCalculos.
                Return Schema.Columns(23)
            End Get
        End Property
		
        Public Shared ReadOnly Property ProjetoPT2020Column() As TableSchema.TableColumn
            Get
                ' Index 24 is ProjetoPT2020, which comes before TaxaEscalaoC in the add order.
                Return Schema.Columns(24)
            End Get
        End Property
		
        ''' <summary>
        ''' Index 25 is the last of the 26 columns added in GetTableSchema. A new column appended
        ''' there would take index 26.
        ''' </summary>
        Public Shared ReadOnly Property TaxaEscalaoCColumn() As TableSchema.TableColumn
            Get
                ' Reaching this through Schema builds the definition first if needed, so the index
                ' is never read from an empty collection.
                Return Schema.Columns(25)
            End Get
        End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' These names are used with GetColumnValue and SetColumnValue and are safe to pass to
		''' LoadByParam.
		''' </summary>
		Public Structure Columns
		
			 ''' <summary>
			 ''' A Visual Basic Structure must declare at least one instance member. This field only
			 ''' satisfies that rule; the shared names below carry the meaning.
			 ''' </summary>
			 Dim x As Integer
			
            ''' <summary>
            ''' Each string must equal a ColumnName set in GetTableSchema. The property getters and
            ''' setters look values up by these names.
            ''' </summary>
            Public Shared Pk_Projecto As String = "Pk_Projecto"
            ''' <summary>
            ''' Used by the Fk_Medida property and available to LoadByParam callers.
            ''' </summary>
            Public Shared Fk_Medida As String = "Fk_Medida"
            ''' <summary>
            ''' A caller loading by this column would pass Columns.Numero as the name.
            ''' </summary>
            Public Shared Numero As String = "Numero"
            Public Shared DataInicio As String = "DataInicio"
            Public Shared DataFim As String = "DataFim"
            ''' <summary>
            ''' Names the required Activo flag.
            ''' </summary>
            Public Shared Activo As String = "Activo"
            Public Shared PercentagemFSE As String = "PercentagemFSE"
            ''' <summary>
            ''' CreatedOn and ModifiedOn are the two audit date names.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            ''' <summary>
            ''' CreatedBy and ModifiedBy are the two audit user name columns.
            ''' </summary>
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' The three Especie names are shared by each flag property and its HasValue companion.
            ''' </summary>
            Public Shared AlimentacaoEspecie As String = "AlimentacaoEspecie"
            Public Shared AlojamentoEspecie As String = "AlojamentoEspecie"
            Public Shared TransporteEspecie As String = "TransporteEspecie"
            ''' <summary>
            ''' Each numeric name from here on is used by both a value property and its HasValue
            ''' companion.
            ''' </summary>
            Public Shared NumAlunosProjecto As String = "NumAlunosProjecto"
            Public Shared NumTotalAlunosProjecto As String = "NumTotalAlunosProjecto"
            Public Shared NumTurmasProjecto As String = "NumTurmasProjecto"
            Public Shared NumTotalTurmasProjecto As String = "NumTotalTurmasProjecto"
            Public Shared TaxaImputacao As String = "TaxaImputacao"
            ''' <summary>
            ''' Names the only nullable Int32 column.
            ''' </summary>
            Public Shared NumeroMesesParaVencimento As String = "NumeroMesesParaVencimento"
            Public Shared TaxaEscalaoA As String = "TaxaEscalaoA"
            Public Shared TaxaEscalaoB As String = "TaxaEscalaoB"
            ''' <summary>
            ''' NumPOCH is the only name here whose property has no HasValue companion among the
            ''' nullable columns.
            ''' </summary>
            Public Shared NumPOCH As String = "NumPOCH"
            Public Shared NumMinParaCalculos As String = "NumMinParaCalculos"
            Public Shared ProjetoPT2020 As String = "ProjetoPT2020"
            ''' <summary>
            ''' The last name, matching index 25 in the schema.
            ''' </summary>
            Public Shared TaxaEscalaoC As String = "TaxaEscalaoC"
			
		End Structure
		#End Region
		
	End Class
End Namespace
