-- Stands in for the school-management suite's Imagens database (SQLite dialect).

CREATE TABLE DocumentosProjectoFSE (
    Pk_DocumentosProjectoFSE INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Projecto INTEGER NULL,
    Designacao VARCHAR(255) NULL,
    Documento BLOB NULL,
    NomeFicheiro VARCHAR(255) NULL
);

CREATE TABLE ControloAcessosFSE (
    Pk_ControloAcessosFSE INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Utilizador INTEGER NULL,
    TipoUtilizador VARCHAR(255) NULL,
    EnderecoIP VARCHAR(255) NULL,
    DataEntrada DATETIME NULL,
    DataSaida DATETIME NULL,
    CreatedOn DATETIME NULL,
    CreatedBy VARCHAR(255) NULL,
    ModifiedOn DATETIME NULL,
    ModifiedBy VARCHAR(255) NULL,
    DeletedOn DATETIME NULL,
    DeletedBy VARCHAR(255) NULL
);

CREATE TABLE LogotiposRelatoriosProfissional (
    Pk_LogotipoRelatorioProfissional INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Escola INTEGER NULL,
    LogotipoEscola BLOB NULL,
    LogotipoMinisterio BLOB NULL,
    LogotipoFundoSocialEuropeu BLOB NULL,
    LogotipoEscolaDireita BIT NULL
);

CREATE TABLE LogotiposRelatoriosEnsinoBasico (
    Pk_LogotiposRelatoriosEnsinoBasico INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Escola INTEGER NULL,
    LogotipoEscola BLOB NULL,
    LogotipoEscolaNaImpressao BIT NULL,
    LogotipoEscolaPosicao VARCHAR(255) NULL,
    LogotipoMinisterio BLOB NULL,
    LogotipoMinisterioNaImpressao BIT NULL,
    LogotipoMinisterioPosicao VARCHAR(255) NULL,
    LogotipoFundoSocialEuropeu BLOB NULL,
    LogotipoFundoSocialEuropeuNaImpressao BIT NULL,
    LogotipoFundoSocialEuropeuPosicao VARCHAR(255) NULL
);
