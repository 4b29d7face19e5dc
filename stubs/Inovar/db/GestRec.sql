-- Stands in for the school-management suite's GestRec database (SQLite dialect).

CREATE TABLE PESSOAL (
    NUMPROC INTEGER PRIMARY KEY AUTOINCREMENT,
    CF INTEGER NULL,
    Nome VARCHAR(255) NULL,
    DOCENTE VARCHAR(255) NULL,
    VencimentoPOPH INTEGER NULL
);

CREATE TABLE Vencimentos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDFuncionario INTEGER NULL,
    Ano INTEGER NULL,
    Mes INTEGER NULL,
    Nome VARCHAR(255) NULL,
    Indice FLOAT NULL,
    VencBase FLOAT NULL,
    TotalAbonos FLOAT NULL,
    TotalDescontos FLOAT NULL,
    TotalReceber FLOAT NULL,
    Observacoes VARCHAR(255) NULL,
    Actualizacao INTEGER NULL
);

CREATE TABLE TabelaOrcamentos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Designacao VARCHAR(255) NULL,
    ClassificacaoEcon VARCHAR(255) NULL
);

CREATE TABLE VencimentosAbonos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDVencimento INTEGER NULL,
    IDAbono INTEGER NULL,
    Valor FLOAT NULL
);

CREATE TABLE Descontos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Desconto VARCHAR(255) NULL,
    TipoDesconto INTEGER NULL
);

CREATE TABLE VencimentosDescontos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    IDVencimento INTEGER NULL,
    IDDesconto INTEGER NULL,
    ValorDesconto FLOAT NULL
);
