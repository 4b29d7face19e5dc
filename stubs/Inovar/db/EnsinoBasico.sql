-- Stands in for the school-management suite's EnsinoBasico database (SQLite dialect).

CREATE TABLE C_Curso (
    Pk_Curso INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL,
    Fk_NivelEnsino INTEGER NULL
);

CREATE TABLE C_MatrizCurricular (
    Pk_MatrizCurricular INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Curso INTEGER NULL
);

CREATE TABLE C_Disciplina (
    Pk_Disciplina INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL
);

CREATE TABLE M_Turma (
    Pk_Turma INTEGER PRIMARY KEY AUTOINCREMENT,
    AnoLectivo INTEGER NULL,
    Designacao VARCHAR(255) NULL,
    Fk_Ano INTEGER NULL
);

CREATE TABLE M_OfertaCurricular (
    Pk_OfertaCurricular INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_MatrizCurricular INTEGER NULL,
    Fk_Disciplina INTEGER NULL
);

CREATE TABLE M_OfertaTurno (
    Pk_OfertaTurno INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_OfertaCurricular INTEGER NULL
);

CREATE TABLE M_OfertaProfessor (
    Pk_OfertaProfessor INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_OfertaTurno INTEGER NULL,
    Fk_Professor INTEGER NULL
);

CREATE TABLE M_Matricula (
    Pk_Matricula INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Aluno INTEGER NULL,
    Fk_SituacaoDaMatricula INTEGER NULL,
    DataMatricula DATETIME NULL,
    DataSituacaoDaMatricula DATETIME NULL,
    EscalaoAse INTEGER NULL,
    EscalaoAbonoFamilia INTEGER NULL
);

CREATE TABLE P_ProfessorSumario (
    Pk_ProfessorSumario INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Professor INTEGER NULL,
    Fk_Turma INTEGER NULL,
    DataSumario DATETIME NULL,
    HoraInicio VARCHAR(255) NULL,
    HoraFim VARCHAR(255) NULL
);

CREATE TABLE ConfigTurma (
    Pk_ConfigTurma INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    UsaSemestres BIT NULL,
    MinutosTempoLectivo INTEGER NULL
);

CREATE TABLE ConfigTurmaPeriodo (
    Pk_ConfigTurmaPeriodo INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    PeriodoClassico INTEGER NULL,
    Inicio DATETIME NULL,
    Fim DATETIME NULL
);

CREATE TABLE FSE_AccoesFormandos (
    Pk_FSE_AccoesFormandos INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    FK_Aluno INTEGER NULL,
    Situacao_Aluno INTEGER NULL,
    HorasFCT_SetDez FLOAT NULL,
    HorasFCT_JanJul FLOAT NULL,
    DiasFCT_SetDez FLOAT NULL,
    DiasFCT_JanJul FLOAT NULL,
    HorasSala_SetDez FLOAT NULL,
    HorasSala_JanJul FLOAT NULL,
    DiasSala_SetDez FLOAT NULL,
    DiasSala_JanJul FLOAT NULL,
    Total_Dias FLOAT NULL,
    Total_Horas FLOAT NULL
);

CREATE TABLE FSE_AccoesCaracterizacao (
    Pk_FSE_AccoesCaracterizacao INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    FK_OfertaCurricular INTEGER NULL,
    Valor_TP VARCHAR(255) NULL,
    Aprovado_Normal FLOAT NULL,
    Aprovado_Desd FLOAT NULL,
    Profissional_Normal FLOAT NULL,
    Realizado_Normal FLOAT NULL,
    Realizado_Desd FLOAT NULL,
    SetDez_Normal FLOAT NULL,
    SetDez_Desd FLOAT NULL,
    JanJul_Normal FLOAT NULL,
    JanJul_Desd FLOAT NULL,
    LE_FormacaoGeral BIT NULL,
    LE_FormacaoTecnica BIT NULL
);

CREATE TABLE SumarioNaoLectivo (
    Pk_SumarioNaoLectivo INTEGER PRIMARY KEY AUTOINCREMENT,
    NIF INTEGER NULL,
    DataSumario DATETIME NULL
);

CREATE TABLE CorrespondenciaNaoLetiva (
    Pk_CorrespondenciaNaoLetiva INTEGER PRIMARY KEY AUTOINCREMENT,
    NIF INTEGER NULL,
    Fk_Turma INTEGER NULL,
    Data DATETIME NULL,
    Horas FLOAT NULL
);

CREATE TABLE D_Versao (
    Pk_Versao INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Escola INTEGER NULL,
    Versao VARCHAR(255) NULL
);
