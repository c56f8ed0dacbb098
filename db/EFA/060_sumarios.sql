-- Sumários: número, texto, professor, turma e área de cada sumário (os sumários por área não têm módulo),
-- a falta justificada, o n.º de ordem na turma, os anexos e os sumários apagados
ALTER TABLE Sumario ADD COLUMN IF NOT EXISTS NumSumario INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Sumario TEXT,
  ADD COLUMN IF NOT EXISTS Fk_Professor INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS NomeProfessor VARCHAR(100) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Fk_Disciplina INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS Fk_Turma INT NOT NULL DEFAULT 0;
ALTER TABLE Ausencia ADD COLUMN IF NOT EXISTS Justificada TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE Matricula ADD COLUMN IF NOT EXISTS NumOrdem INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS DocumentoSumario (Pk_DocumentoSumario INT AUTO_INCREMENT PRIMARY KEY, Fk_Sumario INT NOT NULL, NomeFicheiro VARCHAR(255),
  Descricao VARCHAR(255) NOT NULL DEFAULT '', Documento LONGBLOB);
CREATE TABLE IF NOT EXISTS SumarioApagado (Pk_SumarioApagado INT AUTO_INCREMENT PRIMARY KEY, Fk_Sumario INT NOT NULL, Data DATE, HoraInicio VARCHAR(5),
  HoraFim VARCHAR(5), Sumario TEXT, Utilizador VARCHAR(256), Motivo VARCHAR(255), Apagado DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP);
