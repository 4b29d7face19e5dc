-- Sample data of the school-management suite stand-in's EFA database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures.

INSERT INTO M_Turma (Pk_Turma, Nome, Designacao, Inicio, Fim, CodigoReferenciaUFCD, Financiamento) VALUES
  (1, 'EFA Técnico Administrativo', 'EFA NS 1', '2024-10-01 00:00:00', '2025-07-15 00:00:00', 0, 1);

INSERT INTO M_Matricula (Pk_Matricula, Fk_Turma, Fk_Aluno, Fk_Situacao, Data, DataSituacao) VALUES
  (1, 1, 10, 1, '2024-10-01 00:00:00', '2024-10-01 00:00:00'),
  (2, 1, 11, 1, '2024-10-01 00:00:00', '2024-10-01 00:00:00'),
  (3, 1, 12, 1, '2024-10-01 00:00:00', '2024-10-01 00:00:00');

INSERT INTO C_Disciplina (Pk_Disciplina, Nome) VALUES
  (1, 'Cidadania e Profissionalidade'),
  (2, 'Linguagem e Comunicação'),
  (3, 'Matemática para a Vida');

INSERT INTO C_Modulo (Pk_Modulo, Fk_Disciplina, Nome) VALUES
  (1, 1, 'CP - Nível Secundário'),
  (2, 2, 'LC - Nível Secundário'),
  (3, 3, 'MV - Nível Secundário');

INSERT INTO M_ModuloTurma (Pk_ModuloTurma, Fk_Turma, Fk_Modulo) VALUES
  (1, 1, 1),
  (2, 1, 2),
  (3, 1, 3);

INSERT INTO M_ProfessorModulo (Pk_ProfessorModulo, Fk_ModuloTurma, Fk_Professor) VALUES
  (1, 1, 2),
  (2, 2, 1),
  (3, 3, 3);

INSERT INTO S_Sumario (Pk_Sumario, Fk_Turma, Fk_Modulo, Fk_Professor, Fk_Disciplina, Data, HoraInicio, HoraFim, TipoModulo) VALUES
  (1, 1, 1, 2, 1, '2024-10-07 00:00:00', '19:00', '22:00', 'Escolar'),
  (2, 1, 1, 2, 1, '2024-10-23 00:00:00', '19:00', '22:00', 'Escolar'),
  (3, 1, 1, 2, 1, '2024-11-08 00:00:00', '19:00', '22:00', 'Escolar'),
  (4, 1, 1, 2, 1, '2024-12-10 00:00:00', '19:00', '22:00', 'Escolar'),
  (5, 1, 1, 2, 1, '2024-12-26 00:00:00', '19:00', '22:00', 'Escolar'),
  (6, 1, 1, 2, 1, '2025-01-27 00:00:00', '19:00', '22:00', 'Escolar'),
  (7, 1, 1, 2, 1, '2025-02-12 00:00:00', '19:00', '22:00', 'Escolar'),
  (8, 1, 1, 2, 1, '2025-02-28 00:00:00', '19:00', '22:00', 'Escolar'),
  (9, 1, 2, 1, 2, '2024-10-07 00:00:00', '19:00', '22:00', 'Escolar'),
  (10, 1, 2, 1, 2, '2024-10-24 00:00:00', '19:00', '22:00', 'Escolar'),
  (11, 1, 2, 1, 2, '2024-11-27 00:00:00', '19:00', '22:00', 'Escolar'),
  (12, 1, 2, 1, 2, '2024-12-31 00:00:00', '19:00', '22:00', 'Escolar'),
  (13, 1, 2, 1, 2, '2025-01-17 00:00:00', '19:00', '22:00', 'Escolar'),
  (14, 1, 2, 1, 2, '2025-02-03 00:00:00', '19:00', '22:00', 'Escolar'),
  (15, 1, 2, 1, 2, '2025-02-20 00:00:00', '19:00', '22:00', 'Escolar'),
  (16, 1, 2, 1, 2, '2025-03-26 00:00:00', '19:00', '22:00', 'Escolar'),
  (17, 1, 3, 3, 3, '2024-10-07 00:00:00', '19:00', '22:00', 'Escolar'),
  (18, 1, 3, 3, 3, '2024-10-25 00:00:00', '19:00', '22:00', 'Escolar'),
  (19, 1, 3, 3, 3, '2024-11-12 00:00:00', '19:00', '22:00', 'Escolar'),
  (20, 1, 3, 3, 3, '2024-12-18 00:00:00', '19:00', '22:00', 'Escolar'),
  (21, 1, 3, 3, 3, '2025-01-23 00:00:00', '19:00', '22:00', 'Escolar'),
  (22, 1, 3, 3, 3, '2025-02-10 00:00:00', '19:00', '22:00', 'Escolar'),
  (23, 1, 3, 3, 3, '2025-02-28 00:00:00', '19:00', '22:00', 'Escolar'),
  (24, 1, 3, 3, 3, '2025-03-18 00:00:00', '19:00', '22:00', 'Escolar');

INSERT INTO S_Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES
  (1, 10, '1:30'),
  (4, 11, '3:00'),
  (9, 12, '0:45');

INSERT INTO S_SumarioCargo (Fk_Professor, Fk_Turma, Data, HoraInicio, HoraFim) VALUES
  (2, 1, '2024-11-12 00:00:00', '18:00', '19:00'),
  (2, 1, '2025-02-11 00:00:00', '18:00', '19:30');

INSERT INTO D_Versao (Fk_Escola, Versao) VALUES
  (1, '2024.09');

