-- Basico: a configuração do ensino básico que o programa lê
CREATE TABLE Configuracao (Pk_Configuracao INT AUTO_INCREMENT PRIMARY KEY, Fk_Escola INT NOT NULL, UsaSige2 TINYINT(1) NOT NULL DEFAULT 0,
  UsaSige3 TINYINT(1) NOT NULL DEFAULT 0, Sige3WebServiceURL VARCHAR(255));
INSERT INTO Configuracao (Fk_Escola, UsaSige2, UsaSige3, Sige3WebServiceURL) VALUES (1, 0, 0, '');
