-- Sample data of the school-management suite stand-in's EFA database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO M_Turma (Pk_Turma, Nome, Designacao, Inicio, Fim, CodigoReferenciaUFCD, Financiamento) VALUES
  (1, 'EFA Técnico Administrativo', 'EFA NS 1', datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+349 days'), 0, 1),
  (2, 'EFA Operador de Informática', 'EFA NS 2', datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+349 days'), 7842, 1);

INSERT INTO M_Matricula (Pk_Matricula, Fk_Turma, Fk_Aluno, Fk_Situacao, Data, DataSituacao) VALUES
  (1, 1, 10, 1, datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+14 days')),
  (2, 1, 11, 1, datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+14 days')),
  (3, 1, 12, 1, datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+14 days')),
  (4, 2, 13, 1, datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+14 days')),
  (5, 2, 14, 1, datetime(date('now', 'start of year'), '+14 days'), datetime(date('now', 'start of year'), '+14 days'));

INSERT INTO C_Disciplina (Pk_Disciplina, Nome) VALUES
  (1, 'Cidadania e Profissionalidade'),
  (2, 'Linguagem e Comunicação'),
  (3, 'Matemática para a Vida'),
  (4, 'Formação Tecnológica');

INSERT INTO C_Modulo (Pk_Modulo, Fk_Disciplina, Nome) VALUES
  (1, 1, 'CP - Nível Secundário'),
  (2, 2, 'LC - Nível Secundário'),
  (3, 3, 'MV - Nível Secundário'),
  (4, 4, 'UFCD 0754 - Processador de texto');

INSERT INTO M_ModuloTurma (Pk_ModuloTurma, Fk_Turma, Fk_Modulo) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 1, 3);

INSERT INTO M_ModuloUfcdTurma (Pk_ModuloUfcdTurma, Fk_Turma, Fk_Modulo) VALUES
  (1, 2, 4);

INSERT INTO M_ProfessorUfcd (Pk_ProfessorUfcd, Fk_ModuloUfcdTurma, Fk_Professor) VALUES
  (1, 1, 2);

INSERT INTO M_ProfessorModulo (Pk_ProfessorModulo, Fk_ModuloTurma, Fk_Professor) VALUES
  (1, 1, 2),
  (2, 2, 1),
  (3, 3, 3);

INSERT INTO S_Sumario (Pk_Sumario, Fk_Turma, Fk_Modulo, Fk_Professor, Fk_Disciplina, Data, HoraInicio, HoraFim, TipoModulo) VALUES
  (1, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+21 days'), '19:00', '22:00', 'Escolar'),
  (2, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+37 days'), '19:00', '22:00', 'Escolar'),
  (3, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+53 days'), '19:00', '22:00', 'Escolar'),
  (4, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+85 days'), '19:00', '22:00', 'Escolar'),
  (5, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+101 days'), '19:00', '22:00', 'Escolar'),
  (6, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+133 days'), '19:00', '22:00', 'Escolar'),
  (7, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+149 days'), '19:00', '22:00', 'Escolar'),
  (8, 1, 1, 2, 1, datetime(date('now', 'start of year'), '+165 days'), '19:00', '22:00', 'Escolar'),
  (9, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+21 days'), '19:00', '22:00', 'Escolar'),
  (10, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+38 days'), '19:00', '22:00', 'Escolar'),
  (11, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+72 days'), '19:00', '22:00', 'Escolar'),
  (12, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+106 days'), '19:00', '22:00', 'Escolar'),
  (13, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+123 days'), '19:00', '22:00', 'Escolar'),
  (14, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+140 days'), '19:00', '22:00', 'Escolar'),
  (15, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+157 days'), '19:00', '22:00', 'Escolar'),
  (16, 1, 2, 1, 2, datetime(date('now', 'start of year'), '+191 days'), '19:00', '22:00', 'Escolar'),
  (17, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+21 days'), '19:00', '22:00', 'Escolar'),
  (18, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+39 days'), '19:00', '22:00', 'Escolar'),
  (19, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+57 days'), '19:00', '22:00', 'Escolar'),
  (20, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+93 days'), '19:00', '22:00', 'Escolar'),
  (21, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+129 days'), '19:00', '22:00', 'Escolar'),
  (22, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+147 days'), '19:00', '22:00', 'Escolar'),
  (23, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+165 days'), '19:00', '22:00', 'Escolar'),
  (24, 1, 3, 3, 3, datetime(date('now', 'start of year'), '+183 days'), '19:00', '22:00', 'Escolar'),
  (25, 2, 1, 2, 4, datetime(date('now', 'start of year'), '+22 days'), '09:00', '12:00', 'Profissional'),
  (26, 2, 1, 2, 4, datetime(date('now', 'start of year'), '+29 days'), '09:00', '12:00', 'Profissional'),
  (27, 2, 1, 2, 4, datetime(date('now', 'start of year'), '+36 days'), '09:00', '13:00', 'Profissional');

INSERT INTO S_Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES
  (1, 10, '1:30'),
  (4, 11, '3:00'),
  (9, 12, '0:45');

INSERT INTO S_SumarioCargo (Fk_Professor, Fk_Turma, Data, HoraInicio, HoraFim) VALUES
  (2, 1, datetime(date('now', 'start of year'), '+71 days'), '18:00', '19:00'),
  (2, 1, datetime(date('now', 'start of year'), '+281 days'), '18:00', '19:30');

INSERT INTO D_Versao (Fk_Escola, Versao) VALUES
  (1, '2024.09');

