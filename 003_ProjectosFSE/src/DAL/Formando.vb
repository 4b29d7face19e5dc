' Maps one row of the dbo.Formando table onto a SubSonic ActiveRecord, so each instance holds one
' record's column values and reads or writes them through the base class's GetColumnValue and
' SetColumnValue. A 27-column table schema is built once, shared by every instance and registered
' with the ProjectosFseProvider data provider. The constructors, the Schema property and
' CreateQuery all go through SetSQLProps, so the schema exists before any values are defaulted,
' loaded or queried. Typed properties expose each column, and paired HasValue properties tell a
' database null apart from the fallback values the getters return. The shared Insert and Update
' methods copy a full argument list onto a fresh instance and save it under the current user's
' name. The Columns structure and the positional column properties supply the names and schema
' columns used to build queries.
Imports SubSonic
Imports System.Xml.Serialization

Namespace DAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the Formando table.
	''' </summary>
	<Serializable> _
	Partial Public Class Formando
		Inherits ActiveRecord(Of Formando)

#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an empty record meant for insertion: the schema comes first, then the ordinary
		''' column defaults, then the new-record mark.
		''' </summary>
		Public Sub New()

			' The default and load steps below work against the shared schema, so it has to be
			' built before them.
			SetSQLProps()
			InitSetDefaults()
			' Marking the record new makes a later Save treat it as an insert, not an update.
			MarkNew()

		End Sub

		''' <summary>
		''' With useDatabaseDefaults True, the base class's ForceDefaults is used. With False, no
		''' default step runs at all, unlike the parameterless constructor, which always calls
		''' SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)

			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()

		End Sub

		''' <summary>
		''' Wraps the base class's SetDefaults so that the three constructors needing ordinary
		''' defaults share one call.
		''' </summary>
		Private Sub InitSetDefaults()

			SetDefaults()

		End Sub

		''' <summary>
		''' Builds the record, applies the ordinary defaults, then fills it from the row whose
		''' primary key, Pk_FormandoFSE, equals keyID.
		''' </summary>
		Public Sub New(ByVal keyID As Object)

			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)

		End Sub

		''' <summary>
		''' Loads by matching columnName against columnValue instead of by key. columnName should be
		''' one of the names in the Columns structure. The choice of row when several match is left
		''' to the base class's LoadByParam.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)

		End Sub

		''' <summary>
		''' This is the shared entry point used by every constructor and by Schema. All the work
		''' happens in GetTableSchema, which skips the build once the schema exists, so repeated
		''' calls only repeat that check.
		''' </summary>
		Protected Shared Sub SetSQLProps()

			GetTableSchema()

		End Sub

#End Region

#Region "Schema and Query Accessor"

		''' <summary>
		''' The schema is built lazily. The first read while BaseSchema is still Nothing triggers
		''' SetSQLProps, so static callers such as CreateQuery and the positional Column properties
		''' work before any Formando has been constructed.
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
		''' Builds the table definition column by column and publishes it both to BaseSchema and to
		''' the provider. Column order matters: the Column properties further down read columns back
		''' by index 0 to 26. The Add calls must therefore stay in this order, and a new column
		''' belongs at the end.
		''' </summary>
		Private Shared Sub GetTableSchema()

			' The whole build is skipped once the base class reports the schema as initialised, so
			' every instance shares a single definition.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As New TableSchema.Table("Formando", TableType.Table, DataService.GetInstance("ProjectosFseProvider"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				Dim colvarPk_FormandoFSE As New TableSchema.TableColumn(tblSchema)
				' This is the primary key. It is AutoIncrement and not nullable, so the database
				' assigns it on insert. Insert therefore never sets it, while Update sets it so
				' the save targets an existing row.
				colvarPk_FormandoFSE.ColumnName = "Pk_FormandoFSE"
				colvarPk_FormandoFSE.DataType = DbType.Int32
				colvarPk_FormandoFSE.MaxLength = 0
				colvarPk_FormandoFSE.AutoIncrement = True
				colvarPk_FormandoFSE.IsNullable = False
				colvarPk_FormandoFSE.IsPrimaryKey = True
				colvarPk_FormandoFSE.IsForeignKey = False
				colvarPk_FormandoFSE.IsReadOnly = False
				tblSchema.Columns.Add(colvarPk_FormandoFSE)

				' A nullable integer column. Its property returns 0 for null, and Fk_AlunoHasValue
				' tells the two apart.
				Dim colvarFk_Aluno As New TableSchema.TableColumn(tblSchema)
				colvarFk_Aluno.ColumnName = "Fk_Aluno"
				colvarFk_Aluno.DataType = DbType.Int32
				colvarFk_Aluno.MaxLength = 0
				colvarFk_Aluno.AutoIncrement = False
				colvarFk_Aluno.IsNullable = True
				colvarFk_Aluno.IsPrimaryKey = False
				' The schema marks no column as a foreign key, Fk_ names included. Joins such as
				' the one in LoadCursoForProjecto therefore name both columns explicitly.
				colvarFk_Aluno.IsForeignKey = False
				colvarFk_Aluno.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_Aluno)

				Dim colvarFk_TipoDocumentoIdentificacao As New TableSchema.TableColumn(tblSchema)
				colvarFk_TipoDocumentoIdentificacao.ColumnName = "Fk_TipoDocumentoIdentificacao"
				colvarFk_TipoDocumentoIdentificacao.DataType = DbType.Int32
				colvarFk_TipoDocumentoIdentificacao.MaxLength = 0
				colvarFk_TipoDocumentoIdentificacao.AutoIncrement = False
				' Not nullable, so its property reads the value directly as Integer with no
				' HasValue companion. The same holds for the other non-nullable Fk_ columns.
				colvarFk_TipoDocumentoIdentificacao.IsNullable = False
				colvarFk_TipoDocumentoIdentificacao.IsPrimaryKey = False
				colvarFk_TipoDocumentoIdentificacao.IsForeignKey = False
				colvarFk_TipoDocumentoIdentificacao.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_TipoDocumentoIdentificacao)

				Dim colvarFk_Habilitacoes As New TableSchema.TableColumn(tblSchema)
				colvarFk_Habilitacoes.ColumnName = "Fk_Habilitacoes"
				colvarFk_Habilitacoes.DataType = DbType.Int32
				colvarFk_Habilitacoes.MaxLength = 0
				colvarFk_Habilitacoes.AutoIncrement = False
				colvarFk_Habilitacoes.IsNullable = False
				colvarFk_Habilitacoes.IsPrimaryKey = False
				colvarFk_Habilitacoes.IsForeignKey = False
				colvarFk_Habilitacoes.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_Habilitacoes)

				Dim colvarFk_EscalaoRendimento As New TableSchema.TableColumn(tblSchema)
				colvarFk_EscalaoRendimento.ColumnName = "Fk_EscalaoRendimento"
				colvarFk_EscalaoRendimento.DataType = DbType.Int32
				colvarFk_EscalaoRendimento.MaxLength = 0
				colvarFk_EscalaoRendimento.AutoIncrement = False
				colvarFk_EscalaoRendimento.IsNullable = False
				colvarFk_EscalaoRendimento.IsPrimaryKey = False
				colvarFk_EscalaoRendimento.IsForeignKey = False
				colvarFk_EscalaoRendimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_EscalaoRendimento)

				Dim colvarFk_SituacaoEmprego As New TableSchema.TableColumn(tblSchema)
				colvarFk_SituacaoEmprego.ColumnName = "Fk_SituacaoEmprego"
				colvarFk_SituacaoEmprego.DataType = DbType.Int32
				colvarFk_SituacaoEmprego.MaxLength = 0
				colvarFk_SituacaoEmprego.AutoIncrement = False
				colvarFk_SituacaoEmprego.IsNullable = False
				colvarFk_SituacaoEmprego.IsPrimaryKey = False
				colvarFk_SituacaoEmprego.IsForeignKey = False
				colvarFk_SituacaoEmprego.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_SituacaoEmprego)

				Dim colvarFk_SituacaoFormando As New TableSchema.TableColumn(tblSchema)
				colvarFk_SituacaoFormando.ColumnName = "Fk_SituacaoFormando"
				colvarFk_SituacaoFormando.DataType = DbType.Int32
				colvarFk_SituacaoFormando.MaxLength = 0
				colvarFk_SituacaoFormando.AutoIncrement = False
				colvarFk_SituacaoFormando.IsNullable = False
				colvarFk_SituacaoFormando.IsPrimaryKey = False
				colvarFk_SituacaoFormando.IsForeignKey = False
				colvarFk_SituacaoFormando.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_SituacaoFormando)

				Dim colvarNumeroDocumentoIdentificacao As New TableSchema.TableColumn(tblSchema)
				colvarNumeroDocumentoIdentificacao.ColumnName = "NumeroDocumentoIdentificacao"
				' AnsiString maps to a non-Unicode string type, limited here to 50 characters.
				' Nome, Residencia and the other String columns use DbType.String, the Unicode
				' type.
				colvarNumeroDocumentoIdentificacao.DataType = DbType.AnsiString
				colvarNumeroDocumentoIdentificacao.MaxLength = 50
				colvarNumeroDocumentoIdentificacao.AutoIncrement = False
				colvarNumeroDocumentoIdentificacao.IsNullable = False
				colvarNumeroDocumentoIdentificacao.IsPrimaryKey = False
				colvarNumeroDocumentoIdentificacao.IsForeignKey = False
				colvarNumeroDocumentoIdentificacao.IsReadOnly = False
				tblSchema.Columns.Add(colvarNumeroDocumentoIdentificacao)

				' A non-nullable Boolean, read directly. Compare Financiado, which allows null and
				' has FinanciadoHasValue.
				Dim colvarAbrangidoASE As New TableSchema.TableColumn(tblSchema)
				colvarAbrangidoASE.ColumnName = "AbrangidoASE"
				colvarAbrangidoASE.DataType = DbType.Boolean
				colvarAbrangidoASE.MaxLength = 0
				colvarAbrangidoASE.AutoIncrement = False
				colvarAbrangidoASE.IsNullable = False
				colvarAbrangidoASE.IsPrimaryKey = False
				colvarAbrangidoASE.IsForeignKey = False
				colvarAbrangidoASE.IsReadOnly = False
				tblSchema.Columns.Add(colvarAbrangidoASE)

				Dim colvarNome As New TableSchema.TableColumn(tblSchema)
				colvarNome.ColumnName = "Nome"
				' Unicode text of up to 200 characters; null is allowed.
				colvarNome.DataType = DbType.String
				colvarNome.MaxLength = 200
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				tblSchema.Columns.Add(colvarNome)

				Dim colvarDataNascimento As New TableSchema.TableColumn(tblSchema)
				colvarDataNascimento.ColumnName = "DataNascimento"
				' Declared as text of up to 50 characters, not as a date. The property passes
				' strings through with no parsing or format check. DataMatricula and DataSituacao
				' are the DateTime columns.
				colvarDataNascimento.DataType = DbType.String
				colvarDataNascimento.MaxLength = 50
				colvarDataNascimento.AutoIncrement = False
				colvarDataNascimento.IsNullable = True
				colvarDataNascimento.IsPrimaryKey = False
				colvarDataNascimento.IsForeignKey = False
				colvarDataNascimento.IsReadOnly = False
				tblSchema.Columns.Add(colvarDataNascimento)

				Dim colvarSexo As New TableSchema.TableColumn(tblSchema)
				colvarSexo.ColumnName = "Sexo"
				colvarSexo.DataType = DbType.String
				colvarSexo.MaxLength = 50
				colvarSexo.AutoIncrement = False
				colvarSexo.IsNullable = True
				colvarSexo.IsPrimaryKey = False
				colvarSexo.IsForeignKey = False
				colvarSexo.IsReadOnly = False
				tblSchema.Columns.Add(colvarSexo)

				Dim colvarResidencia As New TableSchema.TableColumn(tblSchema)
				colvarResidencia.ColumnName = "Residencia"
				colvarResidencia.DataType = DbType.String
				colvarResidencia.MaxLength = 200
				colvarResidencia.AutoIncrement = False
				colvarResidencia.IsNullable = True
				colvarResidencia.IsPrimaryKey = False
				colvarResidencia.IsForeignKey = False
				colvarResidencia.IsReadOnly = False
				tblSchema.Columns.Add(colvarResidencia)

				Dim colvarTelefone As New TableSchema.TableColumn(tblSchema)
				colvarTelefone.ColumnName = "Telefone"
				colvarTelefone.DataType = DbType.String
				colvarTelefone.MaxLength = 50
				colvarTelefone.AutoIncrement = False
				colvarTelefone.IsNullable = True
				colvarTelefone.IsPrimaryKey = False
				colvarTelefone.IsForeignKey = False
				colvarTelefone.IsReadOnly = False
				tblSchema.Columns.Add(colvarTelefone)

				' A nullable Int32. Its property falls back to 0 on null, and ProcessoHasValue
				' exposes the null.
				Dim colvarProcesso As New TableSchema.TableColumn(tblSchema)
				colvarProcesso.ColumnName = "Processo"
				colvarProcesso.DataType = DbType.Int32
				colvarProcesso.MaxLength = 0
				colvarProcesso.AutoIncrement = False
				colvarProcesso.IsNullable = True
				colvarProcesso.IsPrimaryKey = False
				colvarProcesso.IsForeignKey = False
				colvarProcesso.IsReadOnly = False
				tblSchema.Columns.Add(colvarProcesso)

				Dim colvarFk_Nacionalidade As New TableSchema.TableColumn(tblSchema)
				colvarFk_Nacionalidade.ColumnName = "Fk_Nacionalidade"
				colvarFk_Nacionalidade.DataType = DbType.Int32
				colvarFk_Nacionalidade.MaxLength = 0
				colvarFk_Nacionalidade.AutoIncrement = False
				colvarFk_Nacionalidade.IsNullable = True
				colvarFk_Nacionalidade.IsPrimaryKey = False
				colvarFk_Nacionalidade.IsForeignKey = False
				colvarFk_Nacionalidade.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_Nacionalidade)

				Dim colvarCodigoPostal As New TableSchema.TableColumn(tblSchema)
				colvarCodigoPostal.ColumnName = "CodigoPostal"
				colvarCodigoPostal.DataType = DbType.String
				colvarCodigoPostal.MaxLength = 200
				colvarCodigoPostal.AutoIncrement = False
				colvarCodigoPostal.IsNullable = True
				colvarCodigoPostal.IsPrimaryKey = False
				colvarCodigoPostal.IsForeignKey = False
				colvarCodigoPostal.IsReadOnly = False
				tblSchema.Columns.Add(colvarCodigoPostal)

				Dim colvarNIF As New TableSchema.TableColumn(tblSchema)
				colvarNIF.ColumnName = "NIF"
				colvarNIF.DataType = DbType.AnsiString
				colvarNIF.MaxLength = 50
				colvarNIF.AutoIncrement = False
				colvarNIF.IsNullable = True
				colvarNIF.IsPrimaryKey = False
				colvarNIF.IsForeignKey = False
				colvarNIF.IsReadOnly = False
				tblSchema.Columns.Add(colvarNIF)

				' A nullable Boolean. Its property returns False both for null and for a stored
				' False, and only FinanciadoHasValue distinguishes the two.
				Dim colvarFinanciado As New TableSchema.TableColumn(tblSchema)
				colvarFinanciado.ColumnName = "Financiado"
				colvarFinanciado.DataType = DbType.Boolean
				colvarFinanciado.MaxLength = 0
				colvarFinanciado.AutoIncrement = False
				colvarFinanciado.IsNullable = True
				colvarFinanciado.IsPrimaryKey = False
				colvarFinanciado.IsForeignKey = False
				colvarFinanciado.IsReadOnly = False
				tblSchema.Columns.Add(colvarFinanciado)

				Dim colvarFk_SituacaoMatricula As New TableSchema.TableColumn(tblSchema)
				colvarFk_SituacaoMatricula.ColumnName = "Fk_SituacaoMatricula"
				colvarFk_SituacaoMatricula.DataType = DbType.Int32
				colvarFk_SituacaoMatricula.MaxLength = 0
				colvarFk_SituacaoMatricula.AutoIncrement = False
				colvarFk_SituacaoMatricula.IsNullable = True
				colvarFk_SituacaoMatricula.IsPrimaryKey = False
				colvarFk_SituacaoMatricula.IsForeignKey = False
				colvarFk_SituacaoMatricula.IsReadOnly = False
				tblSchema.Columns.Add(colvarFk_SituacaoMatricula)

				Dim colvarContribuicaoSegSocial As New TableSchema.TableColumn(tblSchema)
				colvarContribuicaoSegSocial.ColumnName = "ContribuicaoSegSocial"
				colvarContribuicaoSegSocial.DataType = DbType.Int32
				colvarContribuicaoSegSocial.MaxLength = 0
				colvarContribuicaoSegSocial.AutoIncrement = False
				colvarContribuicaoSegSocial.IsNullable = True
				colvarContribuicaoSegSocial.IsPrimaryKey = False
				colvarContribuicaoSegSocial.IsForeignKey = False
				colvarContribuicaoSegSocial.IsReadOnly = False
				tblSchema.Columns.Add(colvarContribuicaoSegSocial)

				Dim colvarEmail As New TableSchema.TableColumn(tblSchema)
				colvarEmail.ColumnName = "Email"
				colvarEmail.DataType = DbType.AnsiString
				' Non-Unicode text of up to 250 characters, the same length and type NISS uses.
				colvarEmail.MaxLength = 250
				colvarEmail.AutoIncrement = False
				colvarEmail.IsNullable = True
				colvarEmail.IsPrimaryKey = False
				colvarEmail.IsForeignKey = False
				colvarEmail.IsReadOnly = False
				tblSchema.Columns.Add(colvarEmail)

				Dim colvarNISS As New TableSchema.TableColumn(tblSchema)
				colvarNISS.ColumnName = "NISS"
				colvarNISS.DataType = DbType.AnsiString
				colvarNISS.MaxLength = 250
				colvarNISS.AutoIncrement = False
				colvarNISS.IsNullable = True
				colvarNISS.IsPrimaryKey = False
				colvarNISS.IsForeignKey = False
				colvarNISS.IsReadOnly = False
				tblSchema.Columns.Add(colvarNISS)

				Dim colvarDataMatricula As New TableSchema.TableColumn(tblSchema)
				colvarDataMatricula.ColumnName = "DataMatricula"
				' A nullable DateTime. A null reads back through DataMatricula as 1 January 1900.
				colvarDataMatricula.DataType = DbType.DateTime
				colvarDataMatricula.MaxLength = 0
				colvarDataMatricula.AutoIncrement = False
				colvarDataMatricula.IsNullable = True
				colvarDataMatricula.IsPrimaryKey = False
				colvarDataMatricula.IsForeignKey = False
				colvarDataMatricula.IsReadOnly = False
				tblSchema.Columns.Add(colvarDataMatricula)

				Dim colvarNumPessoasAgregado As New TableSchema.TableColumn(tblSchema)
				colvarNumPessoasAgregado.ColumnName = "NumPessoasAgregado"
				colvarNumPessoasAgregado.DataType = DbType.Int32
				colvarNumPessoasAgregado.MaxLength = 0
				colvarNumPessoasAgregado.AutoIncrement = False
				colvarNumPessoasAgregado.IsNullable = True
				colvarNumPessoasAgregado.IsPrimaryKey = False
				colvarNumPessoasAgregado.IsForeignKey = False
				colvarNumPessoasAgregado.IsReadOnly = False
				tblSchema.Columns.Add(colvarNumPessoasAgregado)

				' Also a nullable DateTime, with the same 1900 fallback in its property.
				Dim colvarDataSituacao As New TableSchema.TableColumn(tblSchema)
				colvarDataSituacao.ColumnName = "DataSituacao"
				colvarDataSituacao.DataType = DbType.DateTime
				colvarDataSituacao.MaxLength = 0
				colvarDataSituacao.AutoIncrement = False
				colvarDataSituacao.IsNullable = True
				colvarDataSituacao.IsPrimaryKey = False
				colvarDataSituacao.IsForeignKey = False
				colvarDataSituacao.IsReadOnly = False
				tblSchema.Columns.Add(colvarDataSituacao)

				Dim colvarValue4Semanas As New TableSchema.TableColumn(tblSchema)
				colvarValue4Semanas.ColumnName = "Value4Semanas"
				colvarValue4Semanas.DataType = DbType.AnsiString
				' In ADO.NET a size of -1 denotes an unbounded (max) column, so no length limit is
				' recorded for this text.
				colvarValue4Semanas.MaxLength = -1
				colvarValue4Semanas.AutoIncrement = False
				colvarValue4Semanas.IsNullable = True
				colvarValue4Semanas.IsPrimaryKey = False
				colvarValue4Semanas.IsForeignKey = False
				colvarValue4Semanas.IsReadOnly = False
				tblSchema.Columns.Add(colvarValue4Semanas)

				' The schema is stored in the shared BaseSchema first, so every instance reuses
				' it. It is then registered with the provider under the name "Formando", so
				' queries built from table names can resolve it.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("ProjectosFseProvider").AddSchema("Formando", tblSchema)
			End If
		End Sub

		''' <summary>
		''' Starts a SubSonic Query over this table. Reading Schema ensures the schema is built
		''' first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		''' <summary>
		''' Each column property wraps GetColumnValue and SetColumnValue, using the name from the
		''' Columns structure. The XmlAttribute reuses the column name, so serialised records carry
		''' the database names.
		''' </summary>
		<XmlAttribute("Pk_FormandoFSE")> _
		Public Property Pk_FormandoFSE() As Integer
			Get
				' A new record has no database-assigned key until it is saved.
				Return GetColumnValue(Of Integer)(Columns.Pk_FormandoFSE)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_FormandoFSE, value)
			End Set
		End Property

		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				' Fk_Aluno is nullable, so it is read as Integer? and a null maps to 0. A result
				' of 0 can therefore mean null or a stored 0; check Fk_AlunoHasValue when that
				' matters.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Assigning any Integer stores a value. To write null, set Fk_AlunoHasValue to
				' False.
				SetColumnValue(Columns.Fk_Aluno, value)
			End Set
		End Property

		''' <summary>
		''' XmlIgnore keeps this derived flag out of serialised output, since it has no column of
		''' its own.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				' Null is tested on the nullable read, not on the property above, which would
				' already have turned null into 0.
				If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' The current value is read before any change, so that setting True can leave an
				' existing value alone.
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
				' False stores Nothing, making the column null. True acts only when the column is
				' null, and then writes 0. For example, a null Fk_Aluno set to True becomes 0,
				' while a Fk_Aluno of 7 set to True stays 7.
				If Not value Then
					SetColumnValue(Columns.Fk_Aluno, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_TipoDocumentoIdentificacao")> _
		Public Property Fk_TipoDocumentoIdentificacao() As Integer
			Get
				' No nullable wrapper is needed, because the schema declares this column not
				' nullable.
				Return GetColumnValue(Of Integer)(Columns.Fk_TipoDocumentoIdentificacao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoDocumentoIdentificacao, value)
			End Set
		End Property

		<XmlAttribute("Fk_Habilitacoes")> _
		Public Property Fk_Habilitacoes() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_Habilitacoes)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Habilitacoes, value)
			End Set
		End Property

		<XmlAttribute("Fk_EscalaoRendimento")> _
		Public Property Fk_EscalaoRendimento() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_EscalaoRendimento)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_EscalaoRendimento, value)
			End Set
		End Property

		<XmlAttribute("Fk_SituacaoEmprego")> _
		Public Property Fk_SituacaoEmprego() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_SituacaoEmprego)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_SituacaoEmprego, value)
			End Set
		End Property

		<XmlAttribute("Fk_SituacaoFormando")> _
		Public Property Fk_SituacaoFormando() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_SituacaoFormando)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_SituacaoFormando, value)
			End Set
		End Property

		<XmlAttribute("NumeroDocumentoIdentificacao")> _
		Public Property NumeroDocumentoIdentificacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumeroDocumentoIdentificacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NumeroDocumentoIdentificacao, value)
			End Set
		End Property

		<XmlAttribute("AbrangidoASE")> _
		Public Property AbrangidoASE() As Boolean
			Get
				' Read directly as Boolean, since the column cannot be null.
				Return GetColumnValue(Of Boolean)(Columns.AbrangidoASE)
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.AbrangidoASE, value)
			End Set
		End Property

		<XmlAttribute("Nome")> _
		Public Property Nome() As String
			Get
				' String columns need no HasValue companion, because the String itself can be
				' Nothing.
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property

		<XmlAttribute("DataNascimento")> _
		Public Property DataNascimento() As String
			Get
				Return GetColumnValue(Of String)(Columns.DataNascimento)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DataNascimento, value)
			End Set
		End Property

		<XmlAttribute("Sexo")> _
		Public Property Sexo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Sexo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Sexo, value)
			End Set
		End Property

		<XmlAttribute("Residencia")> _
		Public Property Residencia() As String
			Get
				Return GetColumnValue(Of String)(Columns.Residencia)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Residencia, value)
			End Set
		End Property

		<XmlAttribute("Telefone")> _
		Public Property Telefone() As String
			Get
				Return GetColumnValue(Of String)(Columns.Telefone)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Telefone, value)
			End Set
		End Property

		<XmlAttribute("Processo")> _
		Public Property Processo() As Integer
			Get
				' The same null-to-0 pattern as Fk_Aluno. ProcessoHasValue reports whether the
				' column is actually null.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Processo)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Processo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ProcessoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Processo) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' The same rule as Fk_AlunoHasValue: False writes null, and True writes 0 only
				' over a null.
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.Processo)
				If Not value Then
					SetColumnValue(Columns.Processo, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.Processo, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Nacionalidade")> _
		Public Property Fk_Nacionalidade() As Integer
			Get
				' Null maps to 0 here as well, so 0 is ambiguous without Fk_NacionalidadeHasValue.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Nacionalidade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_NacionalidadeHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' Read first so that setting True over an existing nationality keeps it.
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade)
				If Not value Then
					SetColumnValue(Columns.Fk_Nacionalidade, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.Fk_Nacionalidade, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CodigoPostal")> _
		Public Property CodigoPostal() As String
			Get
				Return GetColumnValue(Of String)(Columns.CodigoPostal)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CodigoPostal, value)
			End Set
		End Property

		<XmlAttribute("NIF")> _
		Public Property NIF() As String
			Get
				Return GetColumnValue(Of String)(Columns.NIF)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NIF, value)
			End Set
		End Property

		<XmlAttribute("Financiado")> _
		Public Property Financiado() As Boolean
			Get
				' A null Financiado reads as False, which cannot be told apart from a stored False
				' without FinanciadoHasValue.
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.Financiado)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Financiado, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property FinanciadoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.Financiado) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal = GetColumnValue(Of Boolean?)(Columns.Financiado)
				If Not value Then
					SetColumnValue(Columns.Financiado, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					' Setting FinanciadoHasValue to True over a null stores False. That is the
					' value the getter already reported, so only the null state changes.
					SetColumnValue(Columns.Financiado, False)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_SituacaoMatricula")> _
		Public Property Fk_SituacaoMatricula() As Integer
			Get
				' The same null-to-0 mapping as the other nullable integers.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_SituacaoMatricula, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_SituacaoMatriculaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoMatricula)
				If Not value Then
					SetColumnValue(Columns.Fk_SituacaoMatricula, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.Fk_SituacaoMatricula, 0)
				End If
			End Set
		End Property

		<XmlAttribute("ContribuicaoSegSocial")> _
		Public Property ContribuicaoSegSocial() As Integer
			Get
				' The same null-to-0 mapping. A stored 0 and a null both read as 0.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.ContribuicaoSegSocial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.ContribuicaoSegSocial, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ContribuicaoSegSocialHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.ContribuicaoSegSocial) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null. True writes 0 only if the column is currently
				' null.
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.ContribuicaoSegSocial)
				If Not value Then
					SetColumnValue(Columns.ContribuicaoSegSocial, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.ContribuicaoSegSocial, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Email")> _
		Public Property Email() As String
			Get
				Return GetColumnValue(Of String)(Columns.Email)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Email, value)
			End Set
		End Property

		<XmlAttribute("NISS")> _
		Public Property NISS() As String
			Get
				Return GetColumnValue(Of String)(Columns.NISS)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NISS, value)
			End Set
		End Property

		<XmlAttribute("DataMatricula")> _
		Public Property DataMatricula() As DateTime
			Get
				' Null maps to 1 January 1900, not to DateTime.MinValue. Callers testing for "no
				' date" must compare against that value or use DataMatriculaHasValue.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMatricula)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataMatricula, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataMatriculaHasValue() As Boolean
			Get
				' This is the only reliable null test, since the getter above hides null behind
				' the 1900 date.
				If GetColumnValue(Of DateTime?)(Columns.DataMatricula) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal = GetColumnValue(Of DateTime?)(Columns.DataMatricula)
				If Not value Then
					SetColumnValue(Columns.DataMatricula, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					' Turning the flag on over a null stores 1 January 1900, matching the getter's
					' fallback. The value read back is unchanged, but the column is no longer
					' null.
					SetColumnValue(Columns.DataMatricula, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("NumPessoasAgregado")> _
		Public Property NumPessoasAgregado() As Integer
			Get
				' The same null-to-0 mapping.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumPessoasAgregado)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumPessoasAgregado, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property NumPessoasAgregadoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.NumPessoasAgregado) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal = GetColumnValue(Of Integer?)(Columns.NumPessoasAgregado)
				If Not value Then
					SetColumnValue(Columns.NumPessoasAgregado, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					SetColumnValue(Columns.NumPessoasAgregado, 0)
				End If
			End Set
		End Property

		<XmlAttribute("DataSituacao")> _
		Public Property DataSituacao() As DateTime
			Get
				' The same fallback as DataMatricula: a null reads as 1 January 1900.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataSituacao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataSituacaoHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DataSituacao) Is Nothing Then
					Return False
				End If
				Return True
			End Get
			Set(ByVal value As Boolean)
				Dim tempVal = GetColumnValue(Of DateTime?)(Columns.DataSituacao)
				If Not value Then
					SetColumnValue(Columns.DataSituacao, Nothing)
				ElseIf value And Not tempVal.HasValue Then
					' As with DataMatricula, True over a null stores the same 1900 date the getter
					' reports.
					SetColumnValue(Columns.DataSituacao, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("Value4Semanas")> _
		Public Property Value4Semanas() As String
			Get
				' Text with no recorded length limit, passed through unchanged.
				Return GetColumnValue(Of String)(Columns.Value4Semanas)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Value4Semanas, value)
			End Set
		End Property

#End Region




		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_TipoDocumentoIdentificacao As Integer, ByVal varFk_Habilitacoes As Integer, ByVal varFk_EscalaoRendimento As Integer, ByVal varFk_SituacaoEmprego As Integer, ByVal varFk_SituacaoFormando As Integer, ByVal varNumeroDocumentoIdentificacao As String, ByVal varAbrangidoASE As Boolean, ByVal varNome As String, ByVal varDataNascimento As String, ByVal varSexo As String, ByVal varResidencia As String, ByVal varTelefone As String, ByVal varProcesso As Integer, ByVal varFk_Nacionalidade As Integer, ByVal varCodigoPostal As String, ByVal varNIF As String, ByVal varFinanciado As Boolean, ByVal varFk_SituacaoMatricula As Integer, ByVal varContribuicaoSegSocial As Integer, ByVal varEmail As String, ByVal varNISS As String, ByVal varDataMatricula As DateTime, ByVal varNumPessoasAgregado As Integer, ByVal varDataSituacao As DateTime, ByVal varValue4Semanas As String)
			' Builds a fresh record through the parameterless constructor, so it is marked new and
			' Save inserts it. Pk_FormandoFSE is left for the database to assign. Every nullable
			' non-text column is assigned from a non-nullable parameter, so a row created here has
			' no nulls in Fk_Aluno, Processo, Financiado, DataMatricula or the like. A null there
			' requires an instance and the HasValue properties.
			Dim item As New Formando()

			item.Fk_Aluno = varFk_Aluno

			item.Fk_TipoDocumentoIdentificacao = varFk_TipoDocumentoIdentificacao

			item.Fk_Habilitacoes = varFk_Habilitacoes

			item.Fk_EscalaoRendimento = varFk_EscalaoRendimento

			item.Fk_SituacaoEmprego = varFk_SituacaoEmprego

			item.Fk_SituacaoFormando = varFk_SituacaoFormando

			item.NumeroDocumentoIdentificacao = varNumeroDocumentoIdentificacao

			item.AbrangidoASE = varAbrangidoASE

			item.Nome = varNome

			item.DataNascimento = varDataNascimento

			item.Sexo = varSexo

			item.Residencia = varResidencia

			item.Telefone = varTelefone

			' An argument of 0 is stored as 0, not as null.
			item.Processo = varProcesso

			item.Fk_Nacionalidade = varFk_Nacionalidade

			item.CodigoPostal = varCodigoPostal

			item.NIF = varNIF

			item.Financiado = varFinanciado

			item.Fk_SituacaoMatricula = varFk_SituacaoMatricula

			item.ContribuicaoSegSocial = varContribuicaoSegSocial

			item.Email = varEmail

			item.NISS = varNISS

			' DateTime parameters cannot carry null, so a missing date has to be sent as some real
			' value.
			item.DataMatricula = varDataMatricula

			item.NumPessoasAgregado = varNumPessoasAgregado

			item.DataSituacao = varDataSituacao

			item.Value4Semanas = varValue4Semanas

			' The user name passed to Save comes from the web request when there is one. Outside
			' ASP.NET, HttpContext.Current is Nothing, and the thread's principal supplies the
			' name instead.
			If System.Web.HttpContext.Current IsNot Nothing Then

				item.Save(System.Web.HttpContext.Current.User.Identity.Name)

			Else

				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

			End If

		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_FormandoFSE As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_TipoDocumentoIdentificacao As Integer, ByVal varFk_Habilitacoes As Integer, ByVal varFk_EscalaoRendimento As Integer, ByVal varFk_SituacaoEmprego As Integer, ByVal varFk_SituacaoFormando As Integer, ByVal varNumeroDocumentoIdentificacao As String, ByVal varAbrangidoASE As Boolean, ByVal varNome As String, ByVal varDataNascimento As String, ByVal varSexo As String, ByVal varResidencia As String, ByVal varTelefone As String, ByVal varProcesso As Integer, ByVal varFk_Nacionalidade As Integer, ByVal varCodigoPostal As String, ByVal varNIF As String, ByVal varFinanciado As Boolean, ByVal varFk_SituacaoMatricula As Integer, ByVal varContribuicaoSegSocial As Integer, ByVal varEmail As String, ByVal varNISS As String, ByVal varDataMatricula As DateTime, ByVal varNumPessoasAgregado As Integer, ByVal varDataSituacao As DateTime, ByVal varValue4Semanas As String)
			' Writes an existing row without loading it first. A fresh instance receives the key
			' and every column from the arguments. Because all 26 non-key columns are assigned,
			' the caller must pass the current value of each column it does not mean to change.
			Dim item As New Formando()

			' The key selects the row that the save writes to.
			item.Pk_FormandoFSE = varPk_FormandoFSE

			item.Fk_Aluno = varFk_Aluno

			item.Fk_TipoDocumentoIdentificacao = varFk_TipoDocumentoIdentificacao

			item.Fk_Habilitacoes = varFk_Habilitacoes

			item.Fk_EscalaoRendimento = varFk_EscalaoRendimento

			item.Fk_SituacaoEmprego = varFk_SituacaoEmprego

			item.Fk_SituacaoFormando = varFk_SituacaoFormando

			item.NumeroDocumentoIdentificacao = varNumeroDocumentoIdentificacao

			item.AbrangidoASE = varAbrangidoASE

			item.Nome = varNome

			item.DataNascimento = varDataNascimento

			item.Sexo = varSexo

			item.Residencia = varResidencia

			item.Telefone = varTelefone

			item.Processo = varProcesso

			item.Fk_Nacionalidade = varFk_Nacionalidade

			item.CodigoPostal = varCodigoPostal

			item.NIF = varNIF

			item.Financiado = varFinanciado

			item.Fk_SituacaoMatricula = varFk_SituacaoMatricula

			item.ContribuicaoSegSocial = varContribuicaoSegSocial

			item.Email = varEmail

			item.NISS = varNISS

			item.DataMatricula = varDataMatricula

			item.NumPessoasAgregado = varNumPessoasAgregado

			item.DataSituacao = varDataSituacao

			item.Value4Semanas = varValue4Semanas

			' Clearing IsNew, after the constructor's MarkNew, makes Save issue an update instead
			' of an insert. It has to happen before Save.
			item.IsNew = False

			' The same user-name choice as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then

				item.Save(System.Web.HttpContext.Current.User.Identity.Name)

			Else

				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

			End If

		End Sub


#Region "Columns Struct"


		''' <summary>
		''' Each positional accessor returns Schema.Columns at a fixed index. This is valid only
		''' while GetTableSchema adds columns in the same order; for example, index 0 is
		''' Pk_FormandoFSE because it is added first. These accessors feed typed query calls such as
		''' the InnerJoin in LoadCursoForProjecto.
		''' </summary>
		Public Shared ReadOnly Property Pk_FormandoFSEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				' Index 1, the second Add call in GetTableSchema.
				Return Schema.Columns(1)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_TipoDocumentoIdentificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_HabilitacoesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_EscalaoRendimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_SituacaoEmpregoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_SituacaoFormandoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property


		Public Shared ReadOnly Property NumeroDocumentoIdentificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property


		Public Shared ReadOnly Property AbrangidoASEColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property


		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				' Index 9, matching Nome as the tenth column added.
				Return Schema.Columns(9)
			End Get
		End Property


		Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property


		Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property


		Public Shared ReadOnly Property ResidenciaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property


		Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property


		Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
			Get
				' Index 14, because Processo is the fifteenth Add call.
				Return Schema.Columns(14)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_NacionalidadeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property


		Public Shared ReadOnly Property CodigoPostalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property


		Public Shared ReadOnly Property NIFColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property


		Public Shared ReadOnly Property FinanciadoColumn() As TableSchema.TableColumn
			Get
				' Index 18, the nullable Boolean Financiado.
				Return Schema.Columns(18)
			End Get
		End Property


		Public Shared ReadOnly Property Fk_SituacaoMatriculaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property


		Public Shared ReadOnly Property ContribuicaoSegSocialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property


		Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property


		Public Shared ReadOnly Property NISSColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property


		Public Shared ReadOnly Property DataMatriculaColumn() As TableSchema.TableColumn
			Get
				' Index 23, the first of the two DateTime columns.
				Return Schema.Columns(23)
			End Get
		End Property


		Public Shared ReadOnly Property NumPessoasAgregadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property


		Public Shared ReadOnly Property DataSituacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property


		Public Shared ReadOnly Property Value4SemanasColumn() As TableSchema.TableColumn
			Get
				' Index 26 is the last of the 27 columns. A column added to the schema needs its
				' own accessor at index 27.
				Return Schema.Columns(26)
			End Get
		End Property


#End Region

#Region "Columns Struct"
		''' <summary>
		''' Column-name strings passed to GetColumnValue, SetColumnValue and query Where clauses.
		''' Each string must match the ColumnName given in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns

			Dim x As Integer
			Public Shared Pk_FormandoFSE As String = "Pk_FormandoFSE"
			Public Shared Fk_Aluno As String = "Fk_Aluno"
			Public Shared Fk_TipoDocumentoIdentificacao As String = "Fk_TipoDocumentoIdentificacao"
			Public Shared Fk_Habilitacoes As String = "Fk_Habilitacoes"
			Public Shared Fk_EscalaoRendimento As String = "Fk_EscalaoRendimento"
			Public Shared Fk_SituacaoEmprego As String = "Fk_SituacaoEmprego"
			Public Shared Fk_SituacaoFormando As String = "Fk_SituacaoFormando"
			Public Shared NumeroDocumentoIdentificacao As String = "NumeroDocumentoIdentificacao"
			Public Shared AbrangidoASE As String = "AbrangidoASE"
			Public Shared Nome As String = "Nome"
			Public Shared DataNascimento As String = "DataNascimento"
			Public Shared Sexo As String = "Sexo"
			Public Shared Residencia As String = "Residencia"
			Public Shared Telefone As String = "Telefone"
			Public Shared Processo As String = "Processo"
			Public Shared Fk_Nacionalidade As String = "Fk_Nacionalidade"
			Public Shared CodigoPostal As String = "CodigoPostal"
			Public Shared NIF As String = "NIF"
			Public Shared Financiado As String = "Financiado"
			Public Shared Fk_SituacaoMatricula As String = "Fk_SituacaoMatricula"
			Public Shared ContribuicaoSegSocial As String = "ContribuicaoSegSocial"
			Public Shared Email As String = "Email"
			Public Shared NISS As String = "NISS"
			Public Shared DataMatricula As String = "DataMatricula"
			Public Shared NumPessoasAgregado As String = "NumPessoasAgregado"
			Public Shared DataSituacao As String = "DataSituacao"
			''' <summary>
			''' The last entry, paired with Value4SemanasColumn at index 26.
			''' </summary>
			Public Shared Value4Semanas As String = "Value4Semanas"

		End Structure

#End Region
	End Class
End Namespace
