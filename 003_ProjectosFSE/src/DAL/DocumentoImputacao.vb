Imports System.Xml.Serialization
Imports SubSonic
Namespace DAL
''' <summary>
''' Active record for one row of DocumentoImputacao. Both Serializable and the Xml attributes are
''' present, so it can be serialized either way. In XML each mapped column becomes an attribute and
''' the HasValue flags are left out.
''' </summary>
<Serializable()>
Public Class DocumentoImputacao
    Inherits ActiveRecord(Of DocumentoImputacao)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Used for a new row. Schema first, then the in-code defaults, then MarkNew so that Save
    ''' inserts instead of updating.
    ''' </summary>
    Public Sub New()
      ' Insert and Update both build their record through this constructor, so the defaults set
      ' here are the starting point that their column assignments then overwrite.
      SetSQLProps
      InitSetDefaults
      ' Insert relies on this flag to get an INSERT from Save. Update builds through the same
      ' constructor and has to clear IsNew again before it saves.
      MarkNew
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults applies the database defaults. When it is
    ''' False, neither SetDefaults nor ForceDefaults runs. MarkNew is applied either way, so Save
    ''' will insert.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        ' SetSQLProps runs first here as well, so the table description exists before
        ' ForceDefaults or MarkNew touch the record.
        SetSQLProps
        ' Insert and Update never use this overload. Only callers that build a record themselves
        ' choose between database defaults and none.
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Thin wrapper so the constructors share one call for the in-code defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' Three constructors call this: the parameterless one, the key one and the column-match
        ' one. The Boolean overload is the only constructor that never reaches it.
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. The schema has to exist before LoadByKey can build its
    ''' lookup, which is why SetSQLProps runs first.
    ''' </summary>
    Public Sub New(keyID As Object)
      SetSQLProps
      InitSetDefaults
      ' Pk_DocumentoImputacao is the only column with IsPrimaryKey set, so keyID is matched
      ' against it. Unlike the parameterless constructor, this one does not call MarkNew.
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by a single column match. columnName should be one of the names in Columns, and
    ''' columnValue is compared against that column.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps
        InitSetDefaults
        ' Passing a field of the Columns structure, such as Columns.Fk_Documento, keeps columnName
        ' identical to the name registered in GetTableSchema. Like the key constructor, this one
        ' does not call MarkNew.
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first. It ensures BaseSchema and the provider registration
    ''' exist before any column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      ' GetTableSchema is private, so this method and the Schema property are the two ways to
      ' reach it. Both are Shared, which makes the table description one per class rather than one
      ' per instance.
      GetTableSchema
    End Sub
    #End Region
    
    #Region "Schema and Query Accessor"
    ''' <summary>
    ''' Every XxxColumn accessor and CreateQuery reach the table description only through this
    ''' property, so none of them needs an instance to exist first.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
    Get
      ' Schema can be read before any instance exists, through CreateQuery or the XxxColumn
      ' accessors, so the schema is built here on first use as well.
      If BaseSchema Is Nothing Then
        SetSQLProps
      End If
      Return BaseSchema
    End Get
    End Property
    
    ''' <summary>
    ''' Declares 31 columns in a fixed order. Six are Int32, of which five are required and FK_MEFF
    ''' is nullable. Twenty-four are nullable Double, and one is a nullable String.
    ''' </summary>
    Private Shared Sub GetTableSchema()
    	' Guarded by IsSchemaInitialized, so the table description is built once and then reused.
    	If Not IsSchemaInitialized Then
    		'Schema declaration
    		Dim schema as TableSchema.Table
            ' The provider name passed here must match the one used in AddSchema below. Both refer
            ' to the data provider configured for the application.
            schema = New TableSchema.Table("DocumentoImputacao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            ' The collection starts empty here and receives one entry for each Columns.Add below,
            ' so the order of those Add calls becomes each column's index.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Together with the table name given above, this yields the owner-qualified name
            ' dbo.DocumentoImputacao for the table this class reads and writes.
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_DocumentoImputacao As New TableSchema.TableColumn(schema)
            ' Each ColumnName string in this method must be the same text as the matching field of
            ' the Columns structure, because the properties look values up by those fields.
            colvarPk_DocumentoImputacao.ColumnName = "Pk_DocumentoImputacao"
            colvarPk_DocumentoImputacao.DataType = DbType.Int32
            ' MaxLength 0 here, as on every numeric column in this method, records no length
            ' limit.
            colvarPk_DocumentoImputacao.MaxLength = 0
            ' The key is AutoIncrement and not nullable. The database fills it on insert, which is
            ' why Insert leaves it alone and Update requires it.
            colvarPk_DocumentoImputacao.AutoIncrement = true
            colvarPk_DocumentoImputacao.IsNullable = false
            colvarPk_DocumentoImputacao.IsPrimaryKey = true
            colvarPk_DocumentoImputacao.IsForeignKey = false
            ' IsReadOnly stays False even on the key, and the Pk_DocumentoImputacao property has a
            ' setter. Update uses that setter to name the row it changes.
            colvarPk_DocumentoImputacao.IsReadOnly = false
            
            ' First Add, so the key is index 0, the position read by Pk_DocumentoImputacaoColumn.
            schema.Columns.Add(colvarPk_DocumentoImputacao)
            
            ' This column is required, and like the other Fk_ columns it is not flagged as a
            ' foreign key. The schema therefore records no relation to another table.
            Dim colvarFk_Formador As New TableSchema.TableColumn(schema)
            colvarFk_Formador.ColumnName = "Fk_Formador"
            colvarFk_Formador.DataType = DbType.Int32
            colvarFk_Formador.MaxLength = 0
            colvarFk_Formador.AutoIncrement = false
            ' Not nullable, which matches the plain Integer property for this column. That
            ' property has no HasValue companion, and both Insert and Update always assign it.
            colvarFk_Formador.IsNullable = false
            colvarFk_Formador.IsPrimaryKey = false
            colvarFk_Formador.IsForeignKey = false
            colvarFk_Formador.IsReadOnly = false
            
            ' Index 1, read by Fk_FormadorColumn.
            schema.Columns.Add(colvarFk_Formador)
            
            Dim colvarFk_Rubrica As New TableSchema.TableColumn(schema)
            colvarFk_Rubrica.ColumnName = "Fk_Rubrica"
            colvarFk_Rubrica.DataType = DbType.Int32
            colvarFk_Rubrica.MaxLength = 0
            colvarFk_Rubrica.AutoIncrement = false
            ' Required in the same way as Fk_Formador. Insert and Update take it as a plain
            ' Integer argument.
            colvarFk_Rubrica.IsNullable = false
            colvarFk_Rubrica.IsPrimaryKey = false
            colvarFk_Rubrica.IsForeignKey = false
            colvarFk_Rubrica.IsReadOnly = false
            
            ' Index 2, read by Fk_RubricaColumn. Each Add from here on places the next column one
            ' position further.
            schema.Columns.Add(colvarFk_Rubrica)
            
            Dim colvarFk_Documento As New TableSchema.TableColumn(schema)
            colvarFk_Documento.ColumnName = "Fk_Documento"
            colvarFk_Documento.DataType = DbType.Int32
            colvarFk_Documento.MaxLength = 0
            colvarFk_Documento.AutoIncrement = false
            colvarFk_Documento.IsNullable = false
            colvarFk_Documento.IsPrimaryKey = false
            colvarFk_Documento.IsForeignKey = false
            colvarFk_Documento.IsReadOnly = false
            
            ' Index 3, read by Fk_DocumentoColumn.
            schema.Columns.Add(colvarFk_Documento)
            
            Dim colvarFk_ImputacaoVencimento As New TableSchema.TableColumn(schema)
            colvarFk_ImputacaoVencimento.ColumnName = "Fk_ImputacaoVencimento"
            colvarFk_ImputacaoVencimento.DataType = DbType.Int32
            colvarFk_ImputacaoVencimento.MaxLength = 0
            colvarFk_ImputacaoVencimento.AutoIncrement = false
            colvarFk_ImputacaoVencimento.IsNullable = false
            colvarFk_ImputacaoVencimento.IsPrimaryKey = false
            colvarFk_ImputacaoVencimento.IsForeignKey = false
            colvarFk_ImputacaoVencimento.IsReadOnly = false
            
            ' Index 4 and the last required column. Every column added after this one is nullable.
            schema.Columns.Add(colvarFk_ImputacaoVencimento)
            
            ' From here on the Double columns are nullable. Each one's property returns 0 for NULL
            ' and is paired with a HasValue property.
            Dim colvarTotalRemuneracaoEfectiva As New TableSchema.TableColumn(schema)
            colvarTotalRemuneracaoEfectiva.ColumnName = "TotalRemuneracaoEfectiva"
            ' DbType.Double is binary floating point, so a stored amount can differ slightly from
            ' its decimal form. For example, adding 0.1 and 0.2 as Doubles gives
            ' 0.30000000000000004, not 0.3.
            colvarTotalRemuneracaoEfectiva.DataType = DbType.Double
            colvarTotalRemuneracaoEfectiva.MaxLength = 0
            colvarTotalRemuneracaoEfectiva.AutoIncrement = false
            colvarTotalRemuneracaoEfectiva.IsNullable = true
            colvarTotalRemuneracaoEfectiva.IsPrimaryKey = false
            colvarTotalRemuneracaoEfectiva.IsForeignKey = false
            colvarTotalRemuneracaoEfectiva.IsReadOnly = false
            
            ' Index 5, the first of the nullable Double columns, read by
            ' TotalRemuneracaoEfectivaColumn.
            schema.Columns.Add(colvarTotalRemuneracaoEfectiva)
            
            Dim colvarRemuneracaoHora As New TableSchema.TableColumn(schema)
            colvarRemuneracaoHora.ColumnName = "RemuneracaoHora"
            colvarRemuneracaoHora.DataType = DbType.Double
            colvarRemuneracaoHora.MaxLength = 0
            colvarRemuneracaoHora.AutoIncrement = false
            colvarRemuneracaoHora.IsNullable = true
            colvarRemuneracaoHora.IsPrimaryKey = false
            colvarRemuneracaoHora.IsForeignKey = false
            colvarRemuneracaoHora.IsReadOnly = false
            
            ' Index 6, read by RemuneracaoHoraColumn. RemHora, added later at index 11, is a
            ' separate column with its own property and flag.
            schema.Columns.Add(colvarRemuneracaoHora)
            
            Dim colvarNHorasProjecto As New TableSchema.TableColumn(schema)
            colvarNHorasProjecto.ColumnName = "NHorasProjecto"
            colvarNHorasProjecto.DataType = DbType.Double
            colvarNHorasProjecto.MaxLength = 0
            colvarNHorasProjecto.AutoIncrement = false
            colvarNHorasProjecto.IsNullable = true
            colvarNHorasProjecto.IsPrimaryKey = false
            colvarNHorasProjecto.IsForeignKey = false
            colvarNHorasProjecto.IsReadOnly = false
            
            ' Index 7, read by NHorasProjectoColumn. Being a Double, it keeps a fractional value
            ' such as 7.5 exactly as given.
            schema.Columns.Add(colvarNHorasProjecto)
            
            Dim colvarTotalProjecto As New TableSchema.TableColumn(schema)
            colvarTotalProjecto.ColumnName = "TotalProjecto"
            colvarTotalProjecto.DataType = DbType.Double
            colvarTotalProjecto.MaxLength = 0
            colvarTotalProjecto.AutoIncrement = false
            colvarTotalProjecto.IsNullable = true
            colvarTotalProjecto.IsPrimaryKey = false
            colvarTotalProjecto.IsForeignKey = false
            colvarTotalProjecto.IsReadOnly = false
            
            ' Index 8, read by TotalProjectoColumn.
            schema.Columns.Add(colvarTotalProjecto)
            
            Dim colvarTotalImputado As New TableSchema.TableColumn(schema)
            colvarTotalImputado.ColumnName = "TotalImputado"
            colvarTotalImputado.DataType = DbType.Double
            colvarTotalImputado.MaxLength = 0
            colvarTotalImputado.AutoIncrement = false
            colvarTotalImputado.IsNullable = true
            colvarTotalImputado.IsPrimaryKey = false
            colvarTotalImputado.IsForeignKey = false
            colvarTotalImputado.IsReadOnly = false
            
            ' Index 9, read by TotalImputadoColumn. TotalValorImputado, at index 28, is a
            ' different column.
            schema.Columns.Add(colvarTotalImputado)
            
            Dim colvarNHorasImputado As New TableSchema.TableColumn(schema)
            colvarNHorasImputado.ColumnName = "NHorasImputado"
            colvarNHorasImputado.DataType = DbType.Double
            colvarNHorasImputado.MaxLength = 0
            colvarNHorasImputado.AutoIncrement = false
            colvarNHorasImputado.IsNullable = true
            colvarNHorasImputado.IsPrimaryKey = false
            colvarNHorasImputado.IsForeignKey = false
            colvarNHorasImputado.IsReadOnly = false
            
            ' Index 10, read by NHorasImputadoColumn.
            schema.Columns.Add(colvarNHorasImputado)
            
            Dim colvarRemHora As New TableSchema.TableColumn(schema)
            colvarRemHora.ColumnName = "RemHora"
            colvarRemHora.DataType = DbType.Double
            colvarRemHora.MaxLength = 0
            colvarRemHora.AutoIncrement = false
            colvarRemHora.IsNullable = true
            colvarRemHora.IsPrimaryKey = false
            colvarRemHora.IsForeignKey = false
            colvarRemHora.IsReadOnly = false
            
            ' Index 11, read by RemHoraColumn.
            schema.Columns.Add(colvarRemHora)
            
            Dim colvarPercentagemImputado As New TableSchema.TableColumn(schema)
            colvarPercentagemImputado.ColumnName = "PercentagemImputado"
            colvarPercentagemImputado.DataType = DbType.Double
            colvarPercentagemImputado.MaxLength = 0
            colvarPercentagemImputado.AutoIncrement = false
            colvarPercentagemImputado.IsNullable = true
            colvarPercentagemImputado.IsPrimaryKey = false
            colvarPercentagemImputado.IsForeignKey = false
            colvarPercentagemImputado.IsReadOnly = false
            
            ' Index 12, read by PercentagemImputadoColumn.
            schema.Columns.Add(colvarPercentagemImputado)
            
            Dim colvarNFVencimentoImputado As New TableSchema.TableColumn(schema)
            colvarNFVencimentoImputado.ColumnName = "NFVencimentoImputado"
            colvarNFVencimentoImputado.DataType = DbType.Double
            colvarNFVencimentoImputado.MaxLength = 0
            colvarNFVencimentoImputado.AutoIncrement = false
            colvarNFVencimentoImputado.IsNullable = true
            colvarNFVencimentoImputado.IsPrimaryKey = false
            colvarNFVencimentoImputado.IsForeignKey = false
            colvarNFVencimentoImputado.IsReadOnly = false
            
            ' Index 13, read by NFVencimentoImputadoColumn.
            schema.Columns.Add(colvarNFVencimentoImputado)
            
            Dim colvarTotalAbonosImputado As New TableSchema.TableColumn(schema)
            colvarTotalAbonosImputado.ColumnName = "TotalAbonosImputado"
            colvarTotalAbonosImputado.DataType = DbType.Double
            colvarTotalAbonosImputado.MaxLength = 0
            colvarTotalAbonosImputado.AutoIncrement = false
            colvarTotalAbonosImputado.IsNullable = true
            colvarTotalAbonosImputado.IsPrimaryKey = false
            colvarTotalAbonosImputado.IsForeignKey = false
            colvarTotalAbonosImputado.IsReadOnly = false
            
            ' Index 14, the last Double before Observacoes. The run of Doubles resumes at index
            ' 16.
            schema.Columns.Add(colvarTotalAbonosImputado)
            
            ' Observacoes is the only String column and the only one with a non-zero MaxLength.
            Dim colvarObservacoes As New TableSchema.TableColumn(schema)
            colvarObservacoes.ColumnName = "Observacoes"
            ' DbType.String is the variable-length Unicode text type, so the MaxLength of 200
            ' below counts characters, not bytes.
            colvarObservacoes.DataType = DbType.String
            colvarObservacoes.MaxLength = 200
            colvarObservacoes.AutoIncrement = false
            ' Nullable, but the Observacoes property is a plain String. It has no HasValue flag
            ' and its getter substitutes no value, unlike the Double columns.
            colvarObservacoes.IsNullable = true
            colvarObservacoes.IsPrimaryKey = false
            colvarObservacoes.IsForeignKey = false
            colvarObservacoes.IsReadOnly = false
            
            ' Index 15, read by ObservacoesColumn.
            schema.Columns.Add(colvarObservacoes)
            
            Dim colvarVencimentoMensal As New TableSchema.TableColumn(schema)
            colvarVencimentoMensal.ColumnName = "VencimentoMensal"
            colvarVencimentoMensal.DataType = DbType.Double
            colvarVencimentoMensal.MaxLength = 0
            colvarVencimentoMensal.AutoIncrement = false
            colvarVencimentoMensal.IsNullable = true
            colvarVencimentoMensal.IsPrimaryKey = false
            colvarVencimentoMensal.IsForeignKey = false
            colvarVencimentoMensal.IsReadOnly = false
            
            ' Index 16, where the second run of nullable Doubles begins. That run continues
            ' without a break to index 29.
            schema.Columns.Add(colvarVencimentoMensal)
            
            Dim colvarTaxaSSCGA As New TableSchema.TableColumn(schema)
            colvarTaxaSSCGA.ColumnName = "TaxaSSCGA"
            colvarTaxaSSCGA.DataType = DbType.Double
            colvarTaxaSSCGA.MaxLength = 0
            colvarTaxaSSCGA.AutoIncrement = false
            colvarTaxaSSCGA.IsNullable = true
            colvarTaxaSSCGA.IsPrimaryKey = false
            colvarTaxaSSCGA.IsForeignKey = false
            colvarTaxaSSCGA.IsReadOnly = false
            
            ' Index 17, read by TaxaSSCGAColumn.
            schema.Columns.Add(colvarTaxaSSCGA)
            
            Dim colvarValorSSCGA As New TableSchema.TableColumn(schema)
            colvarValorSSCGA.ColumnName = "ValorSSCGA"
            colvarValorSSCGA.DataType = DbType.Double
            colvarValorSSCGA.MaxLength = 0
            colvarValorSSCGA.AutoIncrement = false
            colvarValorSSCGA.IsNullable = true
            colvarValorSSCGA.IsPrimaryKey = false
            colvarValorSSCGA.IsForeignKey = false
            colvarValorSSCGA.IsReadOnly = false
            
            ' Index 18, read by ValorSSCGAColumn.
            schema.Columns.Add(colvarValorSSCGA)
            
            Dim colvarSubDiaRefeicao As New TableSchema.TableColumn(schema)
            colvarSubDiaRefeicao.ColumnName = "SubDiaRefeicao"
            colvarSubDiaRefeicao.DataType = DbType.Double
            colvarSubDiaRefeicao.MaxLength = 0
            colvarSubDiaRefeicao.AutoIncrement = false
            colvarSubDiaRefeicao.IsNullable = true
            colvarSubDiaRefeicao.IsPrimaryKey = false
            colvarSubDiaRefeicao.IsForeignKey = false
            colvarSubDiaRefeicao.IsReadOnly = false
            
            ' Index 19, read by SubDiaRefeicaoColumn.
            schema.Columns.Add(colvarSubDiaRefeicao)
            
            Dim colvarNumDiasUteisRefeicao As New TableSchema.TableColumn(schema)
            colvarNumDiasUteisRefeicao.ColumnName = "NumDiasUteisRefeicao"
            colvarNumDiasUteisRefeicao.DataType = DbType.Double
            colvarNumDiasUteisRefeicao.MaxLength = 0
            colvarNumDiasUteisRefeicao.AutoIncrement = false
            colvarNumDiasUteisRefeicao.IsNullable = true
            colvarNumDiasUteisRefeicao.IsPrimaryKey = false
            colvarNumDiasUteisRefeicao.IsForeignKey = false
            colvarNumDiasUteisRefeicao.IsReadOnly = false
            
            ' Index 20, read by NumDiasUteisRefeicaoColumn.
            schema.Columns.Add(colvarNumDiasUteisRefeicao)
            
            Dim colvarTotalRefeicao As New TableSchema.TableColumn(schema)
            colvarTotalRefeicao.ColumnName = "TotalRefeicao"
            colvarTotalRefeicao.DataType = DbType.Double
            colvarTotalRefeicao.MaxLength = 0
            colvarTotalRefeicao.AutoIncrement = false
            colvarTotalRefeicao.IsNullable = true
            colvarTotalRefeicao.IsPrimaryKey = false
            colvarTotalRefeicao.IsForeignKey = false
            colvarTotalRefeicao.IsReadOnly = false
            
            ' Index 21, read by TotalRefeicaoColumn.
            schema.Columns.Add(colvarTotalRefeicao)
            
            Dim colvarHorasSemanais As New TableSchema.TableColumn(schema)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = false
            colvarHorasSemanais.IsNullable = true
            colvarHorasSemanais.IsPrimaryKey = false
            colvarHorasSemanais.IsForeignKey = false
            colvarHorasSemanais.IsReadOnly = false
            
            ' Index 22, read by HorasSemanaisColumn.
            schema.Columns.Add(colvarHorasSemanais)
            
            Dim colvarCustoHoraPOPH As New TableSchema.TableColumn(schema)
            colvarCustoHoraPOPH.ColumnName = "CustoHoraPOPH"
            colvarCustoHoraPOPH.DataType = DbType.Double
            colvarCustoHoraPOPH.MaxLength = 0
            colvarCustoHoraPOPH.AutoIncrement = false
            colvarCustoHoraPOPH.IsNullable = true
            colvarCustoHoraPOPH.IsPrimaryKey = false
            colvarCustoHoraPOPH.IsForeignKey = false
            colvarCustoHoraPOPH.IsReadOnly = false
            
            ' Index 23, read by CustoHoraPOPHColumn.
            schema.Columns.Add(colvarCustoHoraPOPH)
            
            Dim colvarTotalCursoReal As New TableSchema.TableColumn(schema)
            colvarTotalCursoReal.ColumnName = "TotalCursoReal"
            colvarTotalCursoReal.DataType = DbType.Double
            colvarTotalCursoReal.MaxLength = 0
            colvarTotalCursoReal.AutoIncrement = false
            colvarTotalCursoReal.IsNullable = true
            colvarTotalCursoReal.IsPrimaryKey = false
            colvarTotalCursoReal.IsForeignKey = false
            colvarTotalCursoReal.IsReadOnly = false
            
            ' Index 24, read by TotalCursoRealColumn.
            schema.Columns.Add(colvarTotalCursoReal)
            
            Dim colvarHorasMensaisLectivas As New TableSchema.TableColumn(schema)
            colvarHorasMensaisLectivas.ColumnName = "HorasMensaisLectivas"
            colvarHorasMensaisLectivas.DataType = DbType.Double
            colvarHorasMensaisLectivas.MaxLength = 0
            colvarHorasMensaisLectivas.AutoIncrement = false
            colvarHorasMensaisLectivas.IsNullable = true
            colvarHorasMensaisLectivas.IsPrimaryKey = false
            colvarHorasMensaisLectivas.IsForeignKey = false
            colvarHorasMensaisLectivas.IsReadOnly = false
            
            ' Index 25, read by HorasMensaisLectivasColumn.
            schema.Columns.Add(colvarHorasMensaisLectivas)
            
            Dim colvarHorasMensaisNaoLectivas As New TableSchema.TableColumn(schema)
            colvarHorasMensaisNaoLectivas.ColumnName = "HorasMensaisNaoLectivas"
            colvarHorasMensaisNaoLectivas.DataType = DbType.Double
            colvarHorasMensaisNaoLectivas.MaxLength = 0
            colvarHorasMensaisNaoLectivas.AutoIncrement = false
            colvarHorasMensaisNaoLectivas.IsNullable = true
            colvarHorasMensaisNaoLectivas.IsPrimaryKey = false
            colvarHorasMensaisNaoLectivas.IsForeignKey = false
            colvarHorasMensaisNaoLectivas.IsReadOnly = false
            
            ' Index 26, read by HorasMensaisNaoLectivasColumn.
            schema.Columns.Add(colvarHorasMensaisNaoLectivas)
            
            Dim colvarTotalHorasMensais As New TableSchema.TableColumn(schema)
            colvarTotalHorasMensais.ColumnName = "TotalHorasMensais"
            colvarTotalHorasMensais.DataType = DbType.Double
            colvarTotalHorasMensais.MaxLength = 0
            colvarTotalHorasMensais.AutoIncrement = false
            colvarTotalHorasMensais.IsNullable = true
            colvarTotalHorasMensais.IsPrimaryKey = false
            colvarTotalHorasMensais.IsForeignKey = false
            colvarTotalHorasMensais.IsReadOnly = false
            
            ' Index 27, read by TotalHorasMensaisColumn.
            schema.Columns.Add(colvarTotalHorasMensais)
            
            Dim colvarTotalValorImputado As New TableSchema.TableColumn(schema)
            colvarTotalValorImputado.ColumnName = "TotalValorImputado"
            colvarTotalValorImputado.DataType = DbType.Double
            colvarTotalValorImputado.MaxLength = 0
            colvarTotalValorImputado.AutoIncrement = false
            colvarTotalValorImputado.IsNullable = true
            colvarTotalValorImputado.IsPrimaryKey = false
            colvarTotalValorImputado.IsForeignKey = false
            colvarTotalValorImputado.IsReadOnly = false
            
            ' Index 28, read by TotalValorImputadoColumn.
            schema.Columns.Add(colvarTotalValorImputado)
            
            Dim colvarRemanescenteDaCPN As New TableSchema.TableColumn(schema)
            colvarRemanescenteDaCPN.ColumnName = "RemanescenteDaCPN"
            colvarRemanescenteDaCPN.DataType = DbType.Double
            colvarRemanescenteDaCPN.MaxLength = 0
            colvarRemanescenteDaCPN.AutoIncrement = false
            colvarRemanescenteDaCPN.IsNullable = true
            colvarRemanescenteDaCPN.IsPrimaryKey = false
            colvarRemanescenteDaCPN.IsForeignKey = false
            colvarRemanescenteDaCPN.IsReadOnly = false
            
            ' Index 29, the last Double column, read by RemanescenteDaCPNColumn.
            schema.Columns.Add(colvarRemanescenteDaCPN)
            
            ' FK_MEFF is the only nullable Integer column. It is added last, which puts it at
            ' index 30.
            Dim colvarFK_MEFF As New TableSchema.TableColumn(schema)
            colvarFK_MEFF.ColumnName = "FK_MEFF"
            colvarFK_MEFF.DataType = DbType.Int32
            colvarFK_MEFF.MaxLength = 0
            colvarFK_MEFF.AutoIncrement = false
            colvarFK_MEFF.IsNullable = true
            colvarFK_MEFF.IsPrimaryKey = false
            colvarFK_MEFF.IsForeignKey = false
            colvarFK_MEFF.IsReadOnly = false
            
            ' Final Add. The description now holds 31 entries, which is why FK_MEFFColumn reads
            ' the highest valid position.
            schema.Columns.Add(colvarFK_MEFF)
            
            ' BaseSchema is assigned before registration, so the class and the provider hold the
            ' same Table instance.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("DocumentoImputacao",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' The Query is built on Schema, so calling this alone is enough to build and register the
    ''' table description.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      ' Each call returns a separate Query object, so conditions added to one leave other queries
      ' untouched. All of them share the one table description held by Schema.
      Return New Query(Schema)
    End Function
	
	#End Region
	
	#Region "Props"
	  
    ''' <summary>
    ''' Every XmlAttribute name in this region equals its property name and its column name, so a
    ''' serialized record uses the same names as the Columns structure.
    ''' </summary>
    <XmlAttribute("Pk_DocumentoImputacao")> _
	Public Property Pk_DocumentoImputacao() As Integer
		Get
			' The Integer getter has no HasValue companion because the key column is never NULL in
			' a stored row.
			Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoImputacao)
		End Get
		Set(ByVal value As Integer)
			' In this class only Update calls this setter, to choose which row its save will
			' change.
			SetColumnValue(Columns.Pk_DocumentoImputacao, value)
		End Set
	End Property
	  
    ''' <summary>
    ''' The four required Fk_ properties read and write Integer directly, with no substitution and
    ''' no flag, because their columns cannot be NULL.
    ''' </summary>
    <XmlAttribute("Fk_Formador")> _
	Public Property Fk_Formador() As Integer
		Get
			' Returns the value held on this instance, whether it came from a load or from an
			' earlier assignment. No database call happens here.
			Return GetColumnValue(Of Integer)(Columns.Fk_Formador)
		End Get
		Set(ByVal value As Integer)
			' SetColumnValue changes this instance only. The database sees the value when Save
			' runs, and Insert and Update each call Save once, after assigning every column.
			SetColumnValue(Columns.Fk_Formador, value)
		End Set
	End Property
	  
    <XmlAttribute("Fk_Rubrica")> _
	Public Property Fk_Rubrica() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Rubrica)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Rubrica, value)
		End Set
	End Property
	  
    <XmlAttribute("Fk_Documento")> _
	Public Property Fk_Documento() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Documento)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Documento, value)
		End Set
	End Property
	  
    <XmlAttribute("Fk_ImputacaoVencimento")> _
	Public Property Fk_ImputacaoVencimento() As Integer
		Get
			' The column is required in the schema, so this getter reads the Integer directly with
			' no null test, unlike the nullable columns further down.
			Return GetColumnValue(Of Integer)(Columns.Fk_ImputacaoVencimento)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_ImputacaoVencimento, value)
		End Set
	End Property
	  
    ''' <summary>
    ''' XML serialization writes the getter's result and reads back through the setter. After a
    ''' round trip, a column that was NULL therefore holds 0, and TotalRemuneracaoEfectivaHasValue
    ''' then reads True.
    ''' </summary>
    <XmlAttribute("TotalRemuneracaoEfectiva")> _
	Public Property TotalRemuneracaoEfectiva() As Double
		Get
			' A NULL column reads back as 0, so this getter cannot tell a stored zero from a
			' missing value. TotalRemuneracaoEfectivaHasValue makes that distinction, and every
			' nullable Double property below follows the same pattern.
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva))
		End Get
		Set(ByVal value As Double)
			' Assigning any number, 0 included, makes TotalRemuneracaoEfectivaHasValue read True
			' afterwards. After assigning 0 the getter returns 0, just as it would for NULL, and
			' only the flag shows the difference.
			SetColumnValue(Columns.TotalRemuneracaoEfectiva, value)
		End Set
	End Property
    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization. A serialized record therefore carries
    ''' only the value attribute, and a NULL column appears there as 0.
    ''' </summary>
    <XmlIgnore()> _
   Public Property TotalRemuneracaoEfectivaHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			' Setting the flag to False stores NULL. Setting it to True writes 0 only when the
			' column is currently NULL and otherwise keeps the stored value. For example, 12.5
			' stays 12.5, NULL becomes 0, and after False the value getter returns 0 again.
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRemuneracaoEfectiva)
			If Not value Then
				SetColumnValue(Columns.TotalRemuneracaoEfectiva, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalRemuneracaoEfectiva, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("RemuneracaoHora")> _
	Public Property RemuneracaoHora() As Double
		Get
			' If evaluates its third argument only when the test is False. The second read
			' therefore happens only for a stored value, which is then returned as a Double.
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RemuneracaoHora) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.RemuneracaoHora))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.RemuneracaoHora, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property RemuneracaoHoraHasValue() As Boolean
		Get
			' This flag, like the other HasValue getters, is the only way through this class to
			' see that the stored value is NULL rather than 0.
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.RemuneracaoHora) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			' curValue is taken before any write, so the branch below sees the column as it stood
			' when the flag was assigned.
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.RemuneracaoHora)
			' The ElseIf uses And, the non-short-circuit operator, so both of its sides are
			' evaluated. That branch is reached only when value is True, so its test reduces to
			' Not curValue.HasValue.
			If Not value Then
				SetColumnValue(Columns.RemuneracaoHora, Nothing)
			ElseIf value And Not curValue.HasValue Then
				' Reached only when value is True and the column is NULL. A True on a column that
				' already holds a number, such as 3.25, writes nothing and leaves 3.25 in place.
				SetColumnValue(Columns.RemuneracaoHora, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("NHorasProjecto")> _
	Public Property NHorasProjecto() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasProjecto) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasProjecto))
		End Get
		Set(ByVal value As Double)
			' Assigning a number here and then setting NHorasProjectoHasValue to True changes
			' nothing, because the flag writes only when the column is NULL.
			SetColumnValue(Columns.NHorasProjecto, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property NHorasProjectoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasProjecto) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			' Setting the flag to True twice has the same effect as setting it once. The first
			' call turns NULL into 0, and the second finds a value and writes nothing.
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasProjecto)
			If Not value Then
				' Storing Nothing through SetColumnValue is how NULL is represented on this
				' record. The value getter then falls back to 0.
				SetColumnValue(Columns.NHorasProjecto, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.NHorasProjecto, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalProjecto")> _
	Public Property TotalProjecto() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProjecto) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProjecto))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TotalProjecto, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalProjectoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProjecto) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			' Setting the flag to False on a column that is already NULL stores NULL again. The
			' getter reads 0 both before and after.
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalProjecto)
			If Not value Then
				SetColumnValue(Columns.TotalProjecto, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalProjecto, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalImputado")> _
	Public Property TotalImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalImputado))
		End Get
		Set(ByVal value As Double)
			' The setter stores the Double as received, negatives and fractions included. This
			' property enforces no range.
			SetColumnValue(Columns.TotalImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalImputadoHasValue() As Boolean
		Get
			' The flag reads the column again on every call and caches nothing, so it reflects
			' each later assignment.
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalImputado)
			If Not value Then
				SetColumnValue(Columns.TotalImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalImputado, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("NHorasImputado")> _
	Public Property NHorasImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasImputado))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.NHorasImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property NHorasImputadoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NHorasImputado)
			If Not value Then
				SetColumnValue(Columns.NHorasImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.NHorasImputado, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("RemHora")> _
	Public Property RemHora() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RemHora) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.RemHora))
		End Get
		Set(ByVal value As Double)
			' RemHora and RemuneracaoHora are separate columns. Assigning one leaves the other,
			' and its flag, unchanged.
			SetColumnValue(Columns.RemHora, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property RemHoraHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.RemHora) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.RemHora)
			If Not value Then
				SetColumnValue(Columns.RemHora, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.RemHora, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("PercentagemImputado")> _
	Public Property PercentagemImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemImputado))
		End Get
		Set(ByVal value As Double)
			' The stored number keeps whatever scale the caller uses. Nothing in this class
			' converts between 50 and 0.5.
			SetColumnValue(Columns.PercentagemImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property PercentagemImputadoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemImputado)
			If Not value Then
				SetColumnValue(Columns.PercentagemImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.PercentagemImputado, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("NFVencimentoImputado")> _
	Public Property NFVencimentoImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NFVencimentoImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.NFVencimentoImputado))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.NFVencimentoImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property NFVencimentoImputadoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.NFVencimentoImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NFVencimentoImputado)
			If Not value Then
				SetColumnValue(Columns.NFVencimentoImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.NFVencimentoImputado, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalAbonosImputado")> _
	Public Property TotalAbonosImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosImputado))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TotalAbonosImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalAbonosImputadoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalAbonosImputado)
			If Not value Then
				SetColumnValue(Columns.TotalAbonosImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalAbonosImputado, 0)
			End If
		End Set
	End Property
	  
    ''' <summary>
    ''' Observacoes has no HasValue companion. It is the only nullable column without one.
    ''' </summary>
    <XmlAttribute("Observacoes")> _
	Public Property Observacoes() As String
		Get
			' No substitute value is applied here, unlike the Double getters. A NULL column
			' returns whatever GetColumnValue(Of String) yields, and there is no flag to ask
			' instead.
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set(ByVal value As String)
			' Passing Nothing stores NULL, through the same call the HasValue setters use for the
			' Double columns.
			SetColumnValue(Columns.Observacoes, value)
		End Set
	End Property
	  
    <XmlAttribute("VencimentoMensal")> _
	Public Property VencimentoMensal() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoMensal) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoMensal))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.VencimentoMensal, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property VencimentoMensalHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoMensal) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoMensal)
			If Not value Then
				SetColumnValue(Columns.VencimentoMensal, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.VencimentoMensal, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TaxaSSCGA")> _
	Public Property TaxaSSCGA() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA))
		End Get
		Set(ByVal value As Double)
			' TaxaSSCGA and ValorSSCGA are set independently. Assigning a new TaxaSSCGA leaves
			' ValorSSCGA and VencimentoMensal as they were.
			SetColumnValue(Columns.TaxaSSCGA, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TaxaSSCGAHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TaxaSSCGA)
			If Not value Then
				SetColumnValue(Columns.TaxaSSCGA, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TaxaSSCGA, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("ValorSSCGA")> _
	Public Property ValorSSCGA() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorSSCGA) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorSSCGA))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorSSCGA, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property ValorSSCGAHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorSSCGA) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorSSCGA)
			If Not value Then
				SetColumnValue(Columns.ValorSSCGA, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.ValorSSCGA, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("SubDiaRefeicao")> _
	Public Property SubDiaRefeicao() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.SubDiaRefeicao, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property SubDiaRefeicaoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SubDiaRefeicao)
			If Not value Then
				SetColumnValue(Columns.SubDiaRefeicao, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.SubDiaRefeicao, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("NumDiasUteisRefeicao")> _
	Public Property NumDiasUteisRefeicao() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasUteisRefeicao) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasUteisRefeicao))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.NumDiasUteisRefeicao, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property NumDiasUteisRefeicaoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasUteisRefeicao) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasUteisRefeicao)
			If Not value Then
				SetColumnValue(Columns.NumDiasUteisRefeicao, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.NumDiasUteisRefeicao, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalRefeicao")> _
	Public Property TotalRefeicao() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao))
		End Get
		Set(ByVal value As Double)
			' TotalRefeicao is stored exactly as assigned. Changing SubDiaRefeicao or
			' NumDiasUteisRefeicao later does not change it, because this class computes no column
			' from another.
			SetColumnValue(Columns.TotalRefeicao, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalRefeicaoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRefeicao)
			If Not value Then
				SetColumnValue(Columns.TotalRefeicao, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalRefeicao, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("HorasSemanais")> _
	Public Property HorasSemanais() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasSemanais, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property HorasSemanaisHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasSemanais)
			If Not value Then
				SetColumnValue(Columns.HorasSemanais, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.HorasSemanais, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("CustoHoraPOPH")> _
	Public Property CustoHoraPOPH() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.CustoHoraPOPH, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property CustoHoraPOPHHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CustoHoraPOPH)
			If Not value Then
				SetColumnValue(Columns.CustoHoraPOPH, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.CustoHoraPOPH, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalCursoReal")> _
	Public Property TotalCursoReal() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalCursoReal) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalCursoReal))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TotalCursoReal, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalCursoRealHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalCursoReal) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalCursoReal)
			If Not value Then
				SetColumnValue(Columns.TotalCursoReal, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalCursoReal, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("HorasMensaisLectivas")> _
	Public Property HorasMensaisLectivas() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisLectivas) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisLectivas))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasMensaisLectivas, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property HorasMensaisLectivasHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisLectivas) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisLectivas)
			If Not value Then
				SetColumnValue(Columns.HorasMensaisLectivas, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.HorasMensaisLectivas, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("HorasMensaisNaoLectivas")> _
	Public Property HorasMensaisNaoLectivas() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisNaoLectivas) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisNaoLectivas))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasMensaisNaoLectivas, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property HorasMensaisNaoLectivasHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisNaoLectivas) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.HorasMensaisNaoLectivas)
			If Not value Then
				SetColumnValue(Columns.HorasMensaisNaoLectivas, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.HorasMensaisNaoLectivas, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalHorasMensais")> _
	Public Property TotalHorasMensais() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHorasMensais) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHorasMensais))
		End Get
		Set(ByVal value As Double)
			' TotalHorasMensais is stored as assigned. Changing HorasMensaisLectivas or
			' HorasMensaisNaoLectivas afterwards does not update it.
			SetColumnValue(Columns.TotalHorasMensais, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalHorasMensaisHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHorasMensais) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalHorasMensais)
			If Not value Then
				SetColumnValue(Columns.TotalHorasMensais, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalHorasMensais, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("TotalValorImputado")> _
	Public Property TotalValorImputado() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado))
		End Get
		Set(ByVal value As Double)
			' TotalValorImputado and TotalImputado are two distinct columns, at indices 28 and 9.
			' Each keeps its own value and its own flag.
			SetColumnValue(Columns.TotalValorImputado, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property TotalValorImputadoHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalValorImputado)
			If Not value Then
				SetColumnValue(Columns.TotalValorImputado, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.TotalValorImputado, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("RemanescenteDaCPN")> _
	Public Property RemanescenteDaCPN() As Double
		Get
			Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.RemanescenteDaCPN) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Double))(Columns.RemanescenteDaCPN))
		End Get
		Set(ByVal value As Double)
			' This is the last of the 24 nullable Double properties. All of them follow the same
			' getter, setter and flag pattern, so a change to that pattern has to be repeated
			' across all 24.
			SetColumnValue(Columns.RemanescenteDaCPN, value)
		End Set
	End Property
    <XmlIgnore()> _
   Public Property RemanescenteDaCPNHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.RemanescenteDaCPN) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			Dim curValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.RemanescenteDaCPN)
			If Not value Then
				SetColumnValue(Columns.RemanescenteDaCPN, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.RemanescenteDaCPN, 0)
			End If
		End Set
	End Property
	  
    <XmlAttribute("FK_MEFF")> _
	Public Property FK_MEFF() As Integer
		Get
			' A NULL FK_MEFF reads as 0, so use FK_MEFFHasValue to tell a missing reference from a
			' stored 0.
			Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_MEFF) Is Nothing, 0,  GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_MEFF))
		End Get
		Set(ByVal value As Integer)
			' Any Integer assigned here, 0 included, makes FK_MEFFHasValue read True. A 0 set on
			' purpose and a 0 read from NULL look alike only in this property's getter.
			SetColumnValue(Columns.FK_MEFF, value)
		End Set
	End Property
    ''' <summary>
    ''' FK_MEFFHasValue is the one flag over an Integer column. The other 24 flags cover Double
    ''' columns.
    ''' </summary>
    <XmlIgnore()> _
   Public Property FK_MEFFHasValue() As Boolean
		Get
			Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_MEFF) IsNot Nothing)
		End Get
		Set(ByVal value As Boolean)
			' Same rule as the Double flags. False stores NULL, and True turns NULL into 0 while
			' keeping any existing reference.
			Dim curValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.FK_MEFF)
			If Not value Then
				SetColumnValue(Columns.FK_MEFF, Nothing)
			ElseIf value And Not curValue.HasValue Then
				SetColumnValue(Columns.FK_MEFF, 0)
			End If
		End Set
	End Property
	
	#End Region
	
	
	
	
	'''<summary>
	''' Inserts a record
	'''</summary>
	Public Shared Sub Insert(varFk_Formador As Integer,varFk_Rubrica As Integer,varFk_Documento As Integer,varFk_ImputacaoVencimento As Integer,varTotalRemuneracaoEfectiva As Double,varRemuneracaoHora As Double,varNHorasProjecto As Double,varTotalProjecto As Double,varTotalImputado As Double,varNHorasImputado As Double,varRemHora As Double,varPercentagemImputado As Double,varNFVencimentoImputado As Double,varTotalAbonosImputado As Double,varObservacoes As String,varVencimentoMensal As Double,varTaxaSSCGA As Double,varValorSSCGA As Double,varSubDiaRefeicao As Double,varNumDiasUteisRefeicao As Double,varTotalRefeicao As Double,varHorasSemanais As Double,varCustoHoraPOPH As Double,varTotalCursoReal As Double,varHorasMensaisLectivas As Double,varHorasMensaisNaoLectivas As Double,varTotalHorasMensais As Double,varTotalValorImputado As Double,varRemanescenteDaCPN As Double,varFK_MEFF As Integer)
		' New() applies the defaults and marks the record as new, so Save performs an insert.
		' Pk_DocumentoImputacao is never set because the column is AutoIncrement and the database
		' assigns it.
		Dim item As New DocumentoImputacao()
		
		' The arguments follow the column order of GetTableSchema from index 1 on, and the key at
		' index 0 has no parameter. Each one goes through its property, so SetColumnValue records
		' it on the new instance before Save.
		item.Fk_Formador = varFk_Formador
		
		item.Fk_Rubrica = varFk_Rubrica
		
		item.Fk_Documento = varFk_Documento
		
		' Fk_ImputacaoVencimento is the last required column set. Every assignment after this one
		' targets a nullable column.
		item.Fk_ImputacaoVencimento = varFk_ImputacaoVencimento
		
		' The nullable columns take Double parameters, which cannot carry Nothing, so Insert
		' always stores a number in them, 0 included. A caller that needs a NULL has to build an
		' instance and set the matching HasValue property to False.
		item.TotalRemuneracaoEfectiva = varTotalRemuneracaoEfectiva
		
		' Every nullable Double from here on receives its argument unconditionally, so each of
		' their HasValue flags reads True by the time Save runs.
		item.RemuneracaoHora = varRemuneracaoHora
		
		item.NHorasProjecto = varNHorasProjecto
		
		item.TotalProjecto = varTotalProjecto
		
		item.TotalImputado = varTotalImputado
		
		item.NHorasImputado = varNHorasImputado
		
		item.RemHora = varRemHora
		
		item.PercentagemImputado = varPercentagemImputado
		
		item.NFVencimentoImputado = varNFVencimentoImputado
		
		item.TotalAbonosImputado = varTotalAbonosImputado
		
		' Observacoes is the only text column. It is nullable and limited to 200 characters in the
		' schema, and nothing here checks the length before saving.
		item.Observacoes = varObservacoes
		
		item.VencimentoMensal = varVencimentoMensal
		
		item.TaxaSSCGA = varTaxaSSCGA
		
		item.ValorSSCGA = varValorSSCGA
		
		item.SubDiaRefeicao = varSubDiaRefeicao
		
		item.NumDiasUteisRefeicao = varNumDiasUteisRefeicao
		
		item.TotalRefeicao = varTotalRefeicao
		
		item.HorasSemanais = varHorasSemanais
		
		item.CustoHoraPOPH = varCustoHoraPOPH
		
		item.TotalCursoReal = varTotalCursoReal
		
		item.HorasMensaisLectivas = varHorasMensaisLectivas
		
		item.HorasMensaisNaoLectivas = varHorasMensaisNaoLectivas
		
		item.TotalHorasMensais = varTotalHorasMensais
		
		item.TotalValorImputado = varTotalValorImputado
		
		item.RemanescenteDaCPN = varRemanescenteDaCPN
		
		' FK_MEFF is nullable in the schema, but the Integer parameter means Insert always stores
		' a number. A caller cannot express "no reference" through this method.
		item.FK_MEFF = varFK_MEFF
		
	
		' Inside an ASP.NET request the acting user's name is taken from the request. Outside one,
		' for example in a service or a test, the current thread principal supplies it. Either way
		' the name is handed to Save.
		If System.Web.HttpContext.Current IsNot Nothing Then
			' Insert is a Sub and the record stays local, so the caller gets neither the instance
			' nor the Pk_DocumentoImputacao the database assigns. Getting the row back needs
			' another load, for example through New(columnName, columnValue) on a known column.
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' Thread.CurrentPrincipal is read only on this branch, so during a web request any
			' principal set on the thread is not consulted.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
	
	'''<summary>
	''' Updates a record
	'''</summary>
	Public Shared Sub Update(varPk_DocumentoImputacao As Integer,varFk_Formador As Integer,varFk_Rubrica As Integer,varFk_Documento As Integer,varFk_ImputacaoVencimento As Integer,varTotalRemuneracaoEfectiva As Double,varRemuneracaoHora As Double,varNHorasProjecto As Double,varTotalProjecto As Double,varTotalImputado As Double,varNHorasImputado As Double,varRemHora As Double,varPercentagemImputado As Double,varNFVencimentoImputado As Double,varTotalAbonosImputado As Double,varObservacoes As String,varVencimentoMensal As Double,varTaxaSSCGA As Double,varValorSSCGA As Double,varSubDiaRefeicao As Double,varNumDiasUteisRefeicao As Double,varTotalRefeicao As Double,varHorasSemanais As Double,varCustoHoraPOPH As Double,varTotalCursoReal As Double,varHorasMensaisLectivas As Double,varHorasMensaisNaoLectivas As Double,varTotalHorasMensais As Double,varTotalValorImputado As Double,varRemanescenteDaCPN As Double,varFK_MEFF As Integer)
		' This is a fresh instance with nothing loaded. Values not passed to Update are not
		' preserved, because every column gets one of the parameters.
		Dim item As New DocumentoImputacao()
		
		' The key selects the row to update, so it must be an existing Pk_DocumentoImputacao. The
		' remaining parameters replace every stored column, including the nullable ones, which end
		' up holding the numbers passed rather than NULL.
		item.Pk_DocumentoImputacao = varPk_DocumentoImputacao
		
		' Update's parameters are Insert's with varPk_DocumentoImputacao placed first. The rest
		' follow the same column order, so a call converts between the two by adding or dropping
		' that first argument.
		item.Fk_Formador = varFk_Formador
		
		item.Fk_Rubrica = varFk_Rubrica
		
		item.Fk_Documento = varFk_Documento
		
		item.Fk_ImputacaoVencimento = varFk_ImputacaoVencimento
		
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
		
		' Observacoes is the only argument that can carry Nothing, so it is the only column Update
		' can set to NULL.
		item.Observacoes = varObservacoes
		
		item.VencimentoMensal = varVencimentoMensal
		
		item.TaxaSSCGA = varTaxaSSCGA
		
		item.ValorSSCGA = varValorSSCGA
		
		item.SubDiaRefeicao = varSubDiaRefeicao
		
		item.NumDiasUteisRefeicao = varNumDiasUteisRefeicao
		
		item.TotalRefeicao = varTotalRefeicao
		
		item.HorasSemanais = varHorasSemanais
		
		item.CustoHoraPOPH = varCustoHoraPOPH
		
		item.TotalCursoReal = varTotalCursoReal
		
		item.HorasMensaisLectivas = varHorasMensaisLectivas
		
		item.HorasMensaisNaoLectivas = varHorasMensaisNaoLectivas
		
		item.TotalHorasMensais = varTotalHorasMensais
		
		item.TotalValorImputado = varTotalValorImputado
		
		item.RemanescenteDaCPN = varRemanescenteDaCPN
		
		item.FK_MEFF = varFK_MEFF
		
		' Update starts from New(), which called MarkNew, so the record would otherwise be
		' inserted as a second row. Clearing IsNew makes Save issue an UPDATE keyed on
		' Pk_DocumentoImputacao. The current row is never read first, so every column is
		' overwritten with the values passed in.
		item.IsNew = False
		
	
		' The user name is chosen exactly as in Insert, from HttpContext first and from the thread
		' principal otherwise, so both methods attribute a save the same way.
		If System.Web.HttpContext.Current IsNot Nothing Then
			' As with Insert, nothing is returned. A caller that needs the saved values can load
			' them again through New(keyID) with the same key.
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			' Thread.CurrentPrincipal is used when there is no ASP.NET request. Whichever identity
			' is current on the calling thread names the user for the update.
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_DocumentoImputacaoColumn() As TableSchema.TableColumn
		Get
			' Each XxxColumn accessor reads Schema.Columns by position. The indices 0 to 30 must
			' follow the order of the Columns.Add calls in GetTableSchema. Inserting, removing or
			' reordering a column there shifts every later index and makes these accessors return
			' the wrong column.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_FormadorColumn() As TableSchema.TableColumn
		Get
			' Schema is read on every call, and it builds the table description on first use, so
			' this accessor works before any DocumentoImputacao instance exists.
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
			' Index 3 is Fk_Documento, the fourth Add in GetTableSchema.
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ImputacaoVencimentoColumn() As TableSchema.TableColumn
		Get
			' Index 4 is the last required column. Every accessor after this one returns a
			' nullable column.
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property TotalRemuneracaoEfectivaColumn() As TableSchema.TableColumn
		Get
			' Index 5 opens the first run of nullable Double columns, which ends at index 14.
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
			' Index 15 is the one String column, sitting between the Double runs at indices 5 to
			' 14 and 16 to 29.
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property VencimentoMensalColumn() As TableSchema.TableColumn
		Get
			' Index 16 starts the second run of Doubles, which ends at RemanescenteDaCPNColumn,
			' index 29.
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
	
	Public Shared ReadOnly Property TotalCursoRealColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(24)
		End Get
	End Property
	
	Public Shared ReadOnly Property HorasMensaisLectivasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(25)
		End Get
	End Property
	
	Public Shared ReadOnly Property HorasMensaisNaoLectivasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(26)
		End Get
	End Property
	
	Public Shared ReadOnly Property TotalHorasMensaisColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(27)
		End Get
	End Property
	
	Public Shared ReadOnly Property TotalValorImputadoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(28)
		End Get
	End Property
	
	Public Shared ReadOnly Property RemanescenteDaCPNColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(29)
		End Get
	End Property
	
	Public Shared ReadOnly Property FK_MEFFColumn() As TableSchema.TableColumn
		Get
			' 30 is the highest valid index. 31 columns were added, numbered 0 to 30, so any
			' position above 30 lies outside the collection.
			Return Schema.Columns(30)
		End Get
	End Property
	
	#End Region	
	
	#Region "Columns Struct"
	''' <summary>
	''' The fields here are looked up by name, not position. Their order matters only to a reader
	''' comparing them with the indexed accessors above.
	''' </summary>
	Public Structure Columns
		
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, and every other
		 ''' member here is Shared. This field is there only to meet that rule.
		 ''' </summary>
		 Dim x As Integer
		
		 ''' <summary>
		 ''' These strings are the keys that GetColumnValue and SetColumnValue use. Each must equal
		 ''' the ColumnName given to the matching column in GetTableSchema. They are Shared fields
		 ''' rather than constants, so assigning to one changes the column every property and caller
		 ''' uses for that name.
		 ''' </summary>
		 Public Shared Pk_DocumentoImputacao As String = "Pk_DocumentoImputacao"
		 ''' <summary>
		 ''' Each field repeats its own name as its value. Columns.Fk_Formador, for example, is the
		 ''' text Fk_Formador, the ColumnName registered second in GetTableSchema.
		 ''' </summary>
		 Public Shared Fk_Formador As String = "Fk_Formador"
		 Public Shared Fk_Rubrica As String = "Fk_Rubrica"
		 Public Shared Fk_Documento As String = "Fk_Documento"
		 Public Shared Fk_ImputacaoVencimento As String = "Fk_ImputacaoVencimento"
		 ''' <summary>
		 ''' TotalRemuneracaoEfectiva and TotalRemuneracaoEfectivaHasValue both look the column up
		 ''' through this one field, so the value and its flag refer to the same column.
		 ''' </summary>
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
		 ''' <summary>
		 ''' Observacoes keys the String property. The index accessor for the same column is
		 ''' ObservacoesColumn, at position 15.
		 ''' </summary>
		 Public Shared Observacoes As String = "Observacoes"
		 Public Shared VencimentoMensal As String = "VencimentoMensal"
		 Public Shared TaxaSSCGA As String = "TaxaSSCGA"
		 Public Shared ValorSSCGA As String = "ValorSSCGA"
		 Public Shared SubDiaRefeicao As String = "SubDiaRefeicao"
		 Public Shared NumDiasUteisRefeicao As String = "NumDiasUteisRefeicao"
		 Public Shared TotalRefeicao As String = "TotalRefeicao"
		 Public Shared HorasSemanais As String = "HorasSemanais"
		 Public Shared CustoHoraPOPH As String = "CustoHoraPOPH"
		 Public Shared TotalCursoReal As String = "TotalCursoReal"
		 Public Shared HorasMensaisLectivas As String = "HorasMensaisLectivas"
		 Public Shared HorasMensaisNaoLectivas As String = "HorasMensaisNaoLectivas"
		 Public Shared TotalHorasMensais As String = "TotalHorasMensais"
		 Public Shared TotalValorImputado As String = "TotalValorImputado"
		 Public Shared RemanescenteDaCPN As String = "RemanescenteDaCPN"
		 ''' <summary>
		 ''' FK_MEFF is spelled with an upper-case FK, unlike the Fk_ fields above. It matches
		 ''' exactly the ColumnName used in GetTableSchema and the XmlAttribute on the property.
		 ''' </summary>
		 Public Shared FK_MEFF As String = "FK_MEFF"
		
	End Structure
	#End Region
	
End Class
End Namespace
