-- Os nomes dos utilizadores são um só: a tabela NomesUtilizadores da base EFA (onde JCriarEditarUtilizador os escreve);
-- aqui fica uma vista dela (UserNameCache lê-a por ConexaoUtilizadores). A base EFA é actualizada antes desta.
INSERT IGNORE INTO EFA.NomesUtilizadores (FK_Utilizador, Nome) SELECT FK_Utilizador, Nome FROM NomesUtilizadores;
DROP TABLE NomesUtilizadores;
CREATE VIEW NomesUtilizadores AS SELECT FK_Utilizador, Nome FROM EFA.NomesUtilizadores;
