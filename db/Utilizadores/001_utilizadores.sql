-- Utilizadores: os utilizadores do programa (Senha = SHA-256 em hexadecimal de Sal seguido da senha), os perfis (roles) e os nomes
CREATE TABLE Utilizadores (Id INT AUTO_INCREMENT PRIMARY KEY, Login VARCHAR(256) NOT NULL UNIQUE, Email VARCHAR(256) NOT NULL DEFAULT '',
  Senha CHAR(64) NOT NULL, Sal CHAR(32) NOT NULL, Criado DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP);
CREATE TABLE Perfis (Id INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(256) NOT NULL UNIQUE);
CREATE TABLE UtilizadoresPerfis (FK_Utilizador INT NOT NULL REFERENCES Utilizadores (Id), FK_Perfil INT NOT NULL REFERENCES Perfis (Id),
  PRIMARY KEY (FK_Utilizador, FK_Perfil));
CREATE TABLE NomesUtilizadores (FK_Utilizador INT NOT NULL PRIMARY KEY, Nome VARCHAR(256) NOT NULL);
