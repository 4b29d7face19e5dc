-- ProjectosFSE database schema (SQLite dialect).
-- Every table of the FSE database in its final state: the tables that the schema updates create,
-- with all the columns their later ALTERs add, and the columns of the domain models. Text columns
-- compare without regard to case, as the original collation did; keys that IDENTITY filled are
-- AUTOINCREMENT. The lookup rows are those the schema updates insert, with their later corrections.

CREATE TABLE Accao (
  Pk_Accao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  NumeroAccao INT NOT NULL,
  NumeroCurso INT NOT NULL,
  Designacao VARCHAR(300) COLLATE NOCASE NOT NULL,
  DesignacaoTurma VARCHAR(200) COLLATE NOCASE NOT NULL,
  Fk_Turma INT,
  NumeroAlunosEmCandidatura INT,
  HorasEmCandidatura INT,
  VolumeEmCandidatura INT,
  Ano INT,
  NumeroAlunosRealizado INT,
  HorasRealizado INT,
  VolumeRealizado INT,
  Inicio DATETIME,
  Fim DATETIME,
  DataInicioCiclo DATETIME,
  DataFimCiclo DATETIME
);

CREATE TABLE Configuracao (
  Pk_Configuracao INTEGER PRIMARY KEY AUTOINCREMENT,
  TemProfissional BIT NOT NULL,
  TemGestRecContEsc BIT NOT NULL,
  TemCEF BIT NOT NULL,
  SenhasMarcadas BIT,
  UsaContabPessoal BIT,
  JaImportouGestContEscContab BIT,
  SincHorasNaoLectivas BIT,
  IncluirFaltasRecuperadas BIT,
  EnderecoSIGE VARCHAR(1000) COLLATE NOCASE,
  IncluirSumariosFCT BIT,
  RecuperacaoPelaDataDaFalta BIT,
  ConfigExportacao TEXT COLLATE NOCASE,
  NumeroPessoasInativasAgregado BIT,
  IBAN VARCHAR(1000) COLLATE NOCASE,
  BICSWIFT VARCHAR(1000) COLLATE NOCASE,
  ReferenciaEscola VARCHAR(1000) COLLATE NOCASE,
  DataParaTransferencia DATETIME,
  CodigoDGT VARCHAR(1000) COLLATE NOCASE,
  NumeroFicheiro VARCHAR(1000) COLLATE NOCASE,
  ImgCabecalho BLOB,
  ImgCabecalhoLandscape BLOB
);

CREATE TABLE DisciplinaDaAccao (
  Pk_DisciplinaDaAccao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Disciplina INT NOT NULL,
  Fk_Accao INT NOT NULL,
  NomeExtenso NVARCHAR(200) COLLATE NOCASE,
  Oficial BIT,
  TP NVARCHAR(50) COLLATE NOCASE,
  NormalAprovado FLOAT,
  DesdobradoAprovado FLOAT,
  NormalInseridoProfissional FLOAT,
  DesdobradoInseridoProfissional FLOAT,
  Normal1Semestre FLOAT,
  Desdobrado1Semestre FLOAT,
  Normal2Semestre FLOAT,
  Desdobrado2Semestre FLOAT,
  TotalNormal FLOAT,
  TotalDesd FLOAT,
  Fk_OfertaCurricular INT,
  Normal3Semestre FLOAT,
  Desdobrado3Semestre FLOAT,
  LEGeral BIT,
  LEEspecifica BIT,
  Normal4Semestre FLOAT,
  Desdobrado4Semestre FLOAT
);

CREATE TABLE Documento (
  Pk_Documento INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  Fk_SubRubrica INT NOT NULL,
  Fk_Fornecedor INT NOT NULL,
  Fk_MEFF INT NOT NULL,
  NumeroDocGeral VARCHAR(50) COLLATE NOCASE NOT NULL,
  DataDocGeral DATETIME,
  NIPCFornecedor VARCHAR(50) COLLATE NOCASE,
  FornecedorEEstrangeiro BIT NOT NULL,
  DescricaoDespesa VARCHAR(250) COLLATE NOCASE NOT NULL,
  NumeroDocDespesa VARCHAR(150) COLLATE NOCASE NOT NULL,
  DataDocDespesa DATETIME,
  TipoDocDespesa INT NOT NULL,
  NumeroDocPagamento VARCHAR(150) COLLATE NOCASE,
  DataDocPagamento DATETIME,
  TipoDocPagamento INT,
  NumeroContaContabGeral VARCHAR(150) COLLATE NOCASE,
  ValorDocumento FLOAT NOT NULL,
  ValorImputado FLOAT NOT NULL,
  TaxaImputacao VARCHAR(50) COLLATE NOCASE NOT NULL,
  FK_RDF INT
);

CREATE TABLE DocumentoFormadorEventual (
  Pk_DocumentoFormadorEventual INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formador INT NOT NULL,
  Fk_Rubrica INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Fk_FormandoEventual INT NOT NULL,
  TotalRemuneracaoEfectiva FLOAT,
  RemuneracaoHora FLOAT,
  NHorasProjecto FLOAT,
  TotalProjecto FLOAT,
  TotalImputado FLOAT,
  NHorasImputado FLOAT,
  RemHora FLOAT,
  PercentagemImputado FLOAT,
  NFVencimentoImputado FLOAT,
  TotalAbonosImputado FLOAT,
  Observacoes NVARCHAR(200) COLLATE NOCASE,
  VencimentoMensal FLOAT,
  TaxaSSCGA FLOAT,
  ValorSSCGA FLOAT,
  SubDiaRefeicao FLOAT,
  NumDiasUteisRefeicao FLOAT,
  TotalRefeicao FLOAT,
  HorasSemanais FLOAT,
  CustoHoraPOPH FLOAT,
  HorasMensaisLectivas FLOAT,
  HorasMensaisNaoLectivas FLOAT,
  TotalHorasMensais FLOAT,
  TotalImputadoCandidatura FLOAT
);

CREATE TABLE DocumentoImputacao (
  Pk_DocumentoImputacao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formador INT NOT NULL,
  Fk_Rubrica INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Fk_ImputacaoVencimento INT NOT NULL,
  TotalRemuneracaoEfectiva FLOAT,
  RemuneracaoHora FLOAT,
  NHorasProjecto FLOAT,
  TotalProjecto FLOAT,
  TotalImputado FLOAT,
  NHorasImputado FLOAT,
  RemHora FLOAT,
  PercentagemImputado FLOAT,
  NFVencimentoImputado FLOAT,
  TotalAbonosImputado FLOAT,
  Observacoes NVARCHAR(200) COLLATE NOCASE,
  VencimentoMensal FLOAT,
  TaxaSSCGA FLOAT,
  ValorSSCGA FLOAT,
  SubDiaRefeicao FLOAT,
  NumDiasUteisRefeicao FLOAT,
  TotalRefeicao FLOAT,
  HorasSemanais FLOAT,
  CustoHoraPOPH FLOAT,
  TotalCursoReal FLOAT,
  HorasMensaisLectivas FLOAT,
  HorasMensaisNaoLectivas FLOAT,
  TotalHorasMensais FLOAT,
  TotalValorImputado FLOAT,
  RemanescenteDaCPN FLOAT,
  FK_MEFF INT
);

CREATE TABLE DocumentosVencimentosFormador (
  Pk_DocumentosVencimentosFormador INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formador INT NOT NULL,
  Fk_Rubrica INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Fk_VencimentosFormador INT NOT NULL,
  Vencimento FLOAT,
  TaxaCGASSADSE FLOAT,
  ValorTaxaCGASSADSE FLOAT,
  SubDiaRefeicao FLOAT,
  NDiasRefeicao FLOAT,
  TotalRefeicao FLOAT,
  HorasSemanais FLOAT,
  CustoHoraPOPH FLOAT,
  HorasLectivas FLOAT,
  HorasNaoLectivas FLOAT,
  TotalHoras FLOAT,
  TotalValorImputado FLOAT
);

CREATE TABLE Formador (
  Pk_Formador INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Professor INT NOT NULL,
  Fk_Vinculo INT NOT NULL,
  Nome VARCHAR(250) COLLATE NOCASE NOT NULL,
  NumeroProcesso NVARCHAR(50) COLLATE NOCASE NOT NULL,
  NumeroDocumentoIdentificacao NVARCHAR(50) COLLATE NOCASE NOT NULL,
  NIF VARCHAR(50) COLLATE NOCASE,
  Tipo INT,
  Independente BIT,
  NumeroCAP VARCHAR(500) COLLATE NOCASE,
  ValidadeCAP VARCHAR(500) COLLATE NOCASE,
  Morada VARCHAR(500) COLLATE NOCASE,
  CodigoPostal VARCHAR(500) COLLATE NOCASE,
  Telefone VARCHAR(500) COLLATE NOCASE,
  Pais VARCHAR(500) COLLATE NOCASE,
  Email VARCHAR(500) COLLATE NOCASE,
  Fk_Projecto INT
);

CREATE TABLE Formando (
  Pk_FormandoFSE INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Aluno INT,
  Fk_TipoDocumentoIdentificacao INT NOT NULL,
  Fk_Habilitacoes INT NOT NULL,
  Fk_EscalaoRendimento INT NOT NULL,
  Fk_SituacaoEmprego INT NOT NULL,
  Fk_SituacaoFormando INT NOT NULL,
  NumeroDocumentoIdentificacao VARCHAR(50) COLLATE NOCASE NOT NULL,
  AbrangidoASE BIT NOT NULL,
  Nome NVARCHAR(200) COLLATE NOCASE,
  DataNascimento NVARCHAR(50) COLLATE NOCASE,
  Sexo NVARCHAR(50) COLLATE NOCASE,
  Residencia NVARCHAR(200) COLLATE NOCASE,
  Telefone NVARCHAR(50) COLLATE NOCASE,
  Processo INT,
  Fk_Nacionalidade INT,
  CodigoPostal NVARCHAR(200) COLLATE NOCASE,
  NIF VARCHAR(50) COLLATE NOCASE,
  Financiado BIT,
  Fk_SituacaoMatricula INT,
  ContribuicaoSegSocial INT,
  Email VARCHAR(250) COLLATE NOCASE,
  NISS VARCHAR(250) COLLATE NOCASE,
  DataMatricula DATETIME,
  NumPessoasAgregado INT,
  DataSituacao DATETIME,
  Value4Semanas TEXT COLLATE NOCASE,
  NIB TEXT COLLATE NOCASE,
  IBAN TEXT COLLATE NOCASE,
  SwiftBIC TEXT COLLATE NOCASE,
  Observacoes TEXT COLLATE NOCASE
);

CREATE TABLE FormandoEmAccao (
  Pk_FormandoEmAccao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Accao INT NOT NULL,
  HorasSala1Semestre FLOAT,
  HorasFCT1Semestre FLOAT,
  DiasSala1Semestre FLOAT,
  DiasFCT1Semestre FLOAT,
  HorasSala2Semestre FLOAT,
  HorasFCT2Semestre FLOAT,
  DiasSala2Semestre FLOAT,
  DiasFCT2Semestre FLOAT,
  TotalHoras FLOAT,
  TotalDias FLOAT,
  Situacao NVARCHAR(100) COLLATE NOCASE,
  EscalaoASE NVARCHAR(50) COLLATE NOCASE,
  HorasSala3Semestre FLOAT,
  HorasFCT3Semestre FLOAT,
  DiasSala3Semestre FLOAT,
  DiasFCT3Semestre FLOAT,
  HorasSala4Semestre FLOAT,
  HorasFCT4Semestre FLOAT,
  DiasSala4Semestre FLOAT,
  DiasFCT4Semestre FLOAT
);

CREATE TABLE Projecto (
  Pk_Projecto INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Medida INT NOT NULL,
  Numero VARCHAR(150) COLLATE NOCASE NOT NULL,
  DataInicio DATETIME NOT NULL,
  DataFim DATETIME NOT NULL,
  Activo BIT NOT NULL,
  PercentagemFSE INT NOT NULL DEFAULT 0,
  CreatedOn DATETIME NOT NULL,
  ModifiedOn DATETIME NOT NULL,
  CreatedBy VARCHAR(100) COLLATE NOCASE,
  ModifiedBy VARCHAR(100) COLLATE NOCASE,
  AlimentacaoEspecie BIT,
  AlojamentoEspecie BIT,
  TransporteEspecie BIT,
  NumAlunosProjecto FLOAT,
  NumTotalAlunosProjecto FLOAT,
  NumTurmasProjecto FLOAT,
  NumTotalTurmasProjecto FLOAT,
  TaxaImputacao FLOAT,
  NumeroMesesParaVencimento INT,
  TaxaEscalaoA FLOAT,
  TaxaEscalaoB FLOAT,
  NumPOCH VARCHAR(150) COLLATE NOCASE,
  NumMinParaCalculos FLOAT,
  ProjetoPT2020 BIT,
  TaxaEscalaoC FLOAT
);

CREATE TABLE Vinculo (
  Pk_Vinculo INTEGER NOT NULL PRIMARY KEY,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(250) COLLATE NOCASE NOT NULL
);

CREATE TABLE DataRefeicaoDocumento (
  Pk_DataRefeicaoDocumento INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_DocumentoFormandoAlimentacao INT NOT NULL,
  Data NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE MontantesRecebidos (
  Pk_MontantesRecebidos INTEGER PRIMARY KEY AUTOINCREMENT,
  Data NVARCHAR(500) COLLATE NOCASE,
  Valor FLOAT,
  Descricao NVARCHAR(500) COLLATE NOCASE,
  Fk_PRojecto INT NOT NULL
);

CREATE TABLE ResumoMontantesRubrica (
  Pk_ResumoMontantesRubrica INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_RubricaEstruturaCustos INT NOT NULL,
  Aprovado FLOAT,
  Ano1 FLOAT,
  Ano2 FLOAT,
  Fk_Projecto INT NOT NULL,
  EmUso BIT NOT NULL,
  FSE BIT NOT NULL,
  ClassificacaoEconomica NVARCHAR(50) COLLATE NOCASE,
  Ano INT
);

CREATE TABLE DocumentoDaAccao (
  Pk_DocumentoDaAccao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Documento INT NOT NULL,
  Fk_Accao INT NOT NULL
);

CREATE TABLE DocumentoFormandoAlojamento (
  Pk_DocumentoFormandoAlojamento INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Especie BIT,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  Total FLOAT
);

CREATE TABLE DocumentoFormandoTransportes (
  Pk_DocumentoFormandoTransportes INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Bilhetes FLOAT,
  Passe FLOAT,
  Subsidio FLOAT,
  Especie BIT,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  Percurso NVARCHAR(250) COLLATE NOCASE,
  ValorEspecie FLOAT
);

CREATE TABLE DocumentoFormandoAlimentacao (
  Pk_DocumentoFormandoAlimentacao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Especie BIT,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  NDias INT,
  ValorUnitario FLOAT,
  Escalao NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE DocumentoFormandoBolsa (
  Pk_DocumentoFormandoBolsa INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  IAS FLOAT,
  NumHorasDia FLOAT,
  NumHorasFormacao FLOAT
);

CREATE TABLE DocumentoFormandoMaterialEstudo (
  Pk_DocumentoFormandoMaterialEstudo INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Especie BIT,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  Total FLOAT
);

CREATE TABLE DocumentoFormandoOutro (
  Pk_DocumentoFormandoOutro INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formando INT NOT NULL,
  Fk_Documento INT NOT NULL,
  Especie BIT,
  DataInicio NVARCHAR(50) COLLATE NOCASE,
  DataFim NVARCHAR(50) COLLATE NOCASE,
  Total FLOAT
);

CREATE TABLE DocumentoFormandoAlojamentoEspecie (
  Pk_DocumentoFormandoAlojamentoEspecie INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_DocumentoFormandoAlojamento INT,
  Fk_Formando INT,
  DataInicio DATETIME,
  DataFim DATETIME,
  Total FLOAT
);

CREATE TABLE DocumentoFormandoTransporteEspecie (
  Pk_DocumentoFormandoTransporteEspecie INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_DocumentoFormandoTransporte INT,
  Fk_Formando INT,
  Bilhetes FLOAT,
  Passe FLOAT,
  Subsidio FLOAT,
  Percurso VARCHAR(350) COLLATE NOCASE,
  ValorEspecie FLOAT
);

CREATE TABLE DocumentoFormandoAlimentacaoEspecie (
  Pk_DocumentoFormandoAlimentacaoEspecie INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_DocumentoFormandoAlimentacao INT,
  Fk_Formando INT,
  DataInicio DATETIME,
  DataFim DATETIME,
  NumRefeicoes INT,
  ValorUnitario FLOAT,
  Escalao VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE FormadorEmAccao (
  Pk_FormadorEmAccao INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Formador INT NOT NULL,
  Fk_Accao INT NOT NULL,
  HorasSala1Semestre FLOAT,
  HorasFCT1Semestre FLOAT,
  HorasSala2Semestre FLOAT,
  HorasFCT2Semestre FLOAT,
  TotalSala FLOAT,
  TotalFCT FLOAT,
  HorasSala3Semestre FLOAT,
  HorasFCT3Semestre FLOAT,
  HorasSala4Semestre FLOAT,
  HorasFCT4Semestre FLOAT
);

CREATE TABLE Fornecedor (
  Pk_Fornecedor INTEGER PRIMARY KEY AUTOINCREMENT,
  Designacao VARCHAR(500) COLLATE NOCASE NOT NULL,
  Fk_FornecedorGestContEsc INT,
  NIF VARCHAR(20) COLLATE NOCASE
);

CREATE TABLE MEFF (
  Pk_MEFF INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  Designacao NVARCHAR(250) COLLATE NOCASE NOT NULL,
  Submetido BIT
);

CREATE TABLE MesesImputacao (
  Pk_Mes INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  NomeMes NVARCHAR(50) COLLATE NOCASE,
  NumeracaoMes INT,
  Bloqueado BIT
);

CREATE TABLE ImputacaoVencimento (
  Pk_ImputacaoVencimento INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  Fk_Mes INT NOT NULL,
  Ano INT NOT NULL,
  DataPagamento NVARCHAR(50) COLLATE NOCASE,
  ValorRubrica FLOAT
);

CREATE TABLE LigacaoNacionalidades (
  Pk_LigacaoNacionalidades INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_NacionalidadesMISI INT NOT NULL,
  Fk_NacionalidadeFSE INT NOT NULL
);

CREATE TABLE FormadorEventual (
  Pk_FormadorEventual INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  Fk_Mes INT NOT NULL,
  Ano INT NOT NULL,
  DataPagamento NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE LogotipoRelatorioFSE (
  PK_LogotipoRelatorioFSE INTEGER PRIMARY KEY AUTOINCREMENT,
  FK_Escola INT,
  LogotipoMinisterio BLOB,
  LogotipoMinisterioTrabalho BLOB,
  LogotipoFundoSocialEuropeu BLOB,
  CreatedOn DATETIME,
  CreatedBy VARCHAR(50) COLLATE NOCASE,
  ModifiedOn DATETIME,
  ModifiedBy VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE TabelaEscalaoPreco (
  PK_TabelaEscalaoPreco INTEGER PRIMARY KEY AUTOINCREMENT,
  FK_Projecto INT,
  Escalao VARCHAR(255) COLLATE NOCASE,
  Valor FLOAT
);

CREATE TABLE TabelaDeImportacaoDados (
  PK_TabelaDeImportacaoDados INTEGER PRIMARY KEY AUTOINCREMENT,
  NContribuinte VARCHAR(255) COLLATE NOCASE,
  VancimentoBase FLOAT,
  TaxaSSCGA FLOAT,
  SubDiaRefeicao FLOAT,
  NDiasFereicao FLOAT,
  HorasSemanais FLOAT
);

CREATE TABLE BackupDocumentoGestContEsc (
  pk_documento INT NOT NULL,
  fk_rdf INT
);

CREATE TABLE _NomeBdFsEuropeu (
  ID INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE VencimentosFormador (
  Pk_VencimentosFormador INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT NOT NULL,
  Fk_Mes INT NOT NULL,
  Ano INT NOT NULL,
  DataPagamento NVARCHAR(50) COLLATE NOCASE
);

CREATE TABLE ValoresMEFF (
  Pk_ValoresMEFF INTEGER PRIMARY KEY AUTOINCREMENT,
  Data DATETIME,
  Valor FLOAT,
  Descricao NVARCHAR(500) COLLATE NOCASE,
  Fk_Projecto INT
);

CREATE TABLE D_Log (
  Pk_Log INTEGER PRIMARY KEY AUTOINCREMENT,
  Assunto VARCHAR(500) COLLATE NOCASE,
  Utilizador VARCHAR(500) COLLATE NOCASE,
  Descricao VARCHAR(8000) COLLATE NOCASE,
  Data DATETIME
);

CREATE TABLE ResumoMontantesRubricaCEAno (
  Pk_ResumoMontantesRubricaCEAno INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_ResumoMontantesRubrica INT,
  Classificacao VARCHAR(500) COLLATE NOCASE,
  Ano INT
);

CREATE TABLE BancoDeHoras (
  Pk_BancoDeHoras INTEGER PRIMARY KEY AUTOINCREMENT,
  Fk_Projecto INT,
  NIF INT,
  NumHoras FLOAT,
  Meses INT,
  Ano INT,
  Processado BIT,
  CreatedOn DATETIME,
  CreatedBy VARCHAR(255) COLLATE NOCASE,
  ModifiedOn DATETIME,
  ModifiedBy VARCHAR(255) COLLATE NOCASE,
  DeletedOn DATETIME,
  DeletedBy VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE IAS (
  Pk_IAS INTEGER PRIMARY KEY AUTOINCREMENT,
  Ano INT,
  ValorIAS FLOAT,
  CreatedOn DATETIME,
  ModifiedOn DATETIME,
  CreatedBy VARCHAR(250) COLLATE NOCASE,
  ModifiedBy VARCHAR(250) COLLATE NOCASE
);

CREATE TABLE D_Versao (
  PK_Versao INTEGER PRIMARY KEY AUTOINCREMENT,
  FK_Escola INT,
  Versao VARCHAR(50) COLLATE NOCASE,
  CreatedOn DATETIME,
  CreatedBy VARCHAR(50) COLLATE NOCASE,
  ModifiedOn DATETIME,
  ModifiedBy VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE DataSincronizacao (
  Pk_DataSincronizacao INTEGER PRIMARY KEY AUTOINCREMENT,
  Data NVARCHAR(50) COLLATE NOCASE NOT NULL,
  Localizacao NVARCHAR(100) COLLATE NOCASE NOT NULL,
  Fk_Projecto INT NOT NULL
);

CREATE TABLE RubricaEstruturaCustos (
  Pk_RubricaEstruturaCustos INTEGER PRIMARY KEY AUTOINCREMENT,
  Rubrica VARCHAR(50) COLLATE NOCASE NOT NULL,
  Designacao VARCHAR(400) COLLATE NOCASE NOT NULL
);

CREATE TABLE Medida (
  Pk_Medida INTEGER PRIMARY KEY AUTOINCREMENT,
  Designacao VARCHAR(500) COLLATE NOCASE NOT NULL,
  Abreviatura VARCHAR(50) COLLATE NOCASE NOT NULL,
  Codigo VARCHAR(50) COLLATE NOCASE NOT NULL,
  NovaMedida2016 VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE Nacionalidade (
  Pk_Nacionalidade INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(350) COLLATE NOCASE NOT NULL
);

CREATE TABLE Habilitacoes (
  Pk_Habilitacoes INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(250) COLLATE NOCASE NOT NULL
);

CREATE TABLE SituacaoEmprego (
  Pk_SituacaoEmprego INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(150) COLLATE NOCASE NOT NULL
);

CREATE TABLE SituacaoFormando (
  Pk_SituacaoFormando INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(100) COLLATE NOCASE NOT NULL
);

CREATE TABLE TipoDocumentoIdentificacao (
  Pk_TipoDocumentoIdentificacao INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(250) COLLATE NOCASE NOT NULL
);

CREATE TABLE EscalaoRendimento (
  Pk_EscalaoRendimento INTEGER PRIMARY KEY AUTOINCREMENT,
  CodigoFSE INT NOT NULL,
  Designacao VARCHAR(250) COLLATE NOCASE NOT NULL
);


INSERT INTO RubricaEstruturaCustos (Pk_RubricaEstruturaCustos, Rubrica, Designacao) VALUES
  (1, '1.1', 'Bolsas para material de estudo'),
  (2, '1.2', 'Bolsas de profissionalização'),
  (3, '1.3', 'Bolsas de formação'),
  (4, '1.4', 'Encargos Salariais dos activos em formação'),
  (5, '1.5', 'Encargos com alimentação'),
  (6, '1.6', 'Encargos com transportes'),
  (7, '1.7', 'Encargos com alojamento'),
  (8, '1.8', 'Outros encargos'),
  (9, '2.1.1', 'Internos permanentes de nível 1 a 4'),
  (10, '2.1.2', 'Internos permanentes de nível 5 a 8'),
  (11, '2.1.3', 'Internos eventuais de nível 1 a 4'),
  (12, '2.1.4', 'Internos eventuais de nível 5 a 8'),
  (13, '2.1.5', 'Externos de nível 1 a 4'),
  (14, '2.1.6', 'Externos de nível 5 a 8'),
  (15, '2.2', 'Outros encargos'),
  (16, '3', 'Encargos com outro pessoal afecto ao projecto'),
  (17, '4', 'Rendas, Alugueres e Amortizações'),
  (18, '5', 'Encargos directos com a preparação, desenvolvimento, acompanhamento e avaliação'),
  (19, '6', 'Encargos gerais do projecto'),
  (20, '7', 'Encargos com a promoção e coordenação da CIF'),
  (21, '8', 'Despesas com a transnacionalidade'),
  (22, '9', 'Custos Operacionais de Funcionamento');

INSERT INTO Medida (Pk_Medida, Designacao, Abreviatura, Codigo, NovaMedida2016) VALUES
  (1, 'Ensino Profissional', 'EP', '1.2', '1.6'),
  (2, 'Cursos de Educação e Formação de Jovens', 'CEF', '1.3', ''),
  (3, 'Reconhecimento e Validação de Competências', 'RVC', '2.1', ''),
  (4, 'Educação e Formação de Adultos (Escolar)', 'EFA-E', '2.2', ''),
  (9, 'Educação e Formação de Adultos (Profissional)', 'EFA-P', '2.2', ''),
  (10, 'Formações Modulares Certificadas', 'FM', '2.3', ''),
  (11, 'Vocacional', 'VOC', '', '');

INSERT INTO Nacionalidade (Pk_Nacionalidade, CodigoFSE, Designacao) VALUES
  (1, 73, 'França'),
  (2, 93, 'Holanda'),
  (3, 4, 'Alemanha'),
  (4, 131, 'Itália'),
  (5, 79, 'Reino Unido'),
  (6, 128, 'Irlanda'),
  (7, 55, 'Dinamarca'),
  (8, 81, 'Grécia'),
  (9, 191, 'Portugal'),
  (10, 65, 'Espanha'),
  (11, 24, 'Bélgica'),
  (12, 148, 'Luxemburgo'),
  (13, 219, 'Suécia'),
  (14, 72, 'Finlândia'),
  (15, 17, 'Áustria'),
  (16, 220, 'Suíça'),
  (17, 156, 'Malta'),
  (18, 235, 'Turquia'),
  (19, 67, 'Estónia'),
  (20, 147, 'Lituânia'),
  (21, 189, 'Polónia'),
  (22, 196, 'República Checa'),
  (23, 63, 'Eslováquia'),
  (24, 96, 'Hungria'),
  (25, 197, 'Roménia'),
  (26, 33, 'Bulgária'),
  (27, 69, 'Rússia'),
  (28, 64, 'Eslovénia'),
  (29, 212, 'União da Sérvia e do Montenegro'),
  (30, 157, 'Marrocos'),
  (31, 233, 'Tunísia'),
  (32, 58, 'Egipto'),
  (33, 37, 'Cabo Verde'),
  (34, 91, 'Guiné-Bissau'),
  (35, 176, 'Nigéria'),
  (36, 209, 'São Tomé e Príncipe'),
  (37, 6, 'Angola'),
  (38, 164, 'Moçambique'),
  (39, 2, 'África do Sul'),
  (40, 66, 'Estados Unidos da América'),
  (41, 40, 'Canadá'),
  (42, 162, 'México'),
  (43, 54, 'Cuba'),
  (44, 47, 'Colômbia'),
  (45, 243, 'Venezuela'),
  (46, 187, 'Perú'),
  (47, 31, 'Brasil'),
  (48, 239, 'Uruguai'),
  (49, 45, 'Chipre'),
  (50, 127, 'Iraque'),
  (51, 126, 'Irão'),
  (52, 185, 'Paquistão'),
  (53, 124, 'Índia'),
  (54, 223, 'Tailândia'),
  (55, 44, 'China'),
  (56, 50, 'Coreia do Sul'),
  (57, 133, 'Japão'),
  (58, 16, 'Austrália'),
  (59, 99, 'Outra');

INSERT INTO Habilitacoes (Pk_Habilitacoes, CodigoFSE, Designacao) VALUES
  (1, 1, 'Pré-escolar'),
  (2, 2, '1º ciclo (4º ano)'),
  (3, 3, '2º ciclo (6º ano)'),
  (4, 4, '3º ciclo (9º ano)'),
  (5, 5, 'Ensino Secundário'),
  (6, 6, 'Bacharelato e Licenciatura'),
  (7, 7, 'Mestrado'),
  (8, 9, 'Doutoramento'),
  (9, 10, 'Pós-Doutorado'),
  (10, 12, 'Mestrado Integrado'),
  (11, 13, 'Pós-Graduação');

INSERT INTO SituacaoEmprego (Pk_SituacaoEmprego, CodigoFSE, Designacao) VALUES
  (1, 1, 'Empregados por conta de outrém - Internos'),
  (2, 2, 'Empregados por conta de outrém - Externos'),
  (3, 3, 'Empregados por conta própria'),
  (4, 5, 'Desempregados à procura do 1º emprego'),
  (5, 6, 'Desempregados à procura de novo emprego - DLD'),
  (6, 7, 'Desempregados à procura de novo emprego - Não DLD'),
  (7, 8, 'Inactivos - A frequentarem acções de educação ou formação'),
  (8, 9, 'Inactivos - Outros');

INSERT INTO SituacaoFormando (Pk_SituacaoFormando, CodigoFSE, Designacao) VALUES
  (1, 1, 'Selecionado'),
  (2, 2, 'Em Formação'),
  (3, 3, 'Transitou de ano curricular'),
  (4, 4, 'Retido no ano curricular'),
  (5, 5, 'Desistente'),
  (6, 6, 'Reprovado'),
  (7, 7, 'Aprovado');

INSERT INTO TipoDocumentoIdentificacao (Pk_TipoDocumentoIdentificacao, CodigoFSE, Designacao) VALUES
  (1, 1, 'BI'),
  (2, 4, 'Passaporte'),
  (3, 3, 'BI Estrangeiro'),
  (4, 5, 'Cartão de Cidadão'),
  (5, 2, 'Outro');

INSERT INTO Vinculo (Pk_Vinculo, CodigoFSE, Designacao) VALUES
  (1, 1, 'Interno Permanente'),
  (2, 2, 'Interno Eventual'),
  (3, 3, 'Externo');

INSERT INTO EscalaoRendimento (Pk_EscalaoRendimento, CodigoFSE, Designacao) VALUES
  (32, 1, '1.º - Rendimentos iguais ou inferiores a 0,5 x IAS x 14'),
  (33, 2, '2.º - Rendimentos superiores a 0,5 x IAS x 14 e iguais ou inferiores a 1 x IAS x 14'),
  (34, 3, '3.º - Rendimentos superiores a 1 x IAS x 14 e iguais ou inferiores a 1,5 x IAS x 14'),
  (35, 4, '4.º - Rendimentos superiores a 1,5 x IAS x 14 e iguais ou inferiores a 2,5 x IAS x 14'),
  (36, 5, '5.º - Rendimentos superiores a 2,5 x IAS x 14 e iguais ou inferiores a 5 x IAS x 14'),
  (37, 6, 'Não aplicável');

INSERT INTO IAS (Pk_IAS, Ano, ValorIAS, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) VALUES
  (1, 2021, 43.881, '2022-04-26 01:00:00', '2022-04-26 01:00:00', 'Update', 'Update'),
  (2, 2022, 44.320, '2022-04-26 01:00:00', '2022-04-26 01:00:00', 'Update', 'Update');

-- The settings row (key 1) that the program reads.
INSERT INTO Configuracao (Pk_Configuracao, TemProfissional, TemGestRecContEsc, TemCEF, SenhasMarcadas, UsaContabPessoal,
  JaImportouGestContEscContab, SincHorasNaoLectivas, IncluirFaltasRecuperadas, IncluirSumariosFCT, RecuperacaoPelaDataDaFalta,
  NumeroPessoasInativasAgregado) VALUES
  (1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0);

-- The schema is at the last version of the updates, for the school key (1) and the application key
-- (7) that the version display asks with.
INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES
  (1, '2016.023', '2023-10-23 10:00:00', '', '2023-10-23 10:00:00', ''),
  (7, '2016.023', '2023-10-23 10:00:00', '', '2023-10-23 10:00:00', '');
