-- Stands in for the school-management suite's MISI database (SQLite dialect).

CREATE TABLE T_CODIGOS_POSTAIS (
    Id INTEGER PRIMARY KEY AUTOINCREMENT,
    Concelho VARCHAR(255) NULL,
    Codigo VARCHAR(255) NULL,
    CP3 VARCHAR(255) NULL,
    Localidade VARCHAR(255) NULL
);

CREATE TABLE Nacionalidade_MISI (
    Pk_Nacionalidade INTEGER PRIMARY KEY AUTOINCREMENT,
    Nacionalidade VARCHAR(255) NULL
);
