-- Stands in for the school-management suite's Identificacao database (SQLite dialect).

CREATE TABLE I_IdentAluno (
    Pk_IdentAluno INTEGER PRIMARY KEY AUTOINCREMENT,
    NumeroProcesso INTEGER NULL,
    Nome VARCHAR(255) NULL,
    NFiscal VARCHAR(255) NULL,
    Id_TipoDocIdent INTEGER NULL,
    Bi VARCHAR(255) NULL,
    OutroDocIdent VARCHAR(255) NULL,
    Nascimento DATETIME NULL,
    Sexo VARCHAR(255) NULL,
    Id_Nacionalidade INTEGER NULL,
    Residencia VARCHAR(255) NULL,
    Id_Codigo_Postal INTEGER NULL,
    TELEFONE1 VARCHAR(255) NULL,
    Telemovel VARCHAR(255) NULL,
    Email VARCHAR(255) NULL,
    EmailInstitucional VARCHAR(255) NULL,
    SubsidioNumero VARCHAR(255) NULL,
    NElementosAgregado INTEGER NULL,
    Nib VARCHAR(255) NULL,
    Iban VARCHAR(255) NULL,
    Swift_Bic VARCHAR(255) NULL
);

CREATE TABLE I_Professor (
    Pk_Professor INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL,
    NumeroContribuinte VARCHAR(255) NULL,
    NumID VARCHAR(255) NULL,
    Email VARCHAR(255) NULL,
    Telefone VARCHAR(255) NULL
);
