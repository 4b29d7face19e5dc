-- Sample data of the school-management suite stand-in's GestRec database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO PESSOAL (NUMPROC, CF, Nome, DOCENTE, VencimentoPOPH) VALUES
  (101, 201234569, 'Maria Helena Araújo', 'S', 1),
  (102, 202345670, 'José Carlos Barbosa', 'S', 1),
  (103, 203456781, 'Teresa Cristina Faria', 'S', 1),
  (104, 204567892, 'Rui Manuel Azevedo', 'S', 1);

-- The same months in the older payroll.
WITH RECURSIVE M(k) AS (SELECT 0 UNION ALL SELECT k + 1 FROM M WHERE k < 23), C(k, d) AS (SELECT k, date('now', 'start of year', '-1 year', '+8 months', '+' || k || ' months') FROM M)
INSERT INTO Vencimentos (IDFuncionario, Ano, Mes, Nome, Indice, VencBase, TotalAbonos, TotalDescontos, TotalReceber, Observacoes, Actualizacao)
SELECT p.NUMPROC, CAST(strftime('%Y', C.d) AS INTEGER), CAST(strftime('%m', C.d) AS INTEGER), p.Nome, 167 + 20 * (p.NUMPROC - 100), 1650 + 180 * (p.NUMPROC - 100), 1650 + 180 * (p.NUMPROC - 100) + CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 126 END, ROUND((1650 + 180 * (p.NUMPROC - 100)) * 0.23, 2), 1650 + 180 * (p.NUMPROC - 100) + CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 126 END - ROUND((1650 + 180 * (p.NUMPROC - 100)) * 0.23, 2), '', 1
FROM PESSOAL p, C ORDER BY p.NUMPROC, C.k;

INSERT INTO TabelaOrcamentos (ID, Designacao, ClassificacaoEcon) VALUES
  (1, 'Vencimento base', '01.01.03'),
  (2, 'Subsídio de refeição', '01.03.05');

INSERT INTO VencimentosAbonos (IDVencimento, IDAbono, Valor)
SELECT ID, 1, VencBase FROM Vencimentos UNION ALL SELECT ID, 2, TotalAbonos - VencBase FROM Vencimentos WHERE TotalAbonos > VencBase;

INSERT INTO Descontos (ID, Desconto, TipoDesconto) VALUES
  (1, 'CGA', 1),
  (2, 'IRS', 2);

INSERT INTO VencimentosDescontos (IDVencimento, IDDesconto, ValorDesconto)
SELECT ID, 1, ROUND(VencBase * 0.11, 2) FROM Vencimentos UNION ALL SELECT ID, 2, ROUND(VencBase * 0.12, 2) FROM Vencimentos;

