-- Os perfis que o programa conhece e o primeiro utilizador: login admin, senha admin, perfil SUPERVISOR
INSERT INTO Perfis (Nome) VALUES ('SUPERVISOR'), ('CONSULTA'), ('COORDENADOR EFA'), ('PESSOAL DOCENTE'), ('PESSOAL ADMINISTRATIVO'), ('ALUNO'), ('CONSELHO EXECUTIVO');
INSERT INTO Utilizadores (Login, Senha, Sal) VALUES ('admin', SHA2(CONCAT('0f3c9a7d2b8e4615a0c7d9e2f1b3a584', 'admin'), 256), '0f3c9a7d2b8e4615a0c7d9e2f1b3a584');
INSERT INTO UtilizadoresPerfis (FK_Utilizador, FK_Perfil) SELECT u.Id, p.Id FROM Utilizadores u, Perfis p WHERE u.Login = 'admin' AND p.Nome = 'SUPERVISOR';
INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) SELECT Id, 'Administrador' FROM Utilizadores WHERE Login = 'admin';
