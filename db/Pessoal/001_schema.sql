-- Pessoal: o programa só verifica que a tabela existe
CREATE TABLE Pessoal (Pk_Pessoal INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(255));
