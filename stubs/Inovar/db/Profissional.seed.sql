-- Sample data of the school-management suite stand-in's Profissional database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO Escola (Pk_Escola, CodigoEscola, NomeImpressao, Nif, Morada, Fk_CodigoPostal, Telefone, Fax, Email) VALUES
  (1, 401234, 'Escola Profissional do Minho', 500123456, 'Rua da Escola Profissional, 100', 1, '253100100', '253100199', 'secretaria@escola.example');

INSERT INTO Configuracao (Pk_Configuracao, NumMinutosUmTempo, SumariosPorHoraInicioFim) VALUES
  (1, 50, 0);

INSERT INTO C_Curso (Pk_Curso, Nome, ExportarParaFSE) VALUES
  (1, 'Técnico de Informática de Gestão (Nível 4)', 1);

INSERT INTO C_ComponenteFormacao (Pk_ComponenteFormacao, Nome) VALUES
  (1, 'Sociocultural'),
  (2, 'Científica'),
  (3, 'Técnica');

INSERT INTO C_MatrizCurricular (Pk_MatrizCurricular, Fk_Curso, Fk_ComponenteFormacao) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 1, 3);

INSERT INTO C_Disciplina (Pk_Disciplina, NomeExtenso) VALUES
  (1, 'Português'),
  (2, 'Inglês'),
  (3, 'Matemática'),
  (4, 'Programação e Sistemas de Informação');

INSERT INTO C_DistribuicaoCurricular (Pk_DistribuicaoCurricular, Fk_MatrizCurricular, Fk_Disciplina) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 2, 3),
  (4, 3, 4);

INSERT INTO M_Turma (Pk_Turma, AnoLectivo, Designacao, Fk_Ano, NumeroOfertaCurso, ExportarFSE) VALUES
  (1, CAST(strftime('%Y', date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months')) AS INTEGER), '10.º TIG', 14, 1, 1);

INSERT INTO M_OfertaCurricular (Pk_OfertaCurricular, Fk_Turma, Fk_DistribuicaoCurricular) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 1, 3),
  (4, 1, 4);

INSERT INTO M_OfertaTurno (Pk_OfertaTurno, Fk_OfertaCurricular) VALUES
  (1, 1),
  (2, 2),
  (3, 3),
  (4, 4);

INSERT INTO M_ProfessorTurno (Pk_ProfessorTurno, Fk_OfertaTurno, Fk_Professor) VALUES
  (1, 1, 1),
  (2, 2, 2),
  (3, 3, 3),
  (4, 4, 4);

INSERT INTO M_Matricula (Pk_Matricula, Fk_Aluno, EscalaoAse, EscalaoAbonoFamilia, DataMatricula, Fk_Averbamento) VALUES
  (1, 1, 2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0),
  (2, 2, 0, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0),
  (3, 3, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0),
  (4, 4, 2, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0),
  (5, 5, 0, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0),
  (6, 6, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 0);

INSERT INTO M_LinhaMatricula (Fk_Matricula, Fk_OfertaTurno, Fk_SituacaoMatricula, DataSituacao) VALUES
  (1, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (1, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (1, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (1, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (2, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (2, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (2, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (2, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (3, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (3, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (3, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (3, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (4, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (4, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (4, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (4, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (5, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (5, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (5, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (5, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (6, 1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (6, 2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (6, 3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days')),
  (6, 4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'));

INSERT INTO P_ProfessorSumario (Fk_Professor, Fk_Turma, DataSumario, HoraInicio, HoraFim) VALUES
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+15 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+23 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+31 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+39 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+47 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+71 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+79 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+87 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+95 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+103 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+127 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+135 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+143 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+151 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+159 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+183 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+191 days'), '09:00', '09:50'),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+199 days'), '09:00', '09:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+15 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+24 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+33 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+51 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+60 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+78 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+87 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+96 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+114 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+123 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+141 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+150 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+159 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+177 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+186 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+204 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+213 days'), '10:00', '10:50'),
  (2, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+222 days'), '10:00', '10:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+15 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+25 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+45 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+65 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+75 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+85 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+95 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+115 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+135 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+145 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+155 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+165 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+185 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+205 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+215 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+225 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+235 days'), '11:00', '11:50'),
  (3, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+255 days'), '11:00', '11:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+15 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+26 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+37 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+59 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+81 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+92 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+103 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+114 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+158 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+169 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+180 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+191 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+213 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+235 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+246 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+257 days'), '12:00', '12:50'),
  (4, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+268 days'), '12:00', '12:50');

INSERT INTO M_MatriculaAlunoFCT (Pk_MatriculaAlunoFCT, Fk_Turma, Fk_Aluno) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 1, 3),
  (4, 1, 4),
  (5, 1, 5),
  (6, 1, 6);

INSERT INTO M_MatriculaAlunoFCTEstagio (Pk_MatriculaAlunoFCTEstagio, Fk_MatriculaAlunoFCT, Fk_ProfessorOrientador) VALUES
  (1, 1, 4),
  (2, 2, 4),
  (3, 3, 4);

INSERT INTO M_SumarioOrientadorAluno (Fk_MatriculaAlunoFCT, DataSumario, HoraInicioSumario, HoraFimSumario) VALUES
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+295 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+296 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+297 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+298 days'), '09:00', '16:00'),
  (1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+295 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+296 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+297 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+298 days'), '09:00', '16:00'),
  (2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+295 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+296 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+297 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+298 days'), '09:00', '16:00'),
  (3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'), '09:00', '16:00'),
  (4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '15:00'),
  (4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '15:00'),
  (4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '15:00'),
  (4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '15:00'),
  (4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '15:00'),
  (5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '15:00'),
  (5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '15:00'),
  (5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '15:00'),
  (5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '15:00'),
  (5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '15:00'),
  (6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+288 days'), '09:00', '15:00'),
  (6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+289 days'), '09:00', '15:00'),
  (6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+290 days'), '09:00', '15:00'),
  (6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+291 days'), '09:00', '15:00'),
  (6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+292 days'), '09:00', '15:00');

INSERT INTO ConfigTurma (Fk_Turma, UsaSemestres, MinutosTempoLectivo) VALUES
  (1, 0, 50);

INSERT INTO ConfigTurmaPeriodo (Fk_Turma, PeriodoClassico, Inicio, Fim) VALUES
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+11 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+107 days')),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+127 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+215 days')),
  (1, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+233 days'), datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+299 days'));

INSERT INTO FSE_AccoesFormandos (Fk_Turma, FK_Aluno, DataAte, Situacao_Aluno, HorasFCT_SetDez, HorasFCT_JanJul, DiasFCT_SetDez, DiasFCT_JanJul, HorasSala_SetDez, HorasSala_JanJul, DiasSala_SetDez, DiasSala_JanJul, Total_Dias, Total_Horas) VALUES
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+1 days'), 2, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0, 0.0),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 380.0, 0.0, 64.0, 0.0, 64.0, 380.0),
  (1, 1, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 35.0, 0.0, 5.0, 380.0, 520.0, 64.0, 98.0, 167.0, 935.0),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 374.0, 0.0, 63.0, 0.0, 63.0, 374.0),
  (1, 2, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 35.0, 0.0, 5.0, 374.0, 512.0, 63.0, 97.0, 165.0, 921.0),
  (1, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 368.0, 0.0, 62.0, 0.0, 62.0, 368.0),
  (1, 3, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 35.0, 0.0, 5.0, 368.0, 504.0, 62.0, 96.0, 163.0, 907.0),
  (1, 4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 362.0, 0.0, 61.0, 0.0, 61.0, 362.0),
  (1, 4, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 0.0, 0.0, 0.0, 362.0, 496.0, 61.0, 95.0, 156.0, 858.0),
  (1, 5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 356.0, 0.0, 60.0, 0.0, 60.0, 356.0),
  (1, 5, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 0.0, 0.0, 0.0, 356.0, 488.0, 60.0, 94.0, 154.0, 844.0),
  (1, 6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+121 days'), 2, 0.0, 0.0, 0.0, 0.0, 350.0, 0.0, 59.0, 0.0, 59.0, 350.0),
  (1, 6, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+333 days'), 2, 0.0, 0.0, 0.0, 0.0, 350.0, 480.0, 59.0, 93.0, 152.0, 830.0);

INSERT INTO FSE_AccoesCaracterizacao (Fk_Turma, FK_OfertaCurricular, Valor_TP, Aprovado_Normal, Aprovado_Desd, Profissional_Normal, Realizado_Normal, Realizado_Desd, SetDez_Normal, SetDez_Desd, JanJul_Normal, JanJul_Desd, LE_FormacaoGeral, LE_FormacaoTecnica) VALUES
  (1, 1, '1', 320.0, 0.0, 110.0, 108.0, 0.0, 46.0, 0.0, 62.0, 0.0, 0, 0),
  (1, 2, '1', 220.0, 0.0, 75.0, 74.0, 0.0, 32.0, 0.0, 42.0, 0.0, 1, 0),
  (1, 3, '1', 300.0, 0.0, 100.0, 99.0, 0.0, 42.0, 0.0, 57.0, 0.0, 0, 0),
  (1, 4, '2', 480.0, 480.0, 160.0, 158.0, 150.0, 68.0, 64.0, 90.0, 86.0, 0, 1);

INSERT INTO FSE_TemposNaoLetivos (NIFDocente, Data, Tempos) VALUES
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days'), 5.0),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+75 days'), 5.0),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), 5.0),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+194 days'), 5.0),
  (201234569, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+256 days'), 5.0),
  (202345670, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days'), 6.0),
  (202345670, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+75 days'), 6.0),
  (202345670, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), 6.0),
  (202345670, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+194 days'), 6.0),
  (202345670, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+256 days'), 6.0),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days'), 7.0),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+75 days'), 7.0),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), 7.0),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+194 days'), 7.0),
  (203456781, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+256 days'), 7.0),
  (204567892, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+44 days'), 8.0),
  (204567892, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+75 days'), 8.0),
  (204567892, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+136 days'), 8.0),
  (204567892, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+194 days'), 8.0),
  (204567892, datetime(date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months'), '+256 days'), 8.0);

INSERT INTO D_Versao (Fk_Escola, Versao) VALUES
  (1, '2024.09');

