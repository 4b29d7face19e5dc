-- Sample data of the school-management suite stand-in's EnsinoBasico database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO C_Curso (Pk_Curso, Nome, Fk_NivelEnsino) VALUES
  (1, 'CEF Tipo 2 - Operador de Informática', 14);

INSERT INTO C_MatrizCurricular (Pk_MatrizCurricular, Fk_Curso) VALUES
  (1, 1);

INSERT INTO C_Disciplina (Pk_Disciplina, Nome) VALUES
  (1, 'Língua Portuguesa'),
  (2, 'Matemática Aplicada'),
  (3, 'Instalação e Manutenção de Equipamentos');

INSERT INTO M_Turma (Pk_Turma, AnoLectivo, Designacao, Fk_Ano) VALUES
  (1, CAST(strftime('%Y', date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months')) AS INTEGER), 'CEF 9.º A', 18);

INSERT INTO M_OfertaCurricular (Pk_OfertaCurricular, Fk_Turma, Fk_MatrizCurricular, Fk_Disciplina) VALUES
  (1, 1, 1, 1),
  (2, 1, 1, 2),
  (3, 1, 1, 3);

INSERT INTO M_OfertaTurno (Pk_OfertaTurno, Fk_OfertaCurricular) VALUES
  (1, 1),
  (2, 2),
  (3, 3);

INSERT INTO M_OfertaProfessor (Pk_OfertaProfessor, Fk_OfertaTurno, Fk_Professor) VALUES
  (1, 1, 1),
  (2, 2, 3),
  (3, 3, 4);

INSERT INTO M_Matricula (Pk_Matricula, Fk_Turma, Fk_Aluno, Fk_SituacaoDaMatricula, DataMatricula, DataSituacaoDaMatricula, EscalaoAse, EscalaoAbonoFamilia) VALUES
  (1, 1, 7, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 2),
  (2, 1, 8, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0, 3),
  (3, 1, 9, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 1, 1);

INSERT INTO P_ProfessorSumario (Fk_Professor, Fk_Turma, DataSumario, HoraInicio, HoraFim) VALUES
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+16 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+26 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+36 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+46 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+66 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+86 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+96 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+106 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+116 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+156 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+166 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+176 days'), '14:00', '14:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+186 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+16 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+40 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+52 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+64 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+88 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+100 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+124 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+148 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+172 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+184 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+208 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+220 days'), '14:00', '14:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+232 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+16 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+29 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+68 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+81 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+94 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+107 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+120 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+159 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+172 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+185 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+198 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+211 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+250 days'), '14:00', '14:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+263 days'), '14:00', '14:50');

INSERT INTO ConfigTurma (Fk_Turma, UsaSemestres, MinutosTempoLectivo) VALUES
  (1, 0, 45);

INSERT INTO ConfigTurmaPeriodo (Fk_Turma, PeriodoClassico, Inicio, Fim) VALUES
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+11 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+107 days')),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+127 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+215 days')),
  (1, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+233 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'));

INSERT INTO FSE_AccoesFormandos (Fk_Turma, FK_Aluno, Situacao_Aluno, HorasFCT_SetDez, HorasFCT_JanJul, DiasFCT_SetDez, DiasFCT_JanJul, HorasSala_SetDez, HorasSala_JanJul, DiasSala_SetDez, DiasSala_JanJul, Total_Dias, Total_Horas) VALUES
  (1, 7, 2, 0.0, 0.0, 0.0, 0.0, 380.0, 520.0, 64.0, 98.0, 162.0, 900.0),
  (1, 8, 2, 0.0, 0.0, 0.0, 0.0, 374.0, 512.0, 63.0, 97.0, 160.0, 886.0),
  (1, 9, 2, 0.0, 0.0, 0.0, 0.0, 368.0, 504.0, 62.0, 96.0, 158.0, 872.0);

INSERT INTO FSE_AccoesCaracterizacao (Fk_Turma, FK_OfertaCurricular, Valor_TP, Aprovado_Normal, Aprovado_Desd, Profissional_Normal, Realizado_Normal, Realizado_Desd, SetDez_Normal, SetDez_Desd, JanJul_Normal, JanJul_Desd, LE_FormacaoGeral, LE_FormacaoTecnica) VALUES
  (1, 1, '1', 180.0, 0.0, 62.0, 60.0, 0.0, 27.0, 0.0, 33.0, 0.0, 0, 0),
  (1, 2, '1', 150.0, 0.0, 50.0, 49.0, 0.0, 22.0, 0.0, 27.0, 0.0, 0, 0),
  (1, 3, '2', 330.0, 330.0, 110.0, 108.0, 104.0, 48.0, 46.0, 60.0, 58.0, 0, 1);

INSERT INTO SumarioNaoLectivo (NIF, DataSumario) VALUES
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+30 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+58 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+72 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+86 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+100 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+114 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+128 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+142 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+156 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+170 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+184 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+198 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+212 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+226 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+240 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+254 days')),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+268 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+30 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+58 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+72 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+86 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+100 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+114 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+128 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+142 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+156 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+170 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+184 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+198 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+212 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+226 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+240 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+254 days')),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+268 days'));

INSERT INTO CorrespondenciaNaoLetiva (NIF, Fk_Turma, Data, Horas) VALUES
  (201234569, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+80 days'), 1.5),
  (201234569, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+171 days'), 1.5);

-- A vocational (Vocacional) class of the same school year: its course, two subjects, two teachers and
-- two students, with their figures.

INSERT INTO C_Curso (Pk_Curso, Nome, Fk_NivelEnsino) VALUES
  (2, 'Vocacional - Informática e Multimédia', 28);

INSERT INTO C_MatrizCurricular (Pk_MatrizCurricular, Fk_Curso) VALUES
  (2, 2);

INSERT INTO C_Disciplina (Pk_Disciplina, Nome) VALUES
  (4, 'Multimédia');

INSERT INTO M_Turma (Pk_Turma, AnoLectivo, Designacao, Fk_Ano) VALUES
  (2, CAST(strftime('%Y', date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months')) AS INTEGER), 'Voc 8.º B', 21);

INSERT INTO M_OfertaCurricular (Pk_OfertaCurricular, Fk_Turma, Fk_MatrizCurricular, Fk_Disciplina) VALUES
  (4, 2, 2, 1),
  (5, 2, 2, 4);

INSERT INTO M_OfertaTurno (Pk_OfertaTurno, Fk_OfertaCurricular) VALUES
  (4, 4),
  (5, 5);

INSERT INTO M_OfertaProfessor (Pk_OfertaProfessor, Fk_OfertaTurno, Fk_Professor) VALUES
  (4, 4, 1),
  (5, 5, 2);

INSERT INTO M_Matricula (Pk_Matricula, Fk_Turma, Fk_Aluno, Fk_SituacaoDaMatricula, DataMatricula, DataSituacaoDaMatricula, EscalaoAse, EscalaoAbonoFamilia) VALUES
  (4, 2, 15, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 1, 1),
  (5, 2, 16, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0, 3);

INSERT INTO P_ProfessorSumario (Fk_Professor, Fk_Turma, DataSumario, HoraInicio, HoraFim) VALUES
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+17 days'), '15:00', '15:45'),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+45 days'), '15:00', '15:45'),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+150 days'), '15:00', '15:45'),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+200 days'), '15:00', '15:45'),
  (2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+18 days'), '16:00', '16:45'),
  (2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+46 days'), '16:00', '16:45'),
  (2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+151 days'), '16:00', '16:45'),
  (2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+201 days'), '16:00', '16:45');

INSERT INTO ConfigTurma (Fk_Turma, UsaSemestres, MinutosTempoLectivo) VALUES
  (2, 0, 45);

INSERT INTO ConfigTurmaPeriodo (Fk_Turma, PeriodoClassico, Inicio, Fim) VALUES
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+11 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+107 days')),
  (2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+127 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+215 days')),
  (2, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+233 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'));

INSERT INTO FSE_AccoesFormandos (Fk_Turma, FK_Aluno, Situacao_Aluno, HorasFCT_SetDez, HorasFCT_JanJul, DiasFCT_SetDez, DiasFCT_JanJul, HorasSala_SetDez, HorasSala_JanJul, DiasSala_SetDez, DiasSala_JanJul, Total_Dias, Total_Horas) VALUES
  (2, 15, 2, 0.0, 0.0, 0.0, 0.0, 300.0, 410.0, 60.0, 82.0, 142.0, 710.0),
  (2, 16, 2, 0.0, 0.0, 0.0, 0.0, 294.0, 402.0, 59.0, 81.0, 140.0, 696.0);

INSERT INTO FSE_AccoesCaracterizacao (Fk_Turma, FK_OfertaCurricular, Valor_TP, Aprovado_Normal, Aprovado_Desd, Profissional_Normal, Realizado_Normal, Realizado_Desd, SetDez_Normal, SetDez_Desd, JanJul_Normal, JanJul_Desd, LE_FormacaoGeral, LE_FormacaoTecnica) VALUES
  (2, 4, '1', 160.0, 0.0, 55.0, 54.0, 0.0, 24.0, 0.0, 30.0, 0.0, 0, 0),
  (2, 5, '2', 240.0, 240.0, 80.0, 78.0, 76.0, 34.0, 33.0, 44.0, 43.0, 0, 1);

INSERT INTO D_Versao (Fk_Escola, Versao) VALUES
  (1, '2024.09');

