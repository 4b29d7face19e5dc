-- Stand-in schema for the school-management suite's shared users database (Utilizadores), SQLite.
-- Users are shared by the suite's applications; profiles (roles) belong to one application.

CREATE TABLE Aplicacao (
    PK_Aplicacao INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome TEXT NOT NULL,
    Codigo TEXT
);

-- PodeApagar = 0 marks a user that cannot be deleted (the administrator). SaltedHash holds
-- "sha1:iterations:length:salt:hash" (PBKDF2, Base64).
CREATE TABLE Utilizador (
    PK_Utilizador INTEGER PRIMARY KEY AUTOINCREMENT,
    Login TEXT NOT NULL COLLATE NOCASE UNIQUE,
    SaltedHash TEXT,
    Email TEXT,
    PodeApagar INTEGER NOT NULL DEFAULT 1,
    EscolaSede INTEGER NOT NULL DEFAULT 1,
    Aprovado INTEGER NOT NULL DEFAULT 1,
    Bloqueado INTEGER NOT NULL DEFAULT 0,
    Comentario TEXT,
    DataCriacao DATETIME,
    DataUltimoLogin DATETIME,
    DataUltimaAtividade DATETIME,
    DataAlteracaoPassword DATETIME
);

CREATE TABLE NomesUtilizadores (
    PK_NomeUtilizador INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Utilizador INTEGER NOT NULL,
    Nome TEXT NOT NULL,
    CreatedOn DATETIME,
    CreatedBy TEXT,
    ModifiedOn DATETIME,
    ModifiedBy TEXT,
    IP TEXT
);

CREATE TABLE PerfilDaAplicacao (
    PK_PerfilDaAplicacao INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome TEXT NOT NULL,
    FK_Aplicacao INTEGER NOT NULL REFERENCES Aplicacao (PK_Aplicacao)
);

CREATE TABLE UtilizadorNoPerfil (
    PK_UtilizadorNoPerfil INTEGER PRIMARY KEY AUTOINCREMENT,
    FK_Utilizador INTEGER NOT NULL REFERENCES Utilizador (PK_Utilizador),
    FK_PerfilDaAplicacao INTEGER NOT NULL REFERENCES PerfilDaAplicacao (PK_PerfilDaAplicacao),
    PodeApagar INTEGER NOT NULL DEFAULT 1
);
