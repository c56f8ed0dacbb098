-- Alunos: os tipos de documento de identificação e as horas das UFCD
CREATE TABLE IF NOT EXISTS TipoDocIdent (PKTipoIdent INT PRIMARY KEY, TipoIdent VARCHAR(100));
INSERT IGNORE INTO TipoDocIdent VALUES (1, 'Bilhete de Identidade / Cartão de Cidadão'), (2, 'Cédula Pessoal'), (3, 'Passaporte'),
  (4, 'Autorização de Residência'), (5, 'Outro');
ALTER TABLE Cursos_Ufcd ADD COLUMN IF NOT EXISTS Horas INT NOT NULL DEFAULT 0;
UPDATE Cursos_Ufcd SET Horas = 25 WHERE Horas = 0;
