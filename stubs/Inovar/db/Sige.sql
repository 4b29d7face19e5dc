-- Stands in for the school-management suite's Sige database (SQLite dialect).

CREATE TABLE Alunos (
    UId INTEGER PRIMARY KEY AUTOINCREMENT,
    AlunoId INTEGER NULL,
    Nome VARCHAR(255) NULL
);

CREATE TABLE Refeicao (
    Pk_Refeicao INTEGER PRIMARY KEY AUTOINCREMENT,
    Uid INTEGER NULL,
    Dia DATETIME NULL,
    Preco FLOAT NULL,
    Servida INTEGER NULL
);
