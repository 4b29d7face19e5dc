Imports Db = ProjectosFSE.SubsonicHelper.ConnStrings.SubsonicHelper

Namespace DAL
    Partial Public Class ActualizacoesService

#Region "TABELAS"

        ''' <summary>
        ''' Creates one table in the ProjectosFSE database, picked by name, and does nothing when
        ''' VerificaExisteTabela reports that the table is already there. For each recognised name,
        ''' a branch of the Select Case builds a fixed CREATE TABLE statement and passes it to
        ''' ExecuteSQL on the Db.ProjectosFSE connection, so one call creates at most one table. A
        ''' name with no branch makes the routine return quietly. Any exception along the way goes
        ''' to EscreveLogErro with the table name and is not passed on, so the caller gets no signal
        ''' about whether the table now exists.
        ''' </summary>
        Private Sub CriaTabela(ByVal NomeTabela As String)
            ' Exit Sub inside the Try leaves without reaching the Catch, and there is no Finally
            ' block, so nothing else runs after either early return.
            Try
                ' This check is what lets the routine run on every update. CREATE TABLE fails when
                ' the table already exists, so an existing table is left untouched. Columns added
                ' to a script below never reach a database that already has that table.
                If VerificaExisteTabela(NomeTabela) Then
                    ' Returning here means Script is never built, so a repeated call for the same
                    ' name costs only the existence check.
                    Exit Sub
                End If

                ' Script starts unassigned. Every Case that reaches ExecuteSQL assigns it first,
                ' and Case Else leaves before reading it, so no branch runs an empty or stale
                ' statement.
                Dim Script As String

                ' Every branch builds Script and then runs it against the Db.ProjectosFSE
                ' connection.
                Select Case NomeTabela
                    ' Select Case on a String follows the project's Option Compare setting. Under
                    ' the default Binary setting the match is case-sensitive, so
                    ' 'documentoformandomaterialestudo' falls through to Case Else and creates
                    ' nothing.
                    Case "DocumentoFormandoMaterialEstudo"
                        ' DataInicio and DataFim are nvarchar here, so the database neither checks
                        ' them as dates nor orders them by time. For example, '10/01/2020' sorts
                        ' before '2/01/2020' because text compares character by character. The
                        ' explicit COLLATE gives case-insensitive, accent-sensitive comparison no
                        ' matter what the database default is.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoMaterialEstudo](" _
                                & "[Pk_DocumentoFormandoMaterialEstudo] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Especie] [bit] NULL, " _
                                & "[DataInicio] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataFim] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Total] [float] NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoMaterialEstudo] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoMaterialEstudo] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' A single CREATE TABLE statement either creates the table together with
                        ' its clustered key or fails without leaving a table behind, so a failed
                        ' run can be retried by calling again with the same name.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Fk_DocumentoFormandoAlojamento and Fk_Formando are nullable here, while the
                    ' parent's Fk_ columns are NOT NULL, so a row can be stored before it is
                    ' linked to either.
                    Case "DocumentoFormandoAlojamentoEspecie"
                        ' These dates are datetime, while the parent DocumentoFormandoAlojamento
                        ' keeps them as nvarchar(50). Moving a value between the two converts text
                        ' to datetime, and that conversion follows the session's date format and
                        ' language settings.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoAlojamentoEspecie](" _
                                & "[Pk_DocumentoFormandoAlojamentoEspecie] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_DocumentoFormandoAlojamento] [int] NULL, " _
                                & "[Fk_Formando] [int] NULL, " _
                                & "[DataInicio] [datetime] NULL, " _
                                & "[DataFim] [datetime] NULL, " _
                                & "[Total] [float] NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoAlojamentoEspecie] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoAlojamentoEspecie] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' datetime values are rounded to steps of .000, .003 or .007 seconds, so a
                        ' time written with .005 seconds reads back as .007.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Escalao is varchar(50) here but nvarchar(50) in
                    ' DocumentoFormandoAlimentacao. A Unicode character with no counterpart in the
                    ' collation's code page cannot be stored here as it was.
                    Case "DocumentoFormandoAlimentacaoEspecie"
                        ' NumRefeicoes is int and ValorUnitario is float. Any product of the two
                        ' is approximate: 3 * 0.1 gives 0.30000000000000004 in float arithmetic.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoAlimentacaoEspecie](" _
                                & "[Pk_DocumentoFormandoAlimentacaoEspecie] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_DocumentoFormandoAlimentacao] [int] NULL, " _
                                & "[Fk_Formando] [int] NULL, " _
                                & "[DataInicio] [datetime] NULL, " _
                                & "[DataFim] [datetime] NULL, " _
                                & "[NumRefeicoes] [int] NULL, " _
                                & "[ValorUnitario] [float] NULL, " _
                                & "[Escalao] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoAlimentacaoEspecie] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoAlimentacaoEspecie] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Both Fk_ columns stay nullable, as in the Alojamento variant above, so
                        ' the database does not require a row to point at a
                        ' DocumentoFormandoAlimentacao row or a Formando.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Percurso allows 350 characters here but only 250 in
                    ' DocumentoFormandoTransportes. A value copied from this table to that one can
                    ' be too long for the target column.
                    Case "DocumentoFormandoTransporteEspecie"
                        ' Bilhetes, Passe and Subsidio are three separate float columns with no
                        ' stored total, so a combined amount such as 12.5 + 30 + 0 = 42.5 exists
                        ' only where code adds them.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoTransporteEspecie](" _
                                & "[Pk_DocumentoFormandoTransporteEspecie] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_DocumentoFormandoTransporte] [int] NULL, " _
                                & "[Fk_Formando] [int] NULL, " _
                                & "[Bilhetes] [float] NULL, " _
                                & "[Passe] [float] NULL, " _
                                & "[Subsidio] [float] NULL, " _
                                & "[Percurso] [varchar](350) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoTransporteEspecie] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoTransporteEspecie] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' This table has no DataInicio or DataFim, unlike the Alojamento and
                        ' Alimentacao Especie tables, so the table itself does not tie a row to a
                        ' period.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' No unique constraint covers Fk_Projecto, Fk_Mes and Ano. The database
                    ' therefore accepts more than one row for the same project, month and year, so
                    ' any such rule has to be kept by the code that inserts.
                    Case "ImputacaoVencimento"
                        ' Fk_Projecto, Fk_Mes and Ano are NOT NULL, so a row names its project and
                        ' period when it is inserted. DataPagamento is free text of up to 50
                        ' characters and can be left empty.
                        Script = "CREATE TABLE [dbo].[ImputacaoVencimento](" _
                                & "[Pk_ImputacaoVencimento] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[Fk_Mes] [int] NOT NULL, " _
                                & "[Ano] [int] NOT NULL, " _
                                & "[DataPagamento] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[ValorRubrica] [float] NULL, " _
                                & "CONSTRAINT [PK_ImputacaoVencimento] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_ImputacaoVencimento] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' VencimentosFormador, created further down, has the same Fk_Projecto,
                        ' Fk_Mes, Ano and DataPagamento columns but no ValorRubrica.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' All four Fk_ columns are NOT NULL, so a row cannot be stored until its
                    ' trainer, rubric, document and ImputacaoVencimento values are known. None of
                    ' the Fk_ columns in these scripts has a FOREIGN KEY constraint. The database
                    ' accepts values that match no row, and the tables can be created in any
                    ' order.
                    Case "DocumentoImputacao"
                        ' No CHECK constraint links these float columns to one another.
                        ' PercentagemImputado, NHorasImputado and TotalImputado are stored exactly
                        ' as written and can disagree, and a PercentagemImputado of 150 or -5 is
                        ' accepted.
                        Script = "CREATE TABLE [dbo].[DocumentoImputacao](" _
                                & "[Pk_DocumentoImputacao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formador] [int] NOT NULL, " _
                                & "[Fk_Rubrica] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Fk_ImputacaoVencimento] [int] NOT NULL, " _
                                & "[TotalRemuneracaoEfectiva] [float] NULL, " _
                                & "[RemuneracaoHora] [float] NULL, " _
                                & "[NHorasProjecto] [float] NULL, " _
                                & "[TotalProjecto] [float] NULL, " _
                                & "[TotalImputado] [float] NULL, " _
                                & "[NHorasImputado] [float] NULL, " _
                                & "[RemHora] [float] NULL, " _
                                & "[PercentagemImputado] [float] NULL, " _
                                & "[NFVencimentoImputado] [float] NULL, " _
                                & "[TotalAbonosImputado] [float] NULL, " _
                                & "[Observacoes] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DocumentoImputacao] PRIMARY KEY CLUSTERED  " _
                                & "(" _
                                & "[Pk_DocumentoImputacao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Observacoes holds up to 200 characters. Under default settings, a longer
                        ' value makes the insert fail rather than being cut short.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' The key column here is Pk_Mes, not a name built from the table name, while
                    ' the constraint is still PK_MesesImputacao.
                    Case "MesesImputacao"
                        ' Fk_Projecto is NOT NULL, so month rows belong to a project. NumeracaoMes
                        ' is a plain int with no range check, so 0 or 13 is stored as given.
                        Script = "CREATE TABLE [dbo].[MesesImputacao](" _
                                & "[Pk_Mes] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[NomeMes] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[NumeracaoMes] [int] NULL, " _
                                & "[Bloqueado] [bit] NULL, " _
                                & "CONSTRAINT [PK_MesesImputacao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Mes] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Bloqueado is a nullable bit holding 1, 0 or NULL. A query testing
                        ' Bloqueado = 0 does not return rows where it is NULL.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Each row holds one Data text for a DocumentoFormandoAlimentacao entry.
                    ' Several rows can share the same Fk_DocumentoFormandoAlimentacao and even the
                    ' same Data, because only the identity column is unique.
                    Case "DataRefeicaoDocumento"
                        Script = "CREATE TABLE [dbo].[DataRefeicaoDocumento](" _
                                & "[Pk_DataRefeicaoDocumento] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_DocumentoFormandoAlimentacao] [int] NOT NULL, " _
                                & "[Data] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DataRefeicaoDocumento] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DataRefeicaoDocumento] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Because Data is nvarchar, the database accepts any text up to 50
                        ' characters, including text that is not a date at all, such as an empty
                        ' string.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Data here is nvarchar(500), ten times the length of the other text date
                    ' columns, while ValoresMEFF further down keeps its Data as DATETIME.
                    Case "MontantesRecebidos"
                        ' Fk_PRojecto is written with a capital R. SQL Server matches column names
                        ' by the database collation, so a query written as Fk_Projecto finds it
                        ' only when that collation ignores case.
                        Script = "CREATE TABLE [dbo].[MontantesRecebidos](" _
                                & "[Pk_MontantesRecebidos] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Data] [nvarchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Valor] [float] NULL, " _
                                & "[Descricao] [nvarchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Fk_PRojecto] [int] NOT NULL," _
                                & "CONSTRAINT [PK_MontantesRecebidos] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_MontantesRecebidos] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Only the identity key is unique, so two rows with the same Data, Valor
                        ' and Fk_PRojecto are both accepted.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' EmUso and FSE are NOT NULL with no default, so every insert must supply
                    ' both, or it fails.
                    Case "ResumoMontantesRubrica"
                        ' Ano1 and Ano2 are separate float columns beside Aprovado. No constraint
                        ' ties them together, so Aprovado 100 with Ano1 40 and Ano2 50 is
                        ' accepted.
                        Script = "CREATE TABLE [dbo].[ResumoMontantesRubrica](" _
                                & "[Pk_ResumoMontantesRubrica] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_RubricaEstruturaCustos] [int] NOT NULL, " _
                                & "[Aprovado] [float] NULL, " _
                                & "[Ano1] [float] NULL, " _
                                & "[Ano2] [float] NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[EmUso] [bit] NOT NULL, " _
                                & "[FSE] [bit] NOT NULL, " _
                                & "CONSTRAINT [PK_ResumoMontantesRubrica] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_ResumoMontantesRubrica] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' ResumoMontantesRubricaCEAno, created further down, has a
                        ' Fk_ResumoMontantesRubrica column whose name matches this table's key.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' TotalNormal and TotalDesd are ordinary columns, not computed ones. The
                    ' database does not recalculate them when the semester values change, and the
                    ' same holds for the totals in FormadorEmAccao and FormandoEmAccao.
                    Case "DisciplinaDaAccao"
                        ' Fk_OfertaCurricular is the one nullable Fk_ column here. Fk_Disciplina
                        ' and Fk_Accao are NOT NULL, so a row names both when it is inserted.
                        Script = "CREATE TABLE [dbo].[DisciplinaDaAccao](" _
                                & "[Pk_DisciplinaDaAccao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Disciplina] [int] NOT NULL, " _
                                & "[Fk_Accao] [int] NOT NULL, " _
                                & "[NomeExtenso] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Oficial] [bit] NULL, " _
                                & "[TP] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[NormalAprovado] [float] NULL, " _
                                & "[DesdobradoAprovado] [float] NULL, " _
                                & "[NormalInseridoProfissional] [float] NULL, " _
                                & "[DesdobradoInseridoProfissional] [float] NULL, " _
                                & "[Normal1Semestre] [float] NULL, " _
                                & "[Desdobrado1Semestre] [float] NULL, " _
                                & "[Normal2Semestre] [float] NULL, " _
                                & "[Desdobrado2Semestre] [float] NULL, " _
                                & "[TotalNormal] [float] NULL, " _
                                & "[TotalDesd] [float] NULL, " _
                                & "[Fk_OfertaCurricular] [int] NULL, " _
                                & "CONSTRAINT [PK_DisciplinaDaAccao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DisciplinaDaAccao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' TP is text of up to 50 characters and Oficial is a nullable bit, so the
                        ' table does not limit either to a fixed set of values.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' The primary key is given no name, so SQL Server generates one. Any script
                    ' that drops or alters this constraint has to look the name up first.
                    Case "D_Versao"
                        ' Versao is a varchar string, so comparing two stored versions with < or
                        ' ORDER BY goes character by character: '10' sorts before '9'.
                        Script = "CREATE TABLE [dbo].[D_Versao](" _
                                & "[PK_Versao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[FK_Escola] [int] NULL, " _
                                & "[Versao] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[CreatedOn] [datetime] NULL, " _
                                & "[CreatedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[ModifiedOn] [datetime] NULL, " _
                                & "[ModifiedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[PK_Versao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Nothing here limits D_Versao to one row per FK_Escola, so several
                        ' version rows can exist for the same FK_Escola.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' All three flags are NOT NULL with no default, so inserting a row needs every
                    ' flag stated explicitly.
                    Case "Configuracao"
                        ' No constraint limits Configuracao to a single row, so the table accepts
                        ' any number of rows.
                        Script = "CREATE TABLE [dbo].[Configuracao](" _
                                & "[Pk_Configuracao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[TemProfissional] [bit] NOT NULL, " _
                                & "[TemGestRecContEsc] [bit] NOT NULL, " _
                                & "[TemCEF] [bit] NOT NULL, " _
                                & "CONSTRAINT [PK_Configuracao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Configuracao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' A bit column stores any non-zero number written to it as 1, so inserting
                        ' 5 into TemCEF reads back as 1.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Constraint names are shared by every object in the schema. This key is named
                    ' PK_ProjectoAccao because PK_Accao is the name used by DocumentoDaAccao's key
                    ' below.
                    Case "Accao"
                        ' NumeroAccao, NumeroCurso, Designacao and DesignacaoTurma are NOT NULL
                        ' with no default. Fk_Turma, Ano and the Candidatura and Realizado counts
                        ' may be left empty.
                        Script = "CREATE TABLE [dbo].[Accao](" _
                                & "[Pk_Accao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[NumeroAccao] [int] NOT NULL, " _
                                & "[NumeroCurso] [int] NOT NULL, " _
                                & "[Designacao] [varchar](300) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[DesignacaoTurma] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Fk_Turma] [int] NULL, " _
                                & "[NumeroAlunosEmCandidatura] [int] NULL, " _
                                & "[HorasEmCandidatura] [int] NULL, " _
                                & "[VolumeEmCandidatura] [int] NULL, " _
                                & "[Ano] [int] NULL, " _
                                & "[NumeroAlunosRealizado] [int] NULL, " _
                                & "[HorasRealizado] [int] NULL, " _
                                & "[VolumeRealizado] [int] NULL, " _
                                & "CONSTRAINT [PK_ProjectoAccao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Accao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ' The hour and volume columns are int, so a fractional value cannot be
                        ' kept. When SQL Server converts a float of 12.5 to int, it truncates it
                        ' to 12.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Most columns are NOT NULL with no default, so an insert must set each of
                    ' them. TaxaImputacao is varchar here but float in Projecto, so comparing or
                    ' copying between the two needs a conversion.
                    Case "Documento"
                        ' NIPCFornecedor is int, so leading zeros are lost: '012345678' is stored
                        ' as 12345678. The largest int, 2147483647, still holds any nine-digit
                        ' number.
                        Script = "CREATE TABLE [dbo].[Documento](" _
                                & "[Pk_Documento] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[Fk_SubRubrica] [int] NOT NULL, " _
                                & "[Fk_Fornecedor] [int] NOT NULL, " _
                                & "[Fk_MEFF] [int] NOT NULL, " _
                                & "[NumeroDocGeral] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[DataDocGeral] [datetime] NULL, " _
                                & "[NIPCFornecedor] [int] NOT NULL, " _
                                & "[FornecedorEEstrangeiro] [bit] NOT NULL, " _
                                & "[DescricaoDespesa] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[NumeroDocDespesa] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[DataDocDespesa] [datetime] NULL, " _
                                & "[TipoDocDespesa] [int] NOT NULL, " _
                                & "[NumeroDocPagamento] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataDocPagamento] [datetime] NULL, " _
                                & "[TipoDocPagamento] [int] NULL, " _
                                & "[NumeroContaContabGeral] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[ValorDocumento] [float] NOT NULL, " _
                                & "[ValorImputado] [float] NOT NULL, " _
                                & "[TaxaImputacao] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[FK_RDF] [int] NULL, " _
                                & "CONSTRAINT [PK_Documento] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Documento] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ' DataDocGeral, DataDocDespesa and DataDocPagamento are nullable, while
                        ' NumeroDocGeral and NumeroDocDespesa are NOT NULL, so an insert can give
                        ' a document number without its date.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' This key is named PK_Accao even though the table is DocumentoDaAccao.
                    ' Reusing that name for another constraint in dbo would make CREATE fail.
                    Case "DocumentoDaAccao"
                        ' Fk_Documento and Fk_Accao are both NOT NULL, and no unique constraint
                        ' covers the pair, so the same Fk_Documento can be linked to the same
                        ' Fk_Accao more than once.
                        Script = "CREATE TABLE [dbo].[DocumentoDaAccao](" _
                                & "[Pk_DocumentoDaAccao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Fk_Accao] [int] NOT NULL, " _
                                & "CONSTRAINT [PK_Accao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoDaAccao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Percurso here is nvarchar, so unlike the varchar Percurso in
                    ' DocumentoFormandoTransporteEspecie it keeps characters outside the
                    ' collation's code page.
                    Case "DocumentoFormandoTransportes"
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoTransportes](" _
                                & "[Pk_DocumentoFormandoTransportes] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Bilhetes] [float] NULL, " _
                                & "[Passe] [float] NULL, " _
                                & "[Subsidio] [float] NULL, " _
                                & "[Especie] [bit] NULL, " _
                                & "[DataInicio] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataFim] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Percurso] [nvarchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoTransportes] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoTransportes] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ' Especie is a nullable bit, so it holds 1, 0 or NULL. A query that should
                        ' count NULL as 0 has to say so with ISNULL or COALESCE.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "DocumentoFormandoAlojamento"
                        ' Same layout as DocumentoFormandoMaterialEstudo: NOT NULL Fk_Formando and
                        ' Fk_Documento, an Especie flag, text dates and a float Total.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoAlojamento](" _
                                & "[Pk_DocumentoFormandoAlojamento] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Especie] [bit] NULL, " _
                                & "[DataInicio] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataFim] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Total] [float] NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoAlojamento] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoAlojamento] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ' DataInicio and DataFim are text, so nothing stops DataFim from holding
                        ' an earlier day than DataInicio.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "DocumentoFormandoAlimentacao"
                        ' NDias is int and ValorUnitario is float, and the table keeps no product
                        ' of them. Twenty days at 4.75 gives 95 only where code multiplies the
                        ' two.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoAlimentacao](" _
                                & "[Pk_DocumentoFormandoAlimentacao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[Especie] [bit] NULL, " _
                                & "[DataInicio] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataFim] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[NDias] [int] NULL, " _
                                & "[ValorUnitario] [float] NULL, " _
                                & "[Escalao] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_DocumentoFormandoAlimentacao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoAlimentacao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' DataRefeicaoDocumento has a Fk_DocumentoFormandoAlimentacao column. The
                        ' database does not keep the number of its rows for an entry equal to
                        ' NDias here.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "DocumentoFormandoBolsa"
                        ' IAS, NumHorasDia and NumHorasFormacao are nullable floats with no range
                        ' check, so 0 or -1 is accepted in each.
                        Script = "CREATE TABLE [dbo].[DocumentoFormandoBolsa](" _
                                & "[Pk_DocumentoFormandoBolsa] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Documento] [int] NOT NULL, " _
                                & "[DataInicio] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," _
                                & "[DataFim] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," _
                                & "[IAS] [float] NULL," _
                                & "[NumHorasDia] [float] NULL," _
                                & "[NumHorasFormacao] [float] NULL," _
                                & "CONSTRAINT [PK_DocumentoFormandoBolsa] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_DocumentoFormandoBolsa] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' This table has no Especie column, unlike
                        ' DocumentoFormandoMaterialEstudo, DocumentoFormandoAlojamento,
                        ' DocumentoFormandoTransportes and DocumentoFormandoAlimentacao.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Every column except Tipo is NOT NULL with no default, so a trainer row needs
                    ' all of its text fields set. An empty string satisfies NOT NULL where no
                    ' value is known. The varchar columns store text in the collation's code page,
                    ' while the nvarchar ones keep any Unicode character.
                    Case "Formador"
                        ' NIF is nvarchar(50) here, while Formando and BancoDeHoras keep NIF as
                        ' int. Matching rows by NIF needs a conversion, and converting text such
                        ' as '123 456' to int fails.
                        Script = "CREATE TABLE [dbo].[Formador](" _
                                & "[Pk_Formador] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Professor] [int] NOT NULL, " _
                                & "[Fk_Vinculo] [int] NOT NULL, " _
                                & "[Nome] [varchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[NumeroProcesso] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[NumeroDocumentoIdentificacao] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[NIF] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Tipo] [int] NULL, " _
                                & "[Independente] [bit] NOT NULL, " _
                                & "[NumeroCAP] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[ValidadeCAP] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Morada] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[CodigoPostal] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Telefone] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Pais] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Email] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "CONSTRAINT [PK_Formador] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Formador] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Tipo is the one nullable column. Independente, a NOT NULL bit, has to be
                        ' given as 0 or 1 on insert.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' Hours are kept per semester beside TotalSala and TotalFCT.
                    ' HorasSala1Semestre 40 and HorasSala2Semestre 35 make 75 only if the writer
                    ' stores 75 in TotalSala.
                    Case "FormadorEmAccao"
                        Script = "CREATE TABLE [dbo].[FormadorEmAccao](" _
                                & "[Pk_FormadorEmAccao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formador] [int] NOT NULL, " _
                                & "[Fk_Accao] [int] NOT NULL, " _
                                & "[HorasSala1Semestre] [float] NULL, " _
                                & "[HorasFCT1Semestre] [float] NULL, " _
                                & "[HorasSala2Semestre] [float] NULL, " _
                                & "[HorasFCT2Semestre] [float] NULL, " _
                                & "[TotalSala] [float] NULL, " _
                                & "[TotalFCT] [float] NULL, " _
                                & "CONSTRAINT [PK_FormadorEmAccao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_FormadorEmAccao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' No unique constraint covers Fk_Formador and Fk_Accao, so the same
                        ' Fk_Formador can appear twice for one Fk_Accao.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' The key column is Pk_FormandoFSE, while the other tables point at this one
                    ' through columns named Fk_Formando. The constraint itself keeps the name
                    ' PK_Formando.
                    Case "Formando"
                        ' Fk_Aluno is nullable, so a Formando row can exist without it, while the
                        ' five Fk_ columns that follow it are NOT NULL and Fk_Nacionalidade is
                        ' nullable again.
                        Script = "CREATE TABLE [dbo].[Formando](" _
                                & "[Pk_FormandoFSE] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Aluno] [int] NULL, " _
                                & "[Fk_TipoDocumentoIdentificacao] [int] NOT NULL, " _
                                & "[Fk_Habilitacoes] [int] NOT NULL, " _
                                & "[Fk_EscalaoRendimento] [int] NOT NULL, " _
                                & "[Fk_SituacaoEmprego] [int] NOT NULL, " _
                                & "[Fk_SituacaoFormando] [int] NOT NULL, " _
                                & "[NumeroDocumentoIdentificacao] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[AbrangidoASE] [bit] NOT NULL, " _
                                & "[Nome] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[DataNascimento] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Sexo] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Residencia] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Telefone] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[Processo] [int] NULL, " _
                                & "[Fk_Nacionalidade] [int] NULL, " _
                                & "[CodigoPostal] [nvarchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[NIF] [int] NULL, " _
                                & "CONSTRAINT [PK_Formando] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_FormandoFSE] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' Nome is nullable here but NOT NULL in Formador, so a Formando row can be
                        ' saved with no name at all.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "FormandoEmAccao"
                        ' The database does not relate TotalHoras to the four Horas columns or
                        ' TotalDias to the four Dias columns. Hours of 100, 20, 90 and 10 with
                        ' TotalHoras 0 are accepted.
                        Script = "CREATE TABLE [dbo].[FormandoEmAccao](" _
                                & "[Pk_FormandoEmAccao] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Formando] [int] NOT NULL, " _
                                & "[Fk_Accao] [int] NOT NULL, " _
                                & "[HorasSala1Semestre] [float] NULL, " _
                                & "[HorasFCT1Semestre] [float] NULL, " _
                                & "[DiasSala1Semestre] [float] NULL, " _
                                & "[DiasFCT1Semestre] [float] NULL, " _
                                & "[HorasSala2Semestre] [float] NULL, " _
                                & "[HorasFCT2Semestre] [float] NULL, " _
                                & "[DiasSala2Semestre] [float] NULL, " _
                                & "[DiasFCT2Semestre] [float] NULL, " _
                                & "[TotalHoras] [float] NULL, " _
                                & "[TotalDias] [float] NULL, " _
                                & "[Situacao] [nvarchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[EscalaoASE] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "CONSTRAINT [PK_FormandoEmAccao] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_FormandoEmAccao] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"

                        ' Situacao and EscalaoASE are free text under a case-insensitive,
                        ' accent-sensitive collation, so 'Sim' equals 'sim' but 'Nao' does not
                        ' equal 'Não'.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "Fornecedor"
                        ' Designacao is NOT NULL with no unique constraint, so two rows with the
                        ' same Designacao are both accepted. Fk_FornecedorGestContEsc may be left
                        ' empty.
                        Script = "CREATE TABLE [dbo].[Fornecedor](" _
                                & "[Pk_Fornecedor] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Designacao] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[Fk_FornecedorGestContEsc] [int] NULL, " _
                                & "CONSTRAINT [PK_Fornecedor] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Fornecedor] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' PercentagemFSE defaults to 0, so an insert that leaves it out still
                    ' satisfies NOT NULL. CreatedOn and ModifiedOn have no default and must always
                    ' be supplied.
                    Case "Projecto"
                        ' DataInicio and DataFim are NOT NULL datetime. The range of datetime
                        ' begins far later than .NET's DateTime.MinValue, so passing an unset
                        ' DateTime makes the insert fail.
                        Script = "CREATE TABLE [dbo].[Projecto](" _
                                & "[Pk_Projecto] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Medida] [int] NOT NULL, " _
                                & "[Numero] [varchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "[DataInicio] [datetime] NOT NULL, " _
                                & "[DataFim] [datetime] NOT NULL, " _
                                & "[Activo] [bit] NOT NULL, " _
                                & "[PercentagemFSE] [int] NOT NULL CONSTRAINT [DF_Projecto_PercentagemFSE]  DEFAULT ((0)), " _
                                & "[CreatedOn] [datetime] NOT NULL, " _
                                & "[ModifiedOn] [datetime] NOT NULL, " _
                                & "[CreatedBy] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[ModifiedBy] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " _
                                & "[AlimentacaoEspecie] [bit] NULL, " _
                                & "[AlojamentoEspecie] [bit] NULL, " _
                                & "[TransporteEspecie] [bit] NULL, " _
                                & "[NumAlunosProjecto] [float] NULL, " _
                                & "[NumTotalAlunosProjecto] [float] NULL, " _
                                & "[NumTurmasProjecto] [float] NULL, " _
                                & "[NumTotalTurmasProjecto] [float] NULL, " _
                                & "[TaxaImputacao] [float] NULL, " _
                                & "CONSTRAINT [PK_Projecto] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_Projecto] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' The default is a named constraint, DF_Projecto_PercentagemFSE. SQL
                        ' Server will not drop or change PercentagemFSE until that constraint is
                        ' dropped by this name.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "MEFF"
                        ' Fk_Projecto and Designacao are both NOT NULL, so a MEFF row needs a
                        ' project value and a name of up to 250 characters.
                        Script = "CREATE TABLE [dbo].[MEFF](" _
                                & "[Pk_MEFF] [int] IDENTITY(1,1) NOT NULL, " _
                                & "[Fk_Projecto] [int] NOT NULL, " _
                                & "[Designacao] [nvarchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " _
                                & "CONSTRAINT [PK_MEFF] PRIMARY KEY CLUSTERED " _
                                & "(" _
                                & "[Pk_MEFF] ASC" _
                                & ") ON [PRIMARY]" _
                                & ") ON [PRIMARY]"
                        ' ValoresMEFF below has a nullable Fk_Projecto, while this table requires
                        ' one.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' From here on the table name is built from NomeTabela rather than written
                    ' out. This branch only runs when NomeTabela equals the Case literal, so the
                    ' created table always carries that literal's name. Renaming a Case here also
                    ' renames the table it creates.
                    Case "TabelaEscalaoPreco"
                        ' Escalao is VARCHAR(255) here, longer than the 50-character Escalao in
                        ' DocumentoFormandoAlimentacao and its Especie table, so a value copied
                        ' into those can exceed them.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "] " _
                                & "(PK_TabelaEscalaoPreco INT IDENTITY PRIMARY KEY, FK_Projecto INT NULL, Escalao VARCHAR(255) NULL, Valor float NULL)"
                        ' The PK_ and FK_ prefixes here are upper case, unlike the Pk_ and Fk_ of
                        ' most tables above. Whether queries must match that case depends on the
                        ' database collation.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "TabelaDeImportacaoDados"
                        ' NContribuinte is VARCHAR(255) text, while NIF in BancoDeHoras and
                        ' Formando is int, so joining them needs CAST or CONVERT on one side.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "] " _
                                & "(PK_TabelaDeImportacaoDados INT IDENTITY PRIMARY KEY, NContribuinte VARCHAR(255) NULL, VancimentoBase float NULL, TaxaSSCGA float NULL, SubDiaRefeicao float NULL, NDiasFereicao float NULL, HorasSemanais float NULL)"
                        ' HorasSemanais and NDiasFereicao are float here, but HorasSemanais and
                        ' NDiasRefeicao are int in DocumentosVencimentosFormador. Converting 17.5
                        ' to int in SQL Server truncates it to 17.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' This table has only an identity column.
                    Case "_NomeBdFsEuropeu"
                        ' A table with only an identity column can take a row with INSERT ...
                        ' DEFAULT VALUES, and the row carries nothing but its ID.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "] " _
                                & "(ID INT IDENTITY PRIMARY KEY)"
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "VencimentosFormador"
                        ' IDENTITY without a seed starts at 1 and steps by 1. PRIMARY KEY without
                        ' a name becomes a clustered index with a generated constraint name. The
                        ' columns here have no COLLATE, so they take the database default
                        ' collation. Comparing them with the fixed-collation columns above can
                        ' need an explicit COLLATE if that default differs.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "]" _
                               & "([Pk_VencimentosFormador] INT IDENTITY PRIMARY KEY, [Fk_Projecto] [int] NOT NULL, [Fk_Mes] [int] NOT NULL, [Ano] [int] NOT NULL, [DataPagamento] [nvarchar](50) NULL)"
                        ' Fk_Projecto, Fk_Mes and Ano are NOT NULL, and no unique constraint
                        ' covers them together, so one project, month and year can have several
                        ' rows here too.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "DocumentosVencimentosFormador"
                        ' The hour columns are int, while Vencimento, CustoHoraPOPH and
                        ' TotalValorImputado are float. The database does not compute TotalHoras
                        ' or TotalRefeicao, so HorasLectivas 10 and HorasNaoLectivas 5 with
                        ' TotalHoras 0 are accepted.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "] " _
                               & "(Pk_DocumentosVencimentosFormador INT IDENTITY PRIMARY KEY, Fk_Formador int NOT NULL, Fk_Rubrica int NOT NULL, Fk_Documento int NOT NULL, Fk_VencimentosFormador int NOT NULL, Vencimento float NULL, TaxaCGASSADSE float NULL, ValorTaxaCGASSADSE float NULL, SubDiaRefeicao float null, NDiasRefeicao int null, TotalRefeicao float null, HorasSemanais int null, CustoHoraPOPH float null, HorasLectivas int null, HorasNaoLectivas int null, TotalHoras int null, TotalValorImputado float null)"
                        ' SQL keywords are not case-sensitive, so the lower-case null in this
                        ' script means the same as NULL.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "ValoresMEFF"
                        ' Data is DATETIME here, so unlike MontantesRecebidos.Data it sorts and
                        ' compares as a point in time.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "]" _
                               & "(Pk_ValoresMEFF INT IDENTITY PRIMARY KEY, Data DATETIME NULL, Valor FLOAT NULL, Descricao NVARCHAR(500) NULL, Fk_Projecto INT NULL)"
                        ' Fk_Projecto is nullable, so a ValoresMEFF row can exist without a
                        ' project value.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' 8000 is the largest length varchar accepts without MAX. Under the default
                    ' settings, an insert with a longer Descricao fails instead of being cut
                    ' short.
                    Case "D_Log"
                        ' Data is a nullable DATETIME with no default, so a log row written
                        ' without it has no timestamp.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "]" _
                               & "(Pk_Log INT IDENTITY PRIMARY KEY, Assunto VARCHAR(500) NULL, Utilizador VARCHAR(500) NULL, Descricao VARCHAR(8000) NULL, Data DATETIME NULL)"
                        ' Assunto and Utilizador are VARCHAR(500), so a longer subject or user
                        ' text makes the insert fail, as a long Descricao does.
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    Case "ResumoMontantesRubricaCEAno"
                        ' Fk_ResumoMontantesRubrica is nullable, so a row can exist without it.
                        ' Classificacao is free text of up to 500 characters, and Ano is a plain
                        ' int.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "]" _
                               & "(Pk_ResumoMontantesRubricaCEAno INT IDENTITY PRIMARY KEY, Fk_ResumoMontantesRubrica int NULL, Classificacao VARCHAR(500) NULL, Ano int null)"
                        ExecuteSQL(Db.ProjectosFSE, Script)
                    ' The Created, Modified and Deleted columns are all nullable with no defaults.
                    ' Nothing in the table fills them, so whatever writes these rows has to set
                    ' them.
                    Case "BancoDeHoras"
                        ' Meses and Ano are separate ints with no range check, so Meses 0 or 13 is
                        ' stored as given. Processado is a nullable bit, so a false state can be
                        ' either 0 or NULL.
                        Script = "CREATE TABLE [dbo].[" & NomeTabela & "]" _
                                                         & "(Pk_BancoDeHoras INT IDENTITY PRIMARY KEY, Fk_Projecto int NULL, NIF int NULL, NumHoras float NULL, Meses int NULL, Ano int null, Processado bit null, [CreatedOn] [datetime] NULL, " _
                        & "[CreatedBy] [varchar](255) NULL, " _
                        & "[ModifiedOn] [datetime] NULL, " _
                        & "[ModifiedBy] [varchar](255) NULL, " _
                        & "[DeletedOn] [datetime] NULL, " _
                        & "[DeletedBy] [varchar](255) NULL)"
                        ' BancoDeHoras is the one table here with DeletedOn and DeletedBy columns,
                        ' so a row that has them filled is still returned by queries that do not
                        ' filter on them.
                        ExecuteSQL(Db.ProjectosFSE, Script)

                    ' A name with no matching Case changes nothing and writes nothing to the log.
                    ' Adding a table therefore needs a new Case, or the call does nothing.
                    Case Else
                        ' From the caller's side, this return looks the same as the early return
                        ' for an existing table. Neither reports which one happened.
                        Exit Sub
                End Select
            Catch ex As Exception
                ' The exception is logged and not rethrown, so the caller carries on as if the
                ' table had been created. Only the message text reaches the log, together with the
                ' table name. A failure in the existence check is caught and logged here as well.
                EscreveLogErro("Criar Tabela '" & NomeTabela & "'", ex.Message)
            End Try
        End Sub

#End Region


    End Class

End Namespace
