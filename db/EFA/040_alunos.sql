-- Alunos: a data de conclusão do curso (na matrícula), a certificação das linhas da matrícula (Data = data da
-- certificação, vazia = por certificar), as horas dos módulos e o registo dos acessos a dados pessoais (RGPD).
ALTER TABLE Matricula ADD COLUMN IF NOT EXISTS DataFinalizacaoDeCurso DATE NULL;
ALTER TABLE LinhaMatricula ADD COLUMN IF NOT EXISTS AvaliacaoDescritiva TEXT NULL;
ALTER TABLE LinhaMatriculaUfcd ADD COLUMN IF NOT EXISTS AvaliacaoDescritiva TEXT NULL;
ALTER TABLE Modulo ADD COLUMN IF NOT EXISTS Horas INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS RGPD_Log (Pk_RGPD_Log INT AUTO_INCREMENT PRIMARY KEY, Data DATETIME NOT NULL, IP VARCHAR(50), Modulo VARCHAR(50),
  Vista VARCHAR(100), Utilizador VARCHAR(255), Login VARCHAR(255), IdUtilizador INT NOT NULL DEFAULT 0, Detalhes TEXT);
CREATE TABLE IF NOT EXISTS RGPD_Log_Entidade (Pk_RGPD_Log_Entidade INT AUTO_INCREMENT PRIMARY KEY, Fk_RGPD_Log INT NOT NULL,
  Nome VARCHAR(255), NIF VARCHAR(20), NumID VARCHAR(50), IdEntidade INT NOT NULL DEFAULT 0, Tipo INT NOT NULL DEFAULT 0);
