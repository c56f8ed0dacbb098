-- As actualizações do SIGE (JActualizaTurmasSige): a operação, a escola e a abreviatura enviada
CREATE TABLE IF NOT EXISTS LogSige (Pk_LogSige INT AUTO_INCREMENT PRIMARY KEY, Data DATETIME NOT NULL, Fk_Escola INT NOT NULL, AnoLectivo INT NOT NULL,
  Operacao VARCHAR(50) NOT NULL, Fk_EscolaAgrupamento INT NOT NULL DEFAULT 0, Dados VARCHAR(255) NOT NULL DEFAULT '', Utilizador VARCHAR(100), IP VARCHAR(50));
