-- Stands in for the school-management suite's EFA database (SQLite dialect).

CREATE TABLE M_Turma (
    Pk_Turma INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL,
    Designacao VARCHAR(255) NULL,
    Inicio DATETIME NULL,
    Fim DATETIME NULL,
    CodigoReferenciaUFCD INTEGER NULL,
    Financiamento INTEGER NULL
);

CREATE TABLE M_Matricula (
    Pk_Matricula INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Aluno INTEGER NULL,
    Fk_Situacao INTEGER NULL,
    Data DATETIME NULL,
    DataSituacao DATETIME NULL
);

CREATE TABLE C_Disciplina (
    Pk_Disciplina INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL
);

CREATE TABLE C_Modulo (
    Pk_Modulo INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Disciplina INTEGER NULL,
    Nome VARCHAR(255) NULL
);

CREATE TABLE M_ModuloTurma (
    Pk_ModuloTurma INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Modulo INTEGER NULL
);

CREATE TABLE M_ModuloUfcdTurma (
    Pk_ModuloUfcdTurma INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Modulo INTEGER NULL
);

CREATE TABLE M_ProfessorModulo (
    Pk_ProfessorModulo INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_ModuloTurma INTEGER NULL,
    Fk_Professor INTEGER NULL
);

CREATE TABLE M_ProfessorUfcd (
    Pk_ProfessorUfcd INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_ModuloUfcdTurma INTEGER NULL,
    Fk_Professor INTEGER NULL
);

CREATE TABLE S_Sumario (
    Pk_Sumario INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Modulo INTEGER NULL,
    Fk_Professor INTEGER NULL,
    Fk_Disciplina INTEGER NULL,
    Data DATETIME NULL,
    HoraInicio VARCHAR(255) NULL,
    HoraFim VARCHAR(255) NULL,
    TipoModulo VARCHAR(255) NULL
);

CREATE TABLE S_Ausencia (
    Pk_Ausencia INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Sumario INTEGER NULL,
    Fk_Aluno INTEGER NULL,
    HorasAusencia VARCHAR(255) NULL
);

CREATE TABLE S_SumarioCargo (
    Pk_SumarioCargo INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Professor INTEGER NULL,
    Fk_Turma INTEGER NULL,
    Data DATETIME NULL,
    HoraInicio VARCHAR(255) NULL,
    HoraFim VARCHAR(255) NULL
);

CREATE TABLE D_Versao (
    Pk_Versao INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Escola INTEGER NULL,
    Versao VARCHAR(255) NULL
);
