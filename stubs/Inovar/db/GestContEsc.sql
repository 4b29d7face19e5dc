-- Stand-in schema for the suite's older school-accounting database (GestContEsc), SQLite: the
-- tables the FSE reports look a recorded document up in. It starts empty.

CREATE TABLE RegDiarioFacturas (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    NumeroDocumento INTEGER NOT NULL,
    DataRegisto DATETIME NOT NULL,
    NumeroRequisicao TEXT NOT NULL DEFAULT '',
    IDFolio INTEGER NOT NULL DEFAULT 0,
    FormaPagamento INTEGER NOT NULL DEFAULT 0,
    Valor REAL NOT NULL DEFAULT 0
);

CREATE TABLE FolhaCofre (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    NumeroDocumento INTEGER NOT NULL,
    AnoCivil INTEGER NOT NULL
);

-- The first column is the FolhaCofre the payment belongs to.
CREATE TABLE FolhaCofrePagamentos (
    IDFolhaCofre INTEGER NOT NULL REFERENCES FolhaCofre (ID),
    IDRDFGuiaFolha INTEGER NOT NULL,
    NumDocGuiaFolha INTEGER NOT NULL
);

CREATE TABLE RequisicoesClassifEconomica (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDRDF INTEGER NOT NULL,
    ClassificacaoEconomica TEXT NOT NULL,
    FontesFinanciamento INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE FormasPagamento (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Descricao TEXT NOT NULL
);

CREATE TABLE Fornecedores (
    ID_Fornecedor INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome TEXT NOT NULL,
    NIF TEXT NOT NULL DEFAULT ''
);

CREATE TABLE FontesFinanciamento (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    FontesFinanciamento TEXT NOT NULL
);

CREATE TABLE CentroCustos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Descricao TEXT NOT NULL
);

CREATE TABLE Folio (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Tipo TEXT NOT NULL
);
