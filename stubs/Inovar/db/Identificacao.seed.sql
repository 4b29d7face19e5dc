-- Sample data of the school-management suite stand-in's Identificacao database: one school, a vocational,
-- a CEF and an adult-education (EFA) class, their students, teachers and figures. Dates follow the
-- day the database is created: the current school year (from September) and calendar year.

INSERT INTO I_IdentAluno (Pk_IdentAluno, NumeroProcesso, Nome, NFiscal, Id_TipoDocIdent, Bi, OutroDocIdent, Nascimento, Sexo, Id_Nacionalidade, Residencia, Id_Codigo_Postal, TELEFONE1, Telemovel, Email, EmailInstitucional, SubsidioNumero, NElementosAgregado, Nib, Iban, Swift_Bic) VALUES
  (1, 1001, 'Ana Beatriz Costa', '245118723', 1, '30000137', '30000137', '2008-03-14 00:00:00', 'F', 1, 'Rua do Souto, 12', 1, '253100011', '910001234', 'aluno1001@mail.example', 'a1001@escola.example', '10000007919', 3, '003500000000000000001', 'PT50003500000000000000097', 'CGDIPTPL'),
  (2, 1002, 'Bruno Miguel Fernandes', '246223851', 1, '30000274', '30000274', '2008-07-02 00:00:00', 'M', 1, 'Avenida da Liberdade, 45', 2, '253100022', '910002468', 'aluno1002@mail.example', 'a1002@escola.example', '10000015838', 4, '003500000000000000002', 'PT50003500000000000000194', 'CGDIPTPL'),
  (3, 1003, 'Carolina Sousa Pinto', '247338919', 1, '30000411', '30000411', '2008-11-23 00:00:00', 'F', 1, 'Rua Direita, 7', 3, '253100033', '910003702', 'aluno1003@mail.example', 'a1003@escola.example', '10000023757', 2, '003500000000000000003', 'PT50003500000000000000291', 'CGDIPTPL'),
  (4, 1004, 'Diogo Alves Moreira', '248441287', 1, '30000548', '30000548', '2007-12-05 00:00:00', 'M', 1, 'Travessa do Carmo, 3', 1, '253100044', '910004936', 'aluno1004@mail.example', 'a1004@escola.example', '10000031676', 3, '003500000000000000004', 'PT50003500000000000000388', 'CGDIPTPL'),
  (5, 1005, 'Eva Martins Rocha', '249556120', 1, '30000685', '30000685', '2008-05-30 00:00:00', 'F', 1, 'Largo da Oliveira, 21', 4, '253100055', '910006170', 'aluno1005@mail.example', 'a1005@escola.example', '10000039595', 4, '003500000000000000005', 'PT50003500000000000000485', 'CGDIPTPL'),
  (6, 1006, 'Filipe Gomes Teixeira', '250661345', 1, '30000822', '30000822', '2008-09-09 00:00:00', 'M', 1, 'Rua de São Vicente, 88', 2, '253100066', '910007404', 'aluno1006@mail.example', 'a1006@escola.example', '10000047514', 2, '003500000000000000006', 'PT50003500000000000000582', 'CGDIPTPL'),
  (7, 1007, 'Gabriela Lopes Cardoso', '251774562', 1, '30000959', '30000959', '2009-01-17 00:00:00', 'F', 1, 'Rua da Igreja, 4', 3, '253100077', '910008638', 'aluno1007@mail.example', 'a1007@escola.example', '10000055433', 3, '003500000000000000007', 'PT50003500000000000000679', 'CGDIPTPL'),
  (8, 1008, 'Hugo Ribeiro Nunes', '252889014', 1, '30001096', '30001096', '2008-04-26 00:00:00', 'M', 1, 'Rua Nova, 150', 1, '253100088', '910009872', 'aluno1008@mail.example', 'a1008@escola.example', '10000063352', 4, '003500000000000000008', 'PT50003500000000000000776', 'CGDIPTPL'),
  (9, 1009, 'Inês Carvalho Mendes', '253991276', 1, '30001233', '30001233', '2009-06-11 00:00:00', 'F', 1, 'Rua do Castelo, 9', 4, '253100099', '910011106', 'aluno1009@mail.example', 'a1009@escola.example', '10000071271', 2, '003500000000000000009', 'PT50003500000000000000873', 'CGDIPTPL'),
  (10, 1010, 'Joaquim Pereira Santos', '198765430', 1, '30001370', '30001370', '1981-02-08 00:00:00', 'M', 1, 'Rua Augusta, 101', 5, '253100110', '910012340', 'aluno1010@mail.example', 'a1010@escola.example', '10000079190', 3, '003500000000000000010', 'PT50003500000000000000970', 'CGDIPTPL'),
  (11, 1011, 'Luísa Marques Duarte', '199876541', 1, '30001507', '30001507', '1979-10-19 00:00:00', 'F', 1, 'Rua de Santa Catarina, 300', 6, '253100121', '910013574', 'aluno1011@mail.example', 'a1011@escola.example', '10000087109', 4, '003500000000000000011', 'PT50003500000000000001067', 'CGDIPTPL'),
  (12, 1012, 'Manuel Correia Vieira', '187654329', 1, '30001644', '30001644', '1975-08-03 00:00:00', 'M', 1, 'Calçada do Combro, 27', 5, '253100132', '910014808', 'aluno1012@mail.example', 'a1012@escola.example', '10000095028', 2, '003500000000000000012', 'PT50003500000000000001164', 'CGDIPTPL');

INSERT INTO I_Professor (Pk_Professor, Nome, NumeroContribuinte, NumID, Email, Telefone) VALUES
  (1, 'Maria Helena Araújo', '201234569', '10234567', 'maria.araujo@escola.example', '253100201'),
  (2, 'José Carlos Barbosa', '202345670', '11345678', 'jose.barbosa@escola.example', '253100202'),
  (3, 'Teresa Cristina Faria', '203456781', '12456789', 'teresa.faria@escola.example', '253100203'),
  (4, 'Rui Manuel Azevedo', '204567892', '13567890', 'rui.azevedo@escola.example', '253100204');

