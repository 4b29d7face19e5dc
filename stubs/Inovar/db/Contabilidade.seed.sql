-- Sample data for the accounting stand-in database. Years are counted from today's date, so the
-- economic years, folios, plans and charges are always the current ones.

INSERT INTO C_Escola (Nome_Escola, Complemento_Nome, Morada, Codigo_Postal, Localidade, Telefone, Fax, Email, Codigo_Escola, NIF)
VALUES ('Escola Secundária', 'de Vale Verde', 'Rua da Escola, 1', '4700-000', 'Vale Verde', '253000000', '253000001', 'secretaria@escola.example', '401234', '600012345');

WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 2), (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1))
INSERT INTO C_AnoEconomico (FK_Escola, Ano, Fechado) SELECT 1, Ano, CASE WHEN Ano < CAST(strftime('%Y','now') AS INTEGER) - 1 THEN 1 ELSE 0 END FROM Anos;

INSERT INTO C_MesBloqueado (Ano, Mes, BloqueadoFSE) VALUES (CAST(strftime('%Y','now') AS INTEGER) - 2, 12, 1);

WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1)),
     Folios(Nome, FF, FSE) AS (VALUES ('FSE - Fundo Social Europeu', '311', 1), ('Orçamento de Estado', '111', 0), ('Receitas Próprias', '123', 0))
INSERT INTO C_Folio (Ano, Nome_Folio, Numero_FonteFinanc, Usa_FSE) SELECT Ano, Nome, FF, FSE FROM Anos CROSS JOIN Folios ORDER BY Ano, FSE DESC;

WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1)),
     Centros(Nome) AS (VALUES ('Ensino Profissional'), ('Ação Social Escolar'), ('Serviços Administrativos'))
INSERT INTO C_CentroCustos (FK_Escola, Ano, Nome_CentroCustos) SELECT 1, Ano, Nome FROM Anos CROSS JOIN Centros;

WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1)),
     Classif(Codigo, Parte, Descricao) AS (VALUES
        ('02.01.21', '02.01', 'Aquisição de bens - Outros bens'),
        ('02.02.10B', '02.02', 'Aquisição de serviços - Transportes'),
        ('02.02.25B', '02.02', 'Aquisição de serviços - Outros serviços'),
        ('04.08.02B', '04.08', 'Transferências correntes - Famílias'))
INSERT INTO C_ClassificacaoEconomica (FK_Escola, Ano, Classificacao_Economica, Classif_1Parte, Classif_Descricao, ParaOrcamento)
SELECT 1, Ano, Codigo, Parte, Descricao, 1 FROM Anos CROSS JOIN Classif;

INSERT INTO C_TipoPagamento (Forma_Pagamento) VALUES ('Transferência bancária'), ('Cheque'), ('Numerário');

INSERT INTO C_Fornecedor (Codigo_Fornecedor, Nome_Fornecedor, NIF_Fornecedor, Morada_Fornecedor, Localidade_Fornecedor, NIB_Fornecedor, IBAN_Fornecedor, SWIFT_Fornecedor, Tipo_Fornecedor, Especie) VALUES
    ('ALU', 'Alunos (Fundo Social Europeu)', '', '', '', '', '', '', 'A', 0),
    ('CANT', 'Cantina Escolar (em espécie)', '600012345', 'Rua da Escola, 1', 'Vale Verde', '003500000000000000000', 'PT50003500000000000000000', 'CGDIPTPL', 'C', 1),
    ('F001', 'Papelaria Central, Lda.', '501000001', 'Avenida Central, 10', 'Vale Verde', '001000000000000000000', 'PT50001000000000000000000', 'BCOMPTPL', 'C', 0),
    ('F002', 'Transportes Vale Verde, S.A.', '502000002', 'Rua do Terminal, 5', 'Vale Verde', '003300000000000000000', 'PT50003300000000000000000', 'BCOMPTPL', 'C', 0);

-- Charges of the current year: two paid, two unpaid.
INSERT INTO M_Encargo (Ano, Numero_RDF, Data_RDF, Data_Fatura, Numero_Fatura, Numero_Requisicao, Numero_FolhaCofre, Data_Pagamento, FK_TipoPagamento, FK_Folio, FK_CentroCustos, Classificacao_Economica, Valor_TotalComIva, TipoDocumentoFSE, FK_Fornecedor, FK_PessoalFornecedor, FK_AlunoFornecedor, Descricao)
SELECT CAST(strftime('%Y','now') AS INTEGER), 1, date('now','start of year','+14 days'), date('now','start of year','+10 days'), 'FT A/118', 1, 1, date('now','start of year','+30 days'), 1,
       (SELECT PK_Folio FROM C_Folio WHERE Ano = CAST(strftime('%Y','now') AS INTEGER) AND Usa_FSE = 1), 0, '02.01.21', 245.60, 0, 3, 0, 0, 'Material escolar'
UNION ALL
SELECT CAST(strftime('%Y','now') AS INTEGER), 2, date('now','start of year','+20 days'), date('now','start of year','+18 days'), 'FR 77', 2, 2, date('now','start of year','+35 days'), 2,
       (SELECT PK_Folio FROM C_Folio WHERE Ano = CAST(strftime('%Y','now') AS INTEGER) AND Usa_FSE = 1), 0, '02.02.10B', 1320.00, 0, 4, 0, 0, 'Passes escolares'
UNION ALL
SELECT CAST(strftime('%Y','now') AS INTEGER), 3, date('now','start of year','+40 days'), date('now','start of year','+38 days'), 'FT A/131', 3, 0, NULL, 0,
       (SELECT PK_Folio FROM C_Folio WHERE Ano = CAST(strftime('%Y','now') AS INTEGER) AND Usa_FSE = 1), 0, '02.01.21', 89.90, 0, 3, 0, 0, 'Consumíveis de informática'
UNION ALL
SELECT CAST(strftime('%Y','now') AS INTEGER), 4, date('now','start of year','+45 days'), date('now','start of year','+45 days'), '', 4, 0, NULL, 0,
       (SELECT PK_Folio FROM C_Folio WHERE Ano = CAST(strftime('%Y','now') AS INTEGER) AND Usa_FSE = 0 AND Numero_FonteFinanc = '111'), 0, '02.02.25B', 410.00, 0, 2, 0, 0, 'Refeições (em espécie)';

INSERT INTO M_EncargoLinha (FK_Encargo, Quantidade, NomeProduto, PrecoSIva, Iva)
SELECT PK_Encargo, 1, Descricao, ROUND(Valor_TotalComIva / 1.23, 2), ROUND(Valor_TotalComIva - Valor_TotalComIva / 1.23, 2) FROM M_Encargo;

-- Analytic plan for the previous, current and next school years.
WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1)),
     Plano(Conta, Grau, Descricao, TipoCusto, TipoEnsino, IdEscola, IdNivel, CustoIndireto, ContaRefletida) AS (VALUES
        ('91', 1, 'Ensino', 0, 0, 0, 0, 0, ''),
        ('9101', 2, 'Ensino Secundário', 0, 0, 0, 3, 0, ''),
        ('910101', 3, 'Escola Sede', 0, 0, 1, 3, 0, ''),
        ('91010101', 4, 'Cursos Profissionais', 0, 2, 1, 3, 0, ''),
        ('910101011', 5, 'Custos com pessoal', 1, 2, 1, 3, 0, '6321'),
        ('910101013', 5, 'Custos diretos POC', 3, 2, 1, 3, 0, '6221'),
        ('91010102', 4, 'Ensino Regular', 0, 1, 1, 3, 0, ''),
        ('910101021', 5, 'Custos com pessoal', 1, 1, 1, 3, 0, '6321'),
        ('910101023', 5, 'Custos diretos POC', 3, 1, 1, 3, 0, '6221'),
        ('9102', 2, 'Ensino Básico', 0, 0, 0, 2, 0, ''),
        ('910201', 3, 'Escola Sede', 0, 0, 1, 2, 0, ''),
        ('91020101', 4, 'Ensino Regular', 0, 1, 1, 2, 0, ''),
        ('910201013', 5, 'Custos diretos POC', 3, 1, 1, 2, 0, '6221'),
        ('95', 1, 'Serviços de apoio', 0, 0, 0, 0, 0, ''),
        ('9501', 2, 'Apoio educativo', 0, 0, 0, 0, 0, ''),
        ('950101', 3, 'Escola Sede', 0, 0, 1, 0, 0, ''),
        ('95010101', 4, 'Apoios e complementos educativos', 0, 5, 1, 0, 0, ''),
        ('950101013', 5, 'Custos diretos POC', 3, 5, 1, 0, 0, '6229'),
        ('950101014', 5, 'Custos gerais sem turma', 4, 5, 1, 0, 1, '6229'))
INSERT INTO C_PlanoAnalitico (FK_Escola, AnoLetivo, Conta, Grau, Descricao, TipoCusto, TipoEnsino, IdEscola, IdNivel, CustoIndireto, ContaRefletida)
SELECT 1, Ano, Conta, Grau, Descricao, TipoCusto, TipoEnsino, IdEscola, IdNivel, CustoIndireto, ContaRefletida FROM Anos CROSS JOIN Plano;

WITH Anos(Ano) AS (VALUES (CAST(strftime('%Y','now') AS INTEGER) - 1), (CAST(strftime('%Y','now') AS INTEGER)), (CAST(strftime('%Y','now') AS INTEGER) + 1)),
     Turmas(TipoEnsino, IdNivel, IdTurma, NomeTurma, IdAnoEscolar, NumAlunos) AS (VALUES
        (2, 3, 1, '10.º TIS', 10, 22), (2, 3, 2, '11.º TGEI', 11, 19), (1, 3, 3, '12.º A', 12, 26), (1, 2, 4, '9.º B', 9, 24)),
     Disciplinas(IdDisciplina, NomeDisciplina) AS (VALUES (1, 'Português'), (2, 'Matemática'), (3, 'Tecnologias de Informação e Comunicação'))
INSERT INTO C_TurmaDisciplina (AnoLetivo, TipoEnsino, IdEscola, IdNivel, IdTurma, NomeTurma, IdAnoEscolar, IdDisciplina, NomeDisciplina, NumAlunos)
SELECT Ano, TipoEnsino, 1, IdNivel, IdTurma, NomeTurma, IdAnoEscolar, IdDisciplina, NomeDisciplina, NumAlunos FROM Anos CROSS JOIN Turmas CROSS JOIN Disciplinas;
