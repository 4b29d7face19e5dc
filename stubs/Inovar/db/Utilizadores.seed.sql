-- Sample data for the users stand-in database: the FSE application and its profiles, an
-- administrator (login admin, password admin123!) and an ordinary user (login utilizador,
-- password utilizador1).

INSERT INTO Aplicacao (PK_Aplicacao, Nome, Codigo) VALUES (1, 'Fundo Social Europeu', 'FSE');
INSERT INTO Aplicacao (PK_Aplicacao, Nome, Codigo) VALUES (2, 'Alunos', 'ALUNOS');

INSERT INTO PerfilDaAplicacao (PK_PerfilDaAplicacao, Nome, FK_Aplicacao) VALUES
    (1, 'Supervisor', 1),
    (2, 'Pessoal Administrativo', 1),
    (3, 'Administrativo', 1),
    (4, 'Utilizadores Financeiros', 1),
    (5, 'Gestor Modulo Financeiro', 1),
    (6, 'Supervisor', 2);

INSERT INTO Utilizador (PK_Utilizador, Login, SaltedHash, Email, PodeApagar, EscolaSede, Aprovado, Bloqueado, DataCriacao, DataAlteracaoPassword) VALUES
    (1, 'admin', 'sha1:64000:18:xGYOFu+EfFWSvM4YnjTg1GKK6XHHBi5b:COVoOOtvW4XFzMCLrlEmy+5W', 'admin@escola.example', 0, 1, 1, 0, date('now'), date('now')),
    (2, 'utilizador', 'sha1:64000:18:zI3LzVw+V3mcfunWZjjRa+vp5UofDEXr:Ozp4PmT1bI+ovld94y9V3Nu7', 'utilizador@escola.example', 1, 1, 1, 0, date('now'), date('now'));

INSERT INTO NomesUtilizadores (FK_Utilizador, Nome, CreatedOn, CreatedBy) VALUES
    (1, 'Administrador', date('now'), 'admin'),
    (2, 'Utilizador de exemplo', date('now'), 'admin');

INSERT INTO UtilizadorNoPerfil (FK_Utilizador, FK_PerfilDaAplicacao, PodeApagar) VALUES
    (1, 1, 0),
    (1, 6, 0),
    (2, 2, 1);
