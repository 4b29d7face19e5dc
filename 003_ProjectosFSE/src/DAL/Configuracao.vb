' Maps the dbo.Configuracao table of the ProjectosFseProvider data service to a SubSonic
' ActiveRecord object with one typed property per column. The first construction or Schema access
' builds the column list once in GetTableSchema, stores it as BaseSchema and registers it with the
' provider. Every constructor does this before setting defaults or loading a row, so the base
' class knows the columns first. Properties read and write through GetColumnValue and
' SetColumnValue by the names in the Columns structure, while the typed column accessors fetch the
' same columns by position, so both depend on the order in GetTableSchema. Nullable Boolean and
' date columns pair a value property that maps null to a fixed value with a HasValue property that
' clears or seeds the stored value, and the shared Insert and Update methods fill a fresh instance
' from arguments and save it under the current identity name.
Imports SubSonic
Imports System.Xml.Serialization
Namespace DAL
''' <summary>
''' Serializable covers binary serialization of the whole object; XML output is shaped separately by
''' the XmlAttribute and XmlIgnore markers on the properties below.
''' </summary>
<Serializable()> _
Public Class Configuracao
    Inherits ActiveRecord(Of Configuracao)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Constructor for a new row: schema first, then the base defaults, then the new-row flag, so a
    ''' later Save inserts. Insert and Update both start here, which is why Update has to clear the
    ''' flag itself before saving.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps must run before any defaults or loads, because the base class needs the
        ' column list to know which values exist.
        Me.SetSQLProps
        InitSetDefaults
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' With useDatabaseDefaults False no defaults step runs at all, unlike the parameterless
    ''' constructor, so the columns start without what SetDefaults would supply.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps
        If useDatabaseDefaults Then
            ' ForceDefaults is used here in place of the SetDefaults call the other constructors
            ' make; MarkNew follows in both branches.
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Shared by three constructors so each makes the same single call to the base SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first and MarkNew is not called,
    ''' so the object's state after loading is left to the base LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column instead of the key; columnName is expected to be one of the
    ''' names in Columns, such as Columns.IBAN, so that it matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Declared Shared although the constructors call it through Me; it only ensures the schema
    ''' exists, and the guard in GetTableSchema makes repeat calls cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand, so shared users such as CreateQuery and the typed column
    ''' accessors work even when no instance has been constructed yet.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If (Configuracao.BaseSchema Is Nothing) Then
                Configuracao.SetSQLProps
            End If
            Return Configuracao.BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Runs its body only while IsSchemaInitialized is False, so the table is described once per
    ''' type. The order of the Columns.Add calls fixes each column's index, which the typed column
    ''' properties read by number: a column added just before IBAN would make IBANColumn return the
    ''' new column and BICSWIFTColumn return IBAN.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("Configuracao", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
            schemaTable.Columns = New TableSchema.TableColumnCollection
            ' Queries and saves built from this schema address the table in the dbo schema.
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPkConfiguracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkConfiguracao.ColumnName = "Pk_Configuracao"
            colvarPkConfiguracao.DataType = DbType.Int32
            colvarPkConfiguracao.MaxLength = 0
            ' AutoIncrement marks the key as assigned by the database, which is why Insert never
            ' sets Pk_Configuracao and Update sets it only to pick the row.
            colvarPkConfiguracao.AutoIncrement = true
            colvarPkConfiguracao.IsNullable = false
            colvarPkConfiguracao.IsPrimaryKey = true
            colvarPkConfiguracao.IsForeignKey = false
            colvarPkConfiguracao.IsReadOnly = false
            schemaTable.Columns.Add(colvarPkConfiguracao)
            
            Dim colvarTemProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTemProfissional.ColumnName = "TemProfissional"
            colvarTemProfissional.DataType = DbType.Boolean
            colvarTemProfissional.MaxLength = 0
            colvarTemProfissional.AutoIncrement = false
            ' TemProfissional, TemGestRecContEsc and TemCEF are the only non-key columns declared
            ' non-nullable, which is why their properties read a plain Boolean instead of
            ' Nullable(Of Boolean).
            colvarTemProfissional.IsNullable = false
            colvarTemProfissional.IsPrimaryKey = false
            colvarTemProfissional.IsForeignKey = false
            colvarTemProfissional.IsReadOnly = false
            schemaTable.Columns.Add(colvarTemProfissional)
            
            Dim colvarTemGestRecContEsc As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTemGestRecContEsc.ColumnName = "TemGestRecContEsc"
            colvarTemGestRecContEsc.DataType = DbType.Boolean
            colvarTemGestRecContEsc.MaxLength = 0
            colvarTemGestRecContEsc.AutoIncrement = false
            colvarTemGestRecContEsc.IsNullable = false
            colvarTemGestRecContEsc.IsPrimaryKey = false
            colvarTemGestRecContEsc.IsForeignKey = false
            colvarTemGestRecContEsc.IsReadOnly = false
            schemaTable.Columns.Add(colvarTemGestRecContEsc)
            
            Dim colvarTemCEF As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTemCEF.ColumnName = "TemCEF"
            colvarTemCEF.DataType = DbType.Boolean
            colvarTemCEF.MaxLength = 0
            colvarTemCEF.AutoIncrement = false
            colvarTemCEF.IsNullable = false
            colvarTemCEF.IsPrimaryKey = false
            colvarTemCEF.IsForeignKey = false
            colvarTemCEF.IsReadOnly = false
            schemaTable.Columns.Add(colvarTemCEF)
            
            Dim colvarSenhasMarcadas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSenhasMarcadas.ColumnName = "SenhasMarcadas"
            colvarSenhasMarcadas.DataType = DbType.Boolean
            colvarSenhasMarcadas.MaxLength = 0
            colvarSenhasMarcadas.AutoIncrement = false
            ' From SenhasMarcadas onward every column is nullable; each Boolean and the date among
            ' them gets a companion HasValue property, while the text columns do not.
            colvarSenhasMarcadas.IsNullable = true
            colvarSenhasMarcadas.IsPrimaryKey = false
            colvarSenhasMarcadas.IsForeignKey = false
            colvarSenhasMarcadas.IsReadOnly = false
            schemaTable.Columns.Add(colvarSenhasMarcadas)
            
            Dim colvarUsaContabPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarUsaContabPessoal.ColumnName = "UsaContabPessoal"
            colvarUsaContabPessoal.DataType = DbType.Boolean
            colvarUsaContabPessoal.MaxLength = 0
            colvarUsaContabPessoal.AutoIncrement = false
            colvarUsaContabPessoal.IsNullable = true
            colvarUsaContabPessoal.IsPrimaryKey = false
            colvarUsaContabPessoal.IsForeignKey = false
            colvarUsaContabPessoal.IsReadOnly = false
            schemaTable.Columns.Add(colvarUsaContabPessoal)
            
            Dim colvarJaImportouGestContEscContab As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarJaImportouGestContEscContab.ColumnName = "JaImportouGestContEscContab"
            colvarJaImportouGestContEscContab.DataType = DbType.Boolean
            colvarJaImportouGestContEscContab.MaxLength = 0
            colvarJaImportouGestContEscContab.AutoIncrement = false
            colvarJaImportouGestContEscContab.IsNullable = true
            colvarJaImportouGestContEscContab.IsPrimaryKey = false
            colvarJaImportouGestContEscContab.IsForeignKey = false
            colvarJaImportouGestContEscContab.IsReadOnly = false
            schemaTable.Columns.Add(colvarJaImportouGestContEscContab)
            
            Dim colvarSincHorasNaoLectivas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarSincHorasNaoLectivas.ColumnName = "SincHorasNaoLectivas"
            colvarSincHorasNaoLectivas.DataType = DbType.Boolean
            colvarSincHorasNaoLectivas.MaxLength = 0
            colvarSincHorasNaoLectivas.AutoIncrement = false
            colvarSincHorasNaoLectivas.IsNullable = true
            colvarSincHorasNaoLectivas.IsPrimaryKey = false
            colvarSincHorasNaoLectivas.IsForeignKey = false
            colvarSincHorasNaoLectivas.IsReadOnly = false
            schemaTable.Columns.Add(colvarSincHorasNaoLectivas)
            
            Dim colvarIncluirFaltasRecuperadas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIncluirFaltasRecuperadas.ColumnName = "IncluirFaltasRecuperadas"
            colvarIncluirFaltasRecuperadas.DataType = DbType.Boolean
            colvarIncluirFaltasRecuperadas.MaxLength = 0
            colvarIncluirFaltasRecuperadas.AutoIncrement = false
            colvarIncluirFaltasRecuperadas.IsNullable = true
            colvarIncluirFaltasRecuperadas.IsPrimaryKey = false
            colvarIncluirFaltasRecuperadas.IsForeignKey = false
            colvarIncluirFaltasRecuperadas.IsReadOnly = false
            schemaTable.Columns.Add(colvarIncluirFaltasRecuperadas)
            
            Dim colvarEnderecoSIGE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEnderecoSIGE.ColumnName = "EnderecoSIGE"
            colvarEnderecoSIGE.DataType = DbType.AnsiString
            ' Text columns are AnsiString with MaxLength 1000 in the schema; the properties below
            ' pass strings to SetColumnValue without trimming or checking length.
            colvarEnderecoSIGE.MaxLength = 1000
            colvarEnderecoSIGE.AutoIncrement = false
            colvarEnderecoSIGE.IsNullable = true
            colvarEnderecoSIGE.IsPrimaryKey = false
            colvarEnderecoSIGE.IsForeignKey = false
            colvarEnderecoSIGE.IsReadOnly = false
            schemaTable.Columns.Add(colvarEnderecoSIGE)
            
            Dim colvarIncluirSumariosFCT As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIncluirSumariosFCT.ColumnName = "IncluirSumariosFCT"
            colvarIncluirSumariosFCT.DataType = DbType.Boolean
            colvarIncluirSumariosFCT.MaxLength = 0
            colvarIncluirSumariosFCT.AutoIncrement = false
            colvarIncluirSumariosFCT.IsNullable = true
            colvarIncluirSumariosFCT.IsPrimaryKey = false
            colvarIncluirSumariosFCT.IsForeignKey = false
            colvarIncluirSumariosFCT.IsReadOnly = false
            schemaTable.Columns.Add(colvarIncluirSumariosFCT)
            
            Dim colvarRecuperacaoPelaDataDaFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRecuperacaoPelaDataDaFalta.ColumnName = "RecuperacaoPelaDataDaFalta"
            colvarRecuperacaoPelaDataDaFalta.DataType = DbType.Boolean
            colvarRecuperacaoPelaDataDaFalta.MaxLength = 0
            colvarRecuperacaoPelaDataDaFalta.AutoIncrement = false
            colvarRecuperacaoPelaDataDaFalta.IsNullable = true
            colvarRecuperacaoPelaDataDaFalta.IsPrimaryKey = false
            colvarRecuperacaoPelaDataDaFalta.IsForeignKey = false
            colvarRecuperacaoPelaDataDaFalta.IsReadOnly = false
            schemaTable.Columns.Add(colvarRecuperacaoPelaDataDaFalta)
            
            Dim colvarConfigExportacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarConfigExportacao.ColumnName = "ConfigExportacao"
            colvarConfigExportacao.DataType = DbType.AnsiString
            ' MaxLength -1, unlike the 1000 of the other text columns; in ADO.NET -1 is the usual
            ' marker for a max-length type, so no fixed limit is recorded for this column.
            colvarConfigExportacao.MaxLength = -1
            colvarConfigExportacao.AutoIncrement = false
            colvarConfigExportacao.IsNullable = true
            colvarConfigExportacao.IsPrimaryKey = false
            colvarConfigExportacao.IsForeignKey = false
            colvarConfigExportacao.IsReadOnly = false
            schemaTable.Columns.Add(colvarConfigExportacao)
            
            Dim colvarNumeroPessoasInativasAgregado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroPessoasInativasAgregado.ColumnName = "NumeroPessoasInativasAgregado"
            ' Declared Boolean despite the counting-style name, so its property follows the same
            ' null-to-False pattern as the other nullable flags.
            colvarNumeroPessoasInativasAgregado.DataType = DbType.Boolean
            colvarNumeroPessoasInativasAgregado.MaxLength = 0
            colvarNumeroPessoasInativasAgregado.AutoIncrement = false
            colvarNumeroPessoasInativasAgregado.IsNullable = true
            colvarNumeroPessoasInativasAgregado.IsPrimaryKey = false
            colvarNumeroPessoasInativasAgregado.IsForeignKey = false
            colvarNumeroPessoasInativasAgregado.IsReadOnly = false
            schemaTable.Columns.Add(colvarNumeroPessoasInativasAgregado)
            
            Dim colvarIBAN As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarIBAN.ColumnName = "IBAN"
            colvarIBAN.DataType = DbType.AnsiString
            colvarIBAN.MaxLength = 1000
            colvarIBAN.AutoIncrement = false
            colvarIBAN.IsNullable = true
            colvarIBAN.IsPrimaryKey = false
            colvarIBAN.IsForeignKey = false
            colvarIBAN.IsReadOnly = false
            schemaTable.Columns.Add(colvarIBAN)
            
            Dim colvarBICSWIFT As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarBICSWIFT.ColumnName = "BICSWIFT"
            colvarBICSWIFT.DataType = DbType.AnsiString
            colvarBICSWIFT.MaxLength = 1000
            colvarBICSWIFT.AutoIncrement = false
            colvarBICSWIFT.IsNullable = true
            colvarBICSWIFT.IsPrimaryKey = false
            colvarBICSWIFT.IsForeignKey = false
            colvarBICSWIFT.IsReadOnly = false
            schemaTable.Columns.Add(colvarBICSWIFT)
            
            Dim colvarReferenciaEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarReferenciaEscola.ColumnName = "ReferenciaEscola"
            colvarReferenciaEscola.DataType = DbType.AnsiString
            colvarReferenciaEscola.MaxLength = 1000
            colvarReferenciaEscola.AutoIncrement = false
            colvarReferenciaEscola.IsNullable = true
            colvarReferenciaEscola.IsPrimaryKey = false
            colvarReferenciaEscola.IsForeignKey = false
            colvarReferenciaEscola.IsReadOnly = false
            schemaTable.Columns.Add(colvarReferenciaEscola)
            
            Dim colvarDataParaTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataParaTransferencia.ColumnName = "DataParaTransferencia"
            ' The only date column; its property maps null to a fixed DateTime rather than
            ' returning an empty value.
            colvarDataParaTransferencia.DataType = DbType.DateTime
            colvarDataParaTransferencia.MaxLength = 0
            colvarDataParaTransferencia.AutoIncrement = false
            colvarDataParaTransferencia.IsNullable = true
            colvarDataParaTransferencia.IsPrimaryKey = false
            colvarDataParaTransferencia.IsForeignKey = false
            colvarDataParaTransferencia.IsReadOnly = false
            schemaTable.Columns.Add(colvarDataParaTransferencia)
            
            Dim colvarCodigoDGT As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCodigoDGT.ColumnName = "CodigoDGT"
            colvarCodigoDGT.DataType = DbType.AnsiString
            colvarCodigoDGT.MaxLength = 1000
            colvarCodigoDGT.AutoIncrement = false
            colvarCodigoDGT.IsNullable = true
            colvarCodigoDGT.IsPrimaryKey = false
            colvarCodigoDGT.IsForeignKey = false
            colvarCodigoDGT.IsReadOnly = false
            schemaTable.Columns.Add(colvarCodigoDGT)
            
            Dim colvarNumeroFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroFicheiro.ColumnName = "NumeroFicheiro"
            colvarNumeroFicheiro.DataType = DbType.AnsiString
            colvarNumeroFicheiro.MaxLength = 1000
            colvarNumeroFicheiro.AutoIncrement = false
            colvarNumeroFicheiro.IsNullable = true
            colvarNumeroFicheiro.IsPrimaryKey = false
            colvarNumeroFicheiro.IsForeignKey = false
            colvarNumeroFicheiro.IsReadOnly = false
            schemaTable.Columns.Add(colvarNumeroFicheiro)
            
            ' BaseSchema is assigned only after all twenty columns have been added, and the Schema
            ' property returns this same table from then on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("ProjectosFseProvider").AddSchema("Configuracao",schemaTable)
        End If
    End Sub
#End Region
    
#Region "Query Accessor"
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so the table is built first if nothing has
    ''' touched it yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Configuracao.Schema)
    End Function
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Gives every column name one spelling shared by the properties, the Insert and Update methods
    ''' and outside callers; each value must equal the ColumnName set in GetTableSchema, or lookups
    ''' would ask for a column the schema does not contain.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A VB Structure must declare at least one instance member, and all the other members here
        ''' are Shared, so this field exists only to make the structure valid.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' These are mutable Shared fields, not Const, so assigning one elsewhere at run time would
        ''' redirect every accessor that reads it.
        ''' </summary>
        Public Shared Pk_Configuracao As String = "Pk_Configuracao"
        Public Shared TemProfissional As String = "TemProfissional"
        Public Shared TemGestRecContEsc As String = "TemGestRecContEsc"
        Public Shared TemCEF As String = "TemCEF"
        Public Shared SenhasMarcadas As String = "SenhasMarcadas"
        Public Shared UsaContabPessoal As String = "UsaContabPessoal"
        Public Shared JaImportouGestContEscContab As String = "JaImportouGestContEscContab"
        Public Shared SincHorasNaoLectivas As String = "SincHorasNaoLectivas"
        Public Shared IncluirFaltasRecuperadas As String = "IncluirFaltasRecuperadas"
        Public Shared EnderecoSIGE As String = "EnderecoSIGE"
        Public Shared IncluirSumariosFCT As String = "IncluirSumariosFCT"
        Public Shared RecuperacaoPelaDataDaFalta As String = "RecuperacaoPelaDataDaFalta"
        Public Shared ConfigExportacao As String = "ConfigExportacao"
        Public Shared NumeroPessoasInativasAgregado As String = "NumeroPessoasInativasAgregado"
        Public Shared IBAN As String = "IBAN"
        Public Shared BICSWIFT As String = "BICSWIFT"
        Public Shared ReferenciaEscola As String = "ReferenciaEscola"
        Public Shared DataParaTransferencia As String = "DataParaTransferencia"
        Public Shared CodigoDGT As String = "CodigoDGT"
        Public Shared NumeroFicheiro As String = "NumeroFicheiro"
        
    End Structure
#End Region
    
    
    
#Region "Public Properties"
    
    ''' <summary>
    ''' XmlAttribute writes each value as an attribute named after its column; the key is included,
    ''' so a deserialized object carries the row's key.
    ''' </summary>
    <XmlAttribute("Pk_Configuracao")> _
    Public Property Pk_Configuracao As Integer 
        Get
            ' Read as a plain Integer because the key column is non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_Configuracao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Configuracao, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Non-nullable column, so no null handling is needed in either accessor.
    ''' </summary>
    <XmlAttribute("TemProfissional")> _
    Public Property TemProfissional As Boolean 
        Get
            Return GetColumnValue(Of Boolean)(Columns.TemProfissional)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TemProfissional, value)
        End Set
    End Property
      
    <XmlAttribute("TemGestRecContEsc")> _
    Public Property TemGestRecContEsc As Boolean 
        Get
            ' Read through the name in Columns, the same string the schema registered for this
            ' column.
            Return GetColumnValue(Of Boolean)(Columns.TemGestRecContEsc)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TemGestRecContEsc, value)
        End Set
    End Property
      
    <XmlAttribute("TemCEF")> _
    Public Property TemCEF As Boolean 
        Get
            ' Same direct Boolean read as the other two non-nullable flags.
            Return GetColumnValue(Of Boolean)(Columns.TemCEF)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.TemCEF, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A stored null reads as False, so this property alone cannot tell an unset column from an
    ''' explicit False; SenhasMarcadasHasValue makes that distinction.
    ''' </summary>
    <XmlAttribute("SenhasMarcadas")> _
    Public Property SenhasMarcadas As Boolean 
        Get
            ' Read as Nullable(Of Boolean) because the column allows null; a plain Boolean would
            ' have no way to carry the missing value to the check below.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SenhasMarcadas)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Any assignment stores a non-null value; the only way back to null is setting
            ' SenhasMarcadasHasValue to False.
            SetColumnValue(Columns.SenhasMarcadas, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this out of XML, so after a round trip a null column comes back as the False
    ''' the getter produced, and the setter then stores it as a non-null False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property SenhasMarcadasHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SenhasMarcadas)
           ' True for any non-null stored value, including a stored False.
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           ' False clears the column to null; True only seeds False when the column is null and
           ' leaves an existing value alone. Example: null, then HasValue = True, stores False;
           ' stored True, then HasValue = True, stays True.
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SenhasMarcadas)
            If Not value Then
                SetColumnValue(Columns.SenhasMarcadas, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.SenhasMarcadas, False)
            End If
        End Set
    End Property
      
    <XmlAttribute("UsaContabPessoal")> _
    Public Property UsaContabPessoal As Boolean 
        Get
            ' Same null-to-False reading as SenhasMarcadas; UsaContabPessoalHasValue is the only
            ' way to see whether the column was ever set.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.UsaContabPessoal)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Stores a non-null value, so UsaContabPessoalHasValue reads True afterwards.
            SetColumnValue(Columns.UsaContabPessoal, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property UsaContabPessoalHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.UsaContabPessoal)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.UsaContabPessoal)
            If Not value Then
                ' Passing Nothing through SetColumnValue is what writes null here; the Boolean
                ' setter above cannot.
                SetColumnValue(Columns.UsaContabPessoal, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.UsaContabPessoal, False)
            End If
        End Set
    End Property
      
    <XmlAttribute("JaImportouGestContEscContab")> _
    Public Property JaImportouGestContEscContab As Boolean 
        Get
            ' Defaults to False on null, so code that branches on this flag treats a never-set
            ' column the same as an explicit False.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.JaImportouGestContEscContab)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.JaImportouGestContEscContab, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Pair with the property above when the difference between unset and False matters; both read
    ''' the same column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property JaImportouGestContEscContabHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.JaImportouGestContEscContab)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.JaImportouGestContEscContab)
            If Not value Then
                SetColumnValue(Columns.JaImportouGestContEscContab, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.JaImportouGestContEscContab, False)
            End If
        End Set
    End Property
      
    <XmlAttribute("SincHorasNaoLectivas")> _
    Public Property SincHorasNaoLectivas As Boolean 
        Get
            ' Same nullable Boolean pattern; null reads as False.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SincHorasNaoLectivas)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.SincHorasNaoLectivas, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property SincHorasNaoLectivasHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SincHorasNaoLectivas)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.SincHorasNaoLectivas)
            ' Clearing sets the column to null; seeding with True writes False only when nothing
            ' is stored yet.
            If Not value Then
                SetColumnValue(Columns.SincHorasNaoLectivas, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.SincHorasNaoLectivas, False)
            End If
        End Set
    End Property
      
    <XmlAttribute("IncluirFaltasRecuperadas")> _
    Public Property IncluirFaltasRecuperadas As Boolean 
        Get
            ' Null reads as False, as for the other nullable flags.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirFaltasRecuperadas)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Always writes a concrete True or False.
            SetColumnValue(Columns.IncluirFaltasRecuperadas, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property IncluirFaltasRecuperadasHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirFaltasRecuperadas)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirFaltasRecuperadas)
            If Not value Then
                SetColumnValue(Columns.IncluirFaltasRecuperadas, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.IncluirFaltasRecuperadas, False)
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Plain String accessor with no mapping on null, unlike the nullable Boolean columns; whatever
    ''' GetColumnValue returns for a null column is passed straight through.
    ''' </summary>
    <XmlAttribute("EnderecoSIGE")> _
    Public Property EnderecoSIGE As String 
        Get
            Return GetColumnValue(Of String)(Columns.EnderecoSIGE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EnderecoSIGE, value)
        End Set
    End Property
      
    <XmlAttribute("IncluirSumariosFCT")> _
    Public Property IncluirSumariosFCT As Boolean 
        Get
            ' Null reads as False; IncluirSumariosFCTHasValue distinguishes the two.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirSumariosFCT)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.IncluirSumariosFCT, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property IncluirSumariosFCTHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirSumariosFCT)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.IncluirSumariosFCT)
            ' False here is the only path in this class that puts this column back to null.
            If Not value Then
                SetColumnValue(Columns.IncluirSumariosFCT, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.IncluirSumariosFCT, False)
            End If
        End Set
    End Property
      
    <XmlAttribute("RecuperacaoPelaDataDaFalta")> _
    Public Property RecuperacaoPelaDataDaFalta As Boolean 
        Get
            ' Same null-to-False reading; a newly constructed row reads False unless the defaults
            ' step set the column.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.RecuperacaoPelaDataDaFalta)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RecuperacaoPelaDataDaFalta, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property RecuperacaoPelaDataDaFaltaHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.RecuperacaoPelaDataDaFalta)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           ' The stored value is read first so that HasValue = True never overwrites an existing
           ' True or False.
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.RecuperacaoPelaDataDaFalta)
            If Not value Then
                SetColumnValue(Columns.RecuperacaoPelaDataDaFalta, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.RecuperacaoPelaDataDaFalta, False)
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Unbounded text column in the schema; the string is stored exactly as given.
    ''' </summary>
    <XmlAttribute("ConfigExportacao")> _
    Public Property ConfigExportacao As String 
        Get
            Return GetColumnValue(Of String)(Columns.ConfigExportacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ConfigExportacao, value)
        End Set
    End Property
      
    <XmlAttribute("NumeroPessoasInativasAgregado")> _
    Public Property NumeroPessoasInativasAgregado As Boolean 
        Get
            ' Null reads as False, like the other nullable flags.
            Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.NumeroPessoasInativasAgregado)
            If Not tmpValue.HasValue Then
                Return False
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NumeroPessoasInativasAgregado, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NumeroPessoasInativasAgregadoHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.NumeroPessoasInativasAgregado)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           ' Clears to null on False, seeds False on True only when null.
           Dim tmpValue = GetColumnValue(Of Nullable(Of Boolean)) (Columns.NumeroPessoasInativasAgregado)
            If Not value Then
                SetColumnValue(Columns.NumeroPessoasInativasAgregado, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                SetColumnValue(Columns.NumeroPessoasInativasAgregado, False)
            End If
        End Set
    End Property
      
    ''' <summary>
    ''' Stored as AnsiString with schema length 1000; no format check is made here.
    ''' </summary>
    <XmlAttribute("IBAN")> _
    Public Property IBAN As String 
        Get
            Return GetColumnValue(Of String)(Columns.IBAN)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.IBAN, value)
        End Set
    End Property
      
    <XmlAttribute("BICSWIFT")> _
    Public Property BICSWIFT As String 
        Get
            ' Same pass-through String accessor as IBAN.
            Return GetColumnValue(Of String)(Columns.BICSWIFT)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.BICSWIFT, value)
        End Set
    End Property
      
    <XmlAttribute("ReferenciaEscola")> _
    Public Property ReferenciaEscola As String 
        Get
            ' Pass-through String accessor; the schema records length 1000.
            Return GetColumnValue(Of String)(Columns.ReferenciaEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ReferenciaEscola, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A null column reads as the fixed DateTime built below, so a caller comparing against that
    ''' value cannot tell null from a stored date equal to it; DataParaTransferenciaHasValue can.
    ''' </summary>
    <XmlAttribute("DataParaTransferencia")> _
    Public Property DataParaTransferencia As DateTime 
        Get
            Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime)) (Columns.DataParaTransferencia)
            If Not tmpValue.HasValue Then
                Return New DateTime(1900,1,1)
            Else
                Return tmpValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Any assigned DateTime is stored, including the fixed value the getter uses for null,
            ' and that leaves the column non-null.
            SetColumnValue(Columns.DataParaTransferencia, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataParaTransferenciaHasValue As Boolean 
        Get
           Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime)) (Columns.DataParaTransferencia)
           Return tmpValue.HasValue 
        End Get
        Set(ByVal value As Boolean)
           ' Read as Nullable(Of DateTime) so the branch below can see whether a date is already
           ' stored.
           Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime)) (Columns.DataParaTransferencia)
            If Not value Then
                SetColumnValue(Columns.DataParaTransferencia, Nothing)
            ElseIf value And Not tmpValue.HasValue Then
                ' Seeds the same fixed DateTime the getter returns for null, so the visible value
                ' does not change while the column becomes non-null.
                SetColumnValue(Columns.DataParaTransferencia, New DateTime(1900,1,1))
            End If
        End Set
    End Property
      
    <XmlAttribute("CodigoDGT")> _
    Public Property CodigoDGT As String 
        Get
            ' Pass-through String accessor; schema length 1000.
            Return GetColumnValue(Of String)(Columns.CodigoDGT)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoDGT, value)
        End Set
    End Property
      
    <XmlAttribute("NumeroFicheiro")> _
    Public Property NumeroFicheiro As String 
        Get
            ' Pass-through String accessor, the last column in the schema.
            Return GetColumnValue(Of String)(Columns.NumeroFicheiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroFicheiro, value)
        End Set
    End Property
    
#End Region

#Region "Typed Columns"
    
    ''' <summary>
    ''' Typed columns are fetched by position, not by name; index 0 matches the first Columns.Add in
    ''' GetTableSchema and each following accessor uses the next index.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConfiguracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemProfissionalColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is TemProfissional, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemGestRecContEscColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property TemCEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property SenhasMarcadasColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is SenhasMarcadas, the first nullable column.
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property UsaContabPessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property JaImportouGestContEscContabColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property SincHorasNaoLectivasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property IncluirFaltasRecuperadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property EnderecoSIGEColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is EnderecoSIGE, the first text column.
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property IncluirSumariosFCTColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property RecuperacaoPelaDataDaFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfigExportacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is ConfigExportacao, the column with MaxLength -1.
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroPessoasInativasAgregadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property IBANColumn() As TableSchema.TableColumn
        Get
            ' Index 14; see GetTableSchema for how inserting a column would shift this and the
            ' later indexes.
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property BICSWIFTColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property ReferenciaEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataParaTransferenciaColumn() As TableSchema.TableColumn
        Get
            ' Index 17 is the only date column.
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodigoDGTColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroFicheiroColumn() As TableSchema.TableColumn
        Get
            ' Index 19 is the last of the twenty columns, so any column added at the end would
            ' need index 20.
            Return Schema.Columns(19)
        End Get
    End Property
    
#End Region

#Region "Shared Methods"
    
    ''' <summary>
    ''' Builds a new row from every non-key column and saves it; the key is left unset because the
    ''' schema marks it auto-increment. The nullable Boolean and date parameters are plain types, so
    ''' this method always stores non-null values for them; a null column has to be set through an
    ''' instance and its HasValue property instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varTemProfissional As Boolean ,ByVal varTemGestRecContEsc As Boolean ,ByVal varTemCEF As Boolean ,ByVal varSenhasMarcadas As Boolean ,ByVal varUsaContabPessoal As Boolean ,ByVal varJaImportouGestContEscContab As Boolean ,ByVal varSincHorasNaoLectivas As Boolean ,ByVal varIncluirFaltasRecuperadas As Boolean ,ByVal varEnderecoSIGE As String ,ByVal varIncluirSumariosFCT As Boolean ,ByVal varRecuperacaoPelaDataDaFalta As Boolean ,ByVal varConfigExportacao As String ,ByVal varNumeroPessoasInativasAgregado As Boolean ,ByVal varIBAN As String ,ByVal varBICSWIFT As String ,ByVal varReferenciaEscola As String ,ByVal varDataParaTransferencia As DateTime ,ByVal varCodigoDGT As String ,ByVal varNumeroFicheiro As String)
        ' The parameterless constructor applies defaults and marks the row new, so the Save below
        ' inserts.
        Dim item As Configuracao = New Configuracao()
        
        item.TemProfissional = varTemProfissional
        
        item.TemGestRecContEsc = varTemGestRecContEsc
        
        item.TemCEF = varTemCEF
        
        ' Writes a concrete True or False, so SenhasMarcadasHasValue reads True after this call.
        item.SenhasMarcadas = varSenhasMarcadas
        
        item.UsaContabPessoal = varUsaContabPessoal
        
        item.JaImportouGestContEscContab = varJaImportouGestContEscContab
        
        item.SincHorasNaoLectivas = varSincHorasNaoLectivas
        
        item.IncluirFaltasRecuperadas = varIncluirFaltasRecuperadas
        
        ' Strings are stored as passed; Nothing is handed to SetColumnValue unchanged.
        item.EnderecoSIGE = varEnderecoSIGE
        
        item.IncluirSumariosFCT = varIncluirSumariosFCT
        
        item.RecuperacaoPelaDataDaFalta = varRecuperacaoPelaDataDaFalta
        
        item.ConfigExportacao = varConfigExportacao
        
        item.NumeroPessoasInativasAgregado = varNumeroPessoasInativasAgregado
        
        item.IBAN = varIBAN
        
        item.BICSWIFT = varBICSWIFT
        
        item.ReferenciaEscola = varReferenciaEscola
        
        ' Always stored; even the fixed DateTime the getter uses for null is written as a real
        ' date.
        item.DataParaTransferencia = varDataParaTransferencia
        
        item.CodigoDGT = varCodigoDGT
        
        item.NumeroFicheiro = varNumeroFicheiro
        
        ' Inside an ASP.NET request the request user's name is passed to Save; otherwise the
        ' thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Overwrites all twenty columns of the row whose key is varPk_Configuracao without reading it
    ''' first, so every column meant to stay unchanged must still be passed its current value. As in
    ''' Insert, the nullable columns cannot be set back to null through this method.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Configuracao As Integer,ByVal varTemProfissional As Boolean ,ByVal varTemGestRecContEsc As Boolean ,ByVal varTemCEF As Boolean ,ByVal varSenhasMarcadas As Boolean ,ByVal varUsaContabPessoal As Boolean ,ByVal varJaImportouGestContEscContab As Boolean ,ByVal varSincHorasNaoLectivas As Boolean ,ByVal varIncluirFaltasRecuperadas As Boolean ,ByVal varEnderecoSIGE As String ,ByVal varIncluirSumariosFCT As Boolean ,ByVal varRecuperacaoPelaDataDaFalta As Boolean ,ByVal varConfigExportacao As String ,ByVal varNumeroPessoasInativasAgregado As Boolean ,ByVal varIBAN As String ,ByVal varBICSWIFT As String ,ByVal varReferenciaEscola As String ,ByVal varDataParaTransferencia As DateTime ,ByVal varCodigoDGT As String ,ByVal varNumeroFicheiro As String)
        ' Starts from the new-row constructor, so defaults run and the object is flagged new until
        ' IsNew is cleared below.
        Dim item As Configuracao = New Configuracao()
        
         ' The key is what tells the save which existing row to update.
         item.Pk_Configuracao = varPk_Configuracao
       
        item.TemProfissional = varTemProfissional
       
        item.TemGestRecContEsc = varTemGestRecContEsc
       
        item.TemCEF = varTemCEF
       
        ' Like every nullable column here, this ends up stored as a concrete value after the
        ' update.
        item.SenhasMarcadas = varSenhasMarcadas
       
        item.UsaContabPessoal = varUsaContabPessoal
       
        item.JaImportouGestContEscContab = varJaImportouGestContEscContab
       
        item.SincHorasNaoLectivas = varSincHorasNaoLectivas
       
        item.IncluirFaltasRecuperadas = varIncluirFaltasRecuperadas
       
        item.EnderecoSIGE = varEnderecoSIGE
       
        item.IncluirSumariosFCT = varIncluirSumariosFCT
       
        item.RecuperacaoPelaDataDaFalta = varRecuperacaoPelaDataDaFalta
       
        item.ConfigExportacao = varConfigExportacao
       
        item.NumeroPessoasInativasAgregado = varNumeroPessoasInativasAgregado
       
        item.IBAN = varIBAN
       
        item.BICSWIFT = varBICSWIFT
       
        item.ReferenciaEscola = varReferenciaEscola
       
        item.DataParaTransferencia = varDataParaTransferencia
       
        item.CodigoDGT = varCodigoDGT
       
        item.NumeroFicheiro = varNumeroFicheiro
       
        ' Must follow construction: the constructor's MarkNew would otherwise make Save treat the
        ' object as a new row and insert instead of updating this key.
        item.IsNew = False
        ' Same identity choice as Insert, made after IsNew is cleared so the save is an update.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
    
End Class
End Namespace
