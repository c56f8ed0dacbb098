-- As escolas do Ministério pelo código (DadosEscola: Enter no código da escola); Acores = 1 para as da Região Autónoma dos Açores
CREATE TABLE Escolas_Misi (Pk_EscolaMISI INT AUTO_INCREMENT PRIMARY KEY, CodigoEscola VARCHAR(20) NOT NULL, Nome VARCHAR(255) NOT NULL,
  TipoEnsino INT NOT NULL DEFAULT 0, Acores TINYINT(1) NOT NULL DEFAULT 0);
INSERT INTO Escolas_Misi (Pk_EscolaMISI, CodigoEscola, Nome, TipoEnsino, Acores) VALUES (1, '400000', 'Escola Secundária de Exemplo', 3, 0),
  (2, '401500', 'Escola Básica e Secundária do Vale', 2, 0), (3, '4501', 'Escola Básica e Secundária da Ilha', 2, 1);
