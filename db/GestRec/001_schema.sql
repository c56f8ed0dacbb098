-- GestRec: o pessoal da escola (o programa lê a tabela também para ver se a base de dados existe)
CREATE TABLE Pessoal (Pk_Pessoal INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(255));
