-- Stand-in schema for the school-management suite's accounting database (Contabilidade), SQLite.
-- Charges (M_Encargo, the register of invoices "RDF") and the tables they refer to.

CREATE TABLE C_Escola (
    PK_Escola INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome_Escola TEXT NOT NULL,
    Complemento_Nome TEXT NOT NULL DEFAULT '',
    Morada TEXT, Codigo_Postal TEXT, Localidade TEXT, Telefone TEXT, Fax TEXT, Email TEXT,
    Codigo_Escola TEXT,
    NIF TEXT NOT NULL
);

CREATE TABLE C_AnoEconomico (
    PK_AnoEconomico INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Escola INTEGER NOT NULL DEFAULT 1,
    Ano INTEGER NOT NULL,
    Fechado INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE C_MesBloqueado (
    PK_MesBloqueado INTEGER PRIMARY KEY AUTOINCREMENT,
    Ano INTEGER NOT NULL,
    Mes INTEGER NOT NULL,
    BloqueadoFSE INTEGER NOT NULL DEFAULT 1
);

CREATE TABLE C_Folio (
    PK_Folio INTEGER PRIMARY KEY AUTOINCREMENT,
    Ano INTEGER NOT NULL,
    Nome_Folio TEXT NOT NULL,
    Numero_FonteFinanc TEXT NOT NULL DEFAULT '',
    Usa_FSE INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE C_CentroCustos (
    PK_CentroCustos INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Escola INTEGER NOT NULL DEFAULT 1,
    Ano INTEGER NOT NULL,
    Nome_CentroCustos TEXT NOT NULL
);

CREATE TABLE C_ClassificacaoEconomica (
    PK_ClassificacaoEconomica INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Escola INTEGER NOT NULL DEFAULT 1,
    Ano INTEGER NOT NULL,
    Classificacao_Economica TEXT NOT NULL,
    Classif_1Parte TEXT NOT NULL DEFAULT '',
    Classif_Descricao TEXT NOT NULL DEFAULT '',
    ParaOrcamento INTEGER NOT NULL DEFAULT 1
);

CREATE TABLE C_TipoPagamento (
    PK_TipoPagamento INTEGER PRIMARY KEY AUTOINCREMENT,
    Forma_Pagamento TEXT NOT NULL
);

-- Tipo_Fornecedor: A pupils, P staff, C common. Especie = 1 marks the supplier of in-kind documents.
CREATE TABLE C_Fornecedor (
    PK_Fornecedor INTEGER PRIMARY KEY AUTOINCREMENT,
    Codigo_Fornecedor TEXT NOT NULL DEFAULT '',
    Activo INTEGER NOT NULL DEFAULT 1,
    Nome_Fornecedor TEXT NOT NULL,
    NIF_Fornecedor TEXT NOT NULL DEFAULT '',
    Morada_Fornecedor TEXT, Localidade_Fornecedor TEXT, Telefone_Fornecedor TEXT, Email_Fornecedor TEXT,
    NIB_Fornecedor TEXT NOT NULL DEFAULT '',
    IBAN_Fornecedor TEXT NOT NULL DEFAULT '',
    SWIFT_Fornecedor TEXT NOT NULL DEFAULT '',
    Observacoes_Fornecedor TEXT,
    Tipo_Fornecedor TEXT NOT NULL DEFAULT 'C',
    Especie INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE M_Encargo (
    PK_Encargo INTEGER PRIMARY KEY AUTOINCREMENT,
    Ano INTEGER NOT NULL,
    Numero_RDF INTEGER NOT NULL,
    Data_RDF DATETIME NOT NULL,
    Data_Fatura DATETIME,
    Numero_Fatura TEXT NOT NULL DEFAULT '',
    Numero_Requisicao INTEGER NOT NULL DEFAULT 0,
    Numero_FolhaCofre INTEGER NOT NULL DEFAULT 0,
    Data_Pagamento DATETIME,
    FK_TipoPagamento INTEGER NOT NULL DEFAULT 0,
    FK_Folio INTEGER NOT NULL DEFAULT 0,
    FK_CentroCustos INTEGER NOT NULL DEFAULT 0,
    Classificacao_Economica TEXT NOT NULL DEFAULT '',
    Valor_TotalComIva DOUBLE NOT NULL DEFAULT 0,
    TipoDocumentoFSE INTEGER NOT NULL DEFAULT 0,
    FK_Fornecedor INTEGER NOT NULL DEFAULT 0,
    FK_PessoalFornecedor INTEGER NOT NULL DEFAULT 0,
    FK_AlunoFornecedor INTEGER NOT NULL DEFAULT 0,
    Descricao TEXT NOT NULL DEFAULT '',
    UNIQUE (Ano, Numero_RDF)
);

CREATE TABLE M_EncargoLinha (
    PK_EncargoLinha INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Encargo INTEGER NOT NULL REFERENCES M_Encargo (PK_Encargo),
    Quantidade DOUBLE NOT NULL DEFAULT 1,
    NomeProduto TEXT NOT NULL DEFAULT '',
    PrecoSIva DOUBLE NOT NULL DEFAULT 0,
    Iva DOUBLE NOT NULL DEFAULT 0
);

CREATE TABLE M_EncargoAnalitica (
    PK_EncargoAnalitica INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Encargo INTEGER NOT NULL REFERENCES M_Encargo (PK_Encargo),
    ContaAnalitica TEXT NOT NULL,
    ContaRefletida TEXT NOT NULL DEFAULT '',
    Custo DOUBLE NOT NULL DEFAULT 0,
    NumAlunos INTEGER NOT NULL DEFAULT 0
);

-- The analytic plan of each school year: five levels (Grau) of cost centres whose codes extend
-- their parents'. Level 2 names a teaching level (IdNivel), level 3 a school (IdEscola), level 4
-- a teaching type (TipoEnsino: 1 regular, 2 vocational, 3 recurrent, 4 adult, 5 support), level 5
-- a cost type (TipoCusto, the code's last digit).
CREATE TABLE C_PlanoAnalitico (
    PK_PlanoAnalitico INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Escola INTEGER NOT NULL DEFAULT 1,
    AnoLetivo INTEGER NOT NULL,
    Conta TEXT NOT NULL,
    Grau INTEGER NOT NULL,
    Descricao TEXT NOT NULL,
    TipoCusto INTEGER NOT NULL DEFAULT 0,
    TipoEnsino INTEGER NOT NULL DEFAULT 0,
    IdEscola INTEGER NOT NULL DEFAULT 0,
    IdNivel INTEGER NOT NULL DEFAULT 0,
    CustoIndireto INTEGER NOT NULL DEFAULT 0,
    ContaRefletida TEXT NOT NULL DEFAULT '',
    UNIQUE (FK_Escola, AnoLetivo, Conta)
);

-- The subjects of each class of a school year, with the class's pupil count.
CREATE TABLE C_TurmaDisciplina (
    PK_TurmaDisciplina INTEGER PRIMARY KEY AUTOINCREMENT,
    AnoLetivo INTEGER NOT NULL,
    TipoEnsino INTEGER NOT NULL,
    IdEscola INTEGER NOT NULL,
    IdNivel INTEGER NOT NULL,
    IdTurma INTEGER NOT NULL,
    NomeTurma TEXT NOT NULL,
    IdAnoEscolar INTEGER NOT NULL DEFAULT 0,
    IdDisciplina INTEGER NOT NULL,
    NomeDisciplina TEXT NOT NULL,
    NumAlunos INTEGER NOT NULL DEFAULT 0
);
