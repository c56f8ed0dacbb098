-- Currículos: os cursos (referenciais) pelo código de referência e tipo/nível, com as suas UFCD, e os cursos MISI
-- pelo código (990101 e 990102: os cursos EFA escolares de nível secundário e básico)
ALTER TABLE Cursos_Ufcd ADD COLUMN IF NOT EXISTS Horas INT NOT NULL DEFAULT 0;
CREATE TABLE IF NOT EXISTS CursosReferenciais (Pk_CursoReferencial INT AUTO_INCREMENT PRIMARY KEY, CodigoReferencia INT NOT NULL, Nivel INT NOT NULL, Referencial VARCHAR(255));
CREATE TABLE IF NOT EXISTS CursosReferenciaisUfcd (Pk_CursoReferencialUfcd INT AUTO_INCREMENT PRIMARY KEY, Fk_CursoReferencial INT NOT NULL, Fk_CursoUfcd INT NOT NULL);
CREATE TABLE IF NOT EXISTS CursosMISI (CodigoMISI INT PRIMARY KEY, Descricao VARCHAR(255));
-- Dados de partida
UPDATE Cursos_Ufcd SET Horas = 25 WHERE Pk_CursoUfcd IN (1, 2) AND Horas = 0;
INSERT IGNORE INTO Cursos_Ufcd (Pk_CursoUfcd, CodigoUFCD, Ufcd, Horas) VALUES (3, '7842', 'Técnicas de venda', 50), (4, '7843', 'Atendimento e serviço ao cliente', 25),
  (5, '0754', 'Processador de texto', 50), (6, '0755', 'Folha de cálculo', 50), (7, '0767', 'Internet - navegação', 25),
  (8, '0769', 'Arquitectura interna do computador', 25), (9, '5437', 'Comunicação interpessoal', 25), (10, '0657', 'Organização empresarial', 25),
  (11, '6452', 'Língua portuguesa - A1 (parte 1)', 25), (12, '6453', 'Língua portuguesa - A1 (parte 2)', 25), (13, '6454', 'Língua portuguesa - A2 (parte 1)', 25),
  (14, '6455', 'Língua portuguesa - A2 (parte 2)', 25), (15, '6456', 'Língua portuguesa - B1', 50), (16, '6457', 'Língua portuguesa - B2', 50),
  (17, '9812', 'Aprender com autonomia', 25);
INSERT IGNORE INTO CursosReferenciais (Pk_CursoReferencial, CodigoReferencia, Nivel, Referencial) VALUES (1, 341001, 4, 'Técnico/a Comercial'),
  (2, 341001, 3, 'Técnico/a Comercial'), (3, 481038, 4, 'Técnico/a de Informática - Instalação e Gestão de Redes'),
  (4, 341002, 2, 'Empregado/a Comercial'), (5, 481040, 2, 'Operador/a de Informática');
INSERT INTO CursosReferenciaisUfcd (Fk_CursoReferencial, Fk_CursoUfcd) VALUES (1, 3), (1, 4), (1, 9), (1, 10), (2, 3), (2, 4), (3, 5), (3, 6), (3, 7), (3, 8),
  (4, 3), (4, 4), (4, 9), (5, 5), (5, 6), (5, 7);
INSERT IGNORE INTO CursosMISI (CodigoMISI, Descricao) VALUES (990101, 'Curso EFA escolar de nível secundário'), (990102, 'Curso EFA escolar de nível básico'),
  (341100, 'EFA - Técnico/a Comercial'), (341200, 'EFA - Empregado/a Comercial'), (481100, 'EFA - Técnico/a de Informática'), (481200, 'EFA - Operador/a de Informática');
INSERT IGNORE INTO DisciplinasMISI (CodDisc, Disciplina) VALUES (5, 'Cidadania e Profissionalidade'), (6, 'Sociedade, Tecnologia e Ciência'),
  (7, 'Cultura, Língua e Comunicação'), (8, 'Língua Estrangeira'), (9, 'Portefólio Reflexivo de Aprendizagens'), (10, 'Formação Tecnológica');
