-- Stands in for the school-management suite's Profissional database (SQLite dialect).

CREATE TABLE Escola (
    Pk_Escola INTEGER PRIMARY KEY AUTOINCREMENT,
    CodigoEscola INTEGER NULL,
    NomeImpressao VARCHAR(255) NULL,
    Nif INTEGER NULL,
    Morada VARCHAR(255) NULL,
    Fk_CodigoPostal INTEGER NULL,
    Telefone VARCHAR(255) NULL,
    Fax VARCHAR(255) NULL,
    Email VARCHAR(255) NULL
);

CREATE TABLE Configuracao (
    Pk_Configuracao INTEGER PRIMARY KEY AUTOINCREMENT,
    NumMinutosUmTempo INTEGER NULL,
    SumariosPorHoraInicioFim BIT NULL
);

CREATE TABLE C_Curso (
    Pk_Curso INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL,
    ExportarParaFSE BIT NULL
);

CREATE TABLE C_ComponenteFormacao (
    Pk_ComponenteFormacao INTEGER PRIMARY KEY AUTOINCREMENT,
    Nome VARCHAR(255) NULL
);

CREATE TABLE C_MatrizCurricular (
    Pk_MatrizCurricular INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Curso INTEGER NULL,
    Fk_ComponenteFormacao INTEGER NULL
);

CREATE TABLE C_Disciplina (
    Pk_Disciplina INTEGER PRIMARY KEY AUTOINCREMENT,
    NomeExtenso VARCHAR(255) NULL
);

CREATE TABLE C_DistribuicaoCurricular (
    Pk_DistribuicaoCurricular INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_MatrizCurricular INTEGER NULL,
    Fk_Disciplina INTEGER NULL
);

CREATE TABLE M_Turma (
    Pk_Turma INTEGER PRIMARY KEY AUTOINCREMENT,
    AnoLectivo INTEGER NULL,
    Designacao VARCHAR(255) NULL,
    Fk_Ano INTEGER NULL,
    NumeroOfertaCurso INTEGER NULL,
    ExportarFSE BIT NULL
);

CREATE TABLE M_OfertaCurricular (
    Pk_OfertaCurricular INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_DistribuicaoCurricular INTEGER NULL
);

CREATE TABLE M_OfertaTurno (
    Pk_OfertaTurno INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_OfertaCurricular INTEGER NULL
);

CREATE TABLE M_ProfessorTurno (
    Pk_ProfessorTurno INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_OfertaTurno INTEGER NULL,
    Fk_Professor INTEGER NULL
);

CREATE TABLE M_Matricula (
    Pk_Matricula INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Aluno INTEGER NULL,
    EscalaoAse INTEGER NULL,
    EscalaoAbonoFamilia INTEGER NULL,
    DataMatricula DATETIME NULL,
    Fk_Averbamento INTEGER NULL
);

CREATE TABLE M_LinhaMatricula (
    Pk_LinhaMatricula INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Matricula INTEGER NULL,
    Fk_OfertaTurno INTEGER NULL,
    Fk_SituacaoMatricula INTEGER NULL,
    DataSituacao DATETIME NULL
);

CREATE TABLE P_ProfessorSumario (
    Pk_ProfessorSumario INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Professor INTEGER NULL,
    Fk_Turma INTEGER NULL,
    DataSumario DATETIME NULL,
    HoraInicio VARCHAR(255) NULL,
    HoraFim VARCHAR(255) NULL
);

CREATE TABLE M_MatriculaAlunoFCT (
    Pk_MatriculaAlunoFCT INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Turma INTEGER NULL,
    Fk_Aluno INTEGER NULL
);

CREATE TABLE M_MatriculaAlunoFCTEstagio (
    Pk_MatriculaAlunoFCTEstagio INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_MatriculaAlunoFCT INTEGER NULL,
    Fk_ProfessorOrientador INTEGER NULL
);

CREATE TABLE M_SumarioOrientadorAluno (
    Pk_SumarioOrientadorAluno INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_MatriculaAlunoFCT INTEGER NULL,
    DataSumario DATETIME NULL,
    HoraInicioSumario VARCHAR(255) NULL,
    HoraFimSumario VARCHAR(255) NULL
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
    DataAte DATETIME NULL,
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

CREATE TABLE FSE_TemposNaoLetivos (
    Pk_FSE_TemposNaoLetivos INTEGER PRIMARY KEY AUTOINCREMENT,
    NIFDocente INTEGER NULL,
    Data DATETIME NULL,
    Tempos FLOAT NULL
);

CREATE TABLE D_Versao (
    Pk_Versao INTEGER PRIMARY KEY AUTOINCREMENT,
    Fk_Escola INTEGER NULL,
    Versao VARCHAR(255) NULL
);
