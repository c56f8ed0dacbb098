-- Destaques: os dois avisos (Numero 1 e 2) que o ecrã de entrada de cada aplicação mostra, por ano de modelo e aplicação
CREATE TABLE Destaques (
  Pk_Destaque INT AUTO_INCREMENT PRIMARY KEY, Ano INT NOT NULL, Aplicacao VARCHAR(50) NOT NULL, Numero INT NOT NULL,
  Titulo VARCHAR(255) NOT NULL DEFAULT '', Texto TEXT, Ativo TINYINT(1) NOT NULL DEFAULT 0, UNIQUE (Ano, Aplicacao, Numero));
