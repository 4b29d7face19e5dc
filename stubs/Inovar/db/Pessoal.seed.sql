-- Sample data of the school-management suite stand-in's Pessoal database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO CategoriaProfissional (Pk_CategoriaProfissional, Categoria) VALUES
  (1, 'Professor'),
  (2, 'Técnico Superior');

INSERT INTO Pessoal (Pk_Pessoal, Numproc, Nome, Cf, NumeroIdentificacao, Docente, Id_Categoria, Morada, Id_CodPostal, Email, Telemovel, Deleted) VALUES
  (1, 101, 'Maria Helena Araújo', 201234569, '10234567', 'S', 1, 'Rua dos Chãos, 30', 1, 'maria.araujo@escola.example', '953100201', 0),
  (2, 102, 'José Carlos Barbosa', 202345670, '11345678', 'S', 1, 'Rua do Anjo, 14', 2, 'jose.barbosa@escola.example', '953100202', 0),
  (3, 103, 'Teresa Cristina Faria', 203456781, '12456789', 'S', 1, 'Avenida Central, 55', 3, 'teresa.faria@escola.example', '953100203', 0),
  (4, 104, 'Rui Manuel Azevedo', 204567892, '13567890', 'S', 1, 'Rua de Camões, 8', 4, 'rui.azevedo@escola.example', '953100204', 0);

-- One salary record a month for 24 months from September of last year.
WITH RECURSIVE M(k) AS (SELECT 0 UNION ALL SELECT k + 1 FROM M WHERE k < 23), C(k, d) AS (SELECT k, date('now', 'start of year', '-1 year', '+8 months', '+' || k || ' months') FROM M)
INSERT INTO Vencimento (Fk_Pessoal, Ano, Mes, Rubrica, NumeroFolha, ClassificacaoEcon, Nome, Indice, VencimentoBase, TotalAbonos, TotalDescontos, TotalReceber, Observacoes, Actividade, FonteFinanciamento, HorasSemanais, SubsidioDia, DiasUteis, TotalSubsidio, TaxaDesconto)
SELECT p.Pk_Pessoal, CAST(strftime('%Y', C.d) AS INTEGER), CAST(strftime('%m', C.d) AS INTEGER), 111, 'FV' || strftime('%Y/%m', C.d) || '-' || p.Numproc, '01.01.03', p.Nome, 167 + 20 * p.Pk_Pessoal, 1650 + 180 * p.Pk_Pessoal, 1650 + 180 * p.Pk_Pessoal + CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 126 END, ROUND((1650 + 180 * p.Pk_Pessoal) * 0.23, 2), 1650 + 180 * p.Pk_Pessoal + CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 126 END - ROUND((1650 + 180 * p.Pk_Pessoal) * 0.23, 2), '', '111', 111, 22, 6, CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 21 END, CASE WHEN CAST(strftime('%m', C.d) AS INTEGER) = 8 THEN 0 ELSE 126 END, 11
FROM Pessoal p, C ORDER BY p.Pk_Pessoal, C.k;

INSERT INTO VencimentoAbono (Fk_Vencimento, Nome_Abono, Valor_Abono)
SELECT Pk_Vencimento, 'Vencimento base', VencimentoBase FROM Vencimento UNION ALL
SELECT Pk_Vencimento, 'Subsídio de refeição', TotalSubsidio FROM Vencimento WHERE TotalSubsidio <> 0;

INSERT INTO VencimentoDesconto (Fk_Vencimento, Abreviatura_Desconto, Valor_Desconto)
SELECT Pk_Vencimento, 'CGA', ROUND(VencimentoBase * 0.11, 2) FROM Vencimento UNION ALL
SELECT Pk_Vencimento, 'IRS', ROUND(VencimentoBase * 0.12, 2) FROM Vencimento;

