-- Stands in for the school-management suite's Pessoal database (SQLite dialect).

CREATE TABLE Pessoal (
    Pk_Pessoal INTEGER PRIMARY KEY AUTOINCREMENT,
    Numproc INTEGER NULL,
    Nome VARCHAR(255) NULL,
    Cf INTEGER NULL,
    NumeroIdentificacao VARCHAR(255) NULL,
    Docente VARCHAR(255) NULL,
    Id_Categoria INTEGER NULL,
    Morada VARCHAR(255) NULL,
    Id_CodPostal INTEGER NULL,
    Email VARCHAR(255) NULL,
    Telemovel VARCHAR(255) NULL,
    Deleted BIT NULL
);

CREATE TABLE CategoriaProfissional (
    Pk_CategoriaProfissional INTEGER PRIMARY KEY AUTOINCREMENT,
    Categoria VARCHAR(255) NULL
);

CREATE TABLE Vencimento (
    Pk_Vencimento INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Pessoal INTEGER NULL,
    Ano INTEGER NULL,
    Mes INTEGER NULL,
    Rubrica INTEGER NULL,
    NumeroFolha VARCHAR(255) NULL,
    ClassificacaoEcon VARCHAR(255) NULL,
    Nome VARCHAR(255) NULL,
    Indice FLOAT NULL,
    VencimentoBase FLOAT NULL,
    TotalAbonos FLOAT NULL,
    TotalDescontos FLOAT NULL,
    TotalReceber FLOAT NULL,
    Observacoes VARCHAR(255) NULL,
    Actividade VARCHAR(255) NULL,
    FonteFinanciamento INTEGER NULL,
    HorasSemanais FLOAT NULL,
    SubsidioDia FLOAT NULL,
    DiasUteis INTEGER NULL,
    TotalSubsidio FLOAT NULL,
    TaxaDesconto FLOAT NULL
);

CREATE TABLE VencimentoAbono (
    Pk_VencimentoAbono INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Vencimento INTEGER NULL,
    Nome_Abono VARCHAR(255) NULL,
    Valor_Abono FLOAT NULL
);

CREATE TABLE VencimentoDesconto (
    Pk_VencimentoDesconto INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Vencimento INTEGER NULL,
    Abreviatura_Desconto VARCHAR(255) NULL,
    Valor_Desconto FLOAT NULL
);
