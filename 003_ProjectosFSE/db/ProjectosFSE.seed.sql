-- Sample data for trying the jobs on a new FSE database: one active project of each measure for the
-- current year (the EP, CEF and Vocacional ones for the school year, September to August, as their
-- synchronisation splits them at the turn of the calendar year), each with its first MEFF, its twelve
-- months and every cost heading in use.

INSERT INTO Projecto (Fk_Medida, Numero, DataInicio, DataFim, Activo, PercentagemFSE, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy,
  AlimentacaoEspecie, AlojamentoEspecie, TransporteEspecie, NumAlunosProjecto, NumTotalAlunosProjecto, NumTurmasProjecto,
  NumTotalTurmasProjecto, TaxaImputacao, NumeroMesesParaVencimento, TaxaEscalaoA, TaxaEscalaoB, TaxaEscalaoC, NumPOCH,
  NumMinParaCalculos, ProjetoPT2020)
SELECT Pk_Medida,
  'FSE-' || Abreviatura || '-' || strftime('%Y', 'now'),
  CASE WHEN Pk_Medida IN (1, 2, 11) THEN date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months')
    ELSE date('now', 'start of year') END || ' 00:00:00',
  CASE WHEN Pk_Medida IN (1, 2, 11) THEN date('now', 'start of month', '-' || ((CAST(strftime('%m', 'now') AS INTEGER) + 3) % 12) || ' months', '+1 year', '-1 day')
    ELSE date('now', 'start of year', '+1 year', '-1 day') END || ' 00:00:00',
  1, 85, datetime('now'), datetime('now'), 'admin', 'admin',
  0, 0, 0, 20, 20, 1, 1, 100, 14, 163, 81.5, 0, '', 50, 1
FROM Medida ORDER BY Pk_Medida;

INSERT INTO MEFF (Fk_Projecto, Designacao, Submetido)
SELECT Pk_Projecto, '1/' || strftime('%Y', DataInicio), 0 FROM Projecto;

WITH RECURSIVE Mes(n) AS (SELECT 1 UNION ALL SELECT n + 1 FROM Mes WHERE n < 12)
INSERT INTO MesesImputacao (Fk_Projecto, NomeMes, NumeracaoMes, Bloqueado)
SELECT p.Pk_Projecto,
  CASE Mes.n WHEN 1 THEN 'Janeiro' WHEN 2 THEN 'Fevereiro' WHEN 3 THEN 'Março' WHEN 4 THEN 'Abril' WHEN 5 THEN 'Maio'
    WHEN 6 THEN 'Junho' WHEN 7 THEN 'Julho' WHEN 8 THEN 'Agosto' WHEN 9 THEN 'Setembro' WHEN 10 THEN 'Outubro'
    WHEN 11 THEN 'Novembro' ELSE 'Dezembro' END,
  Mes.n, 0
FROM Projecto p, Mes ORDER BY p.Pk_Projecto, Mes.n;

INSERT INTO ResumoMontantesRubrica (Fk_RubricaEstruturaCustos, Aprovado, Fk_Projecto, EmUso, FSE, ClassificacaoEconomica, Ano)
SELECT r.Pk_RubricaEstruturaCustos, 1000, p.Pk_Projecto, 1, 1, '', CAST(strftime('%Y', p.DataInicio) AS INTEGER)
FROM Projecto p, RubricaEstruturaCustos r ORDER BY p.Pk_Projecto, r.Pk_RubricaEstruturaCustos;

-- The years after the last known IAS take the previous year's value, as the program does when it
-- first meets a year.
WITH RECURSIVE Ano(a) AS (SELECT (SELECT MAX(Ano) FROM IAS) + 1 UNION ALL SELECT a + 1 FROM Ano WHERE a < CAST(strftime('%Y', 'now') AS INTEGER))
INSERT INTO IAS (Ano, ValorIAS, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy)
SELECT a, (SELECT ValorIAS FROM IAS ORDER BY Ano DESC LIMIT 1), datetime('now'), datetime('now'), 'admin', 'admin'
FROM Ano WHERE a <= CAST(strftime('%Y', 'now') AS INTEGER);
