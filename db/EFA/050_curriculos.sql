-- Currículos: os percursos (cursos) com as suas unidades escolares (CursoModulo, Opcional = unidade opcional)
-- e as UFCD dos percursos PPT/PFOL/AFCB (CursoUfcd, Fk_Ufcd = MISI.Cursos_Ufcd), o nível do curso da turma
-- e o período (Inicio, Fim, Activo) de cada professor num módulo
ALTER TABLE Curso ADD COLUMN IF NOT EXISTS Opcoes INT NOT NULL DEFAULT 0;
ALTER TABLE Modulo ADD COLUMN IF NOT EXISTS Horas INT NOT NULL DEFAULT 0;
ALTER TABLE Turma ADD COLUMN IF NOT EXISTS Nivel INT NOT NULL DEFAULT 0;
ALTER TABLE ProfessorModulo ADD COLUMN IF NOT EXISTS Inicio DATE NULL, ADD COLUMN IF NOT EXISTS Fim DATE NULL, ADD COLUMN IF NOT EXISTS Activo TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE ProfessorUfcd ADD COLUMN IF NOT EXISTS Inicio DATE NULL, ADD COLUMN IF NOT EXISTS Fim DATE NULL, ADD COLUMN IF NOT EXISTS Activo TINYINT(1) NOT NULL DEFAULT 1;
CREATE TABLE IF NOT EXISTS CursoModulo (Pk_CursoModulo INT AUTO_INCREMENT PRIMARY KEY, Fk_Curso INT NOT NULL, Fk_Modulo INT NOT NULL, Opcional TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE IF NOT EXISTS CursoUfcd (Pk_CursoUfcd INT AUTO_INCREMENT PRIMARY KEY, Fk_Curso INT NOT NULL, Fk_Ufcd INT NOT NULL);
-- Dados de partida: os percursos (os números que o programa conhece: 1 e 2 sem língua estrangeira; 7 e 9 de nível 2
-- e 11, 14 e 16 de níveis 3/4/5 pedem o código do curso), as áreas (13 e 14 são o PRA) e as unidades de cada percurso
INSERT IGNORE INTO Curso (Pk_Curso, Designacao, Profissional, Niveis, Opcoes) VALUES (1, 'B1', 0, '1', 0), (2, 'B1+B2 - Dupla Certificação', 1, '1 2', 0),
  (3, 'B2', 0, '2', 0), (4, 'B2+B3', 0, '2 3', 0), (5, 'B3', 0, '3', 0), (6, 'S3 - Tipo A', 0, '4', 2), (7, 'B2 - Dupla Certificação', 1, '2', 0),
  (8, 'S3 - Tipo B', 0, '4', 0), (9, 'B3 - Dupla Certificação', 1, '2', 0), (10, 'S3 - Tipo C', 0, '4', 0), (11, 'S3 - Dupla Certificação', 1, '4', 0),
  (12, 'Formação de Base', 0, '1 2', 0), (13, 'S - Escolar', 0, '4', 0), (14, 'S - Dupla Certificação Tipo A', 1, '4', 0),
  (15, 'S - Dupla Certificação Tipo B', 1, '4', 0), (16, 'S - Dupla Certificação Tipo C', 1, '4', 0), (17, 'FM', 0, '', 0), (18, 'PPT - A1', 0, '', 0),
  (19, 'PPT - A2', 0, '', 0), (20, 'PPT - B1', 0, '', 0), (21, 'PPT - B2', 0, '', 0), (22, 'A1+2 - PFOL', 0, '', 0), (23, 'B1+2 - PFOL', 0, '', 0), (24, 'AFCB', 0, '', 0);
INSERT IGNORE INTO Disciplina (Pk_Disciplina, Designacao) VALUES (1, 'Cidadania e Empregabilidade'), (2, 'Linguagem e Comunicação'),
  (3, 'Matemática para a Vida'), (4, 'Tecnologias de Informação e Comunicação'), (5, 'Cidadania e Profissionalidade'),
  (6, 'Sociedade, Tecnologia e Ciência'), (7, 'Cultura, Língua e Comunicação'), (8, 'Língua Estrangeira'),
  (13, 'Portefólio Reflexivo de Aprendizagens'), (14, 'Portefólio Reflexivo de Aprendizagens (Secundário)');
INSERT IGNORE INTO Modulo (Pk_Modulo, Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES
  (1, 1, 'Cidadania e empregabilidade - B1', 'CE_B1_A', 50), (2, 2, 'Linguagem e comunicação - B1', 'LC_B1_A', 50),
  (3, 3, 'Matemática para a vida - B1', 'MV_B1_A', 50), (4, 4, 'Tecnologias de informação e comunicação - B1', 'TIC_B1_A', 50),
  (5, 13, 'Portefólio reflexivo de aprendizagens - B1', 'PRA_B1', 10),
  (6, 1, 'Cidadania e empregabilidade - B2', 'CE_B2_A', 50), (7, 2, 'Linguagem e comunicação - B2', 'LC_B2_A', 50),
  (8, 2, 'Língua estrangeira - B2 (A)', 'LC_B2_LE_A', 50), (9, 2, 'Língua estrangeira - B2 (B)', 'LC_B2_LE_B', 50),
  (10, 3, 'Matemática para a vida - B2', 'MV_B2_A', 50), (11, 4, 'Tecnologias de informação e comunicação - B2', 'TIC_B2_A', 50),
  (12, 13, 'Portefólio reflexivo de aprendizagens - B2', 'PRA_B2', 10),
  (13, 1, 'Cidadania e empregabilidade - B3', 'CE_B3_A', 50), (14, 2, 'Linguagem e comunicação - B3', 'LC_B3_A', 50),
  (15, 2, 'Língua estrangeira - B3 (A)', 'LC_B3_LE_A', 50), (16, 2, 'Língua estrangeira - B3 (B)', 'LC_B3_LE_B', 50),
  (17, 3, 'Matemática para a vida - B3', 'MV_B3_A', 50), (18, 4, 'Tecnologias de informação e comunicação - B3', 'TIC_B3_A', 50),
  (19, 13, 'Portefólio reflexivo de aprendizagens - B3', 'PRA_B3', 10),
  (20, 5, 'Direitos e deveres', 'CP_1', 50), (21, 5, 'Processos identitários', 'CP_2', 50), (22, 5, 'Deontologia e princípios éticos', 'CP_3', 50),
  (23, 6, 'Equipamentos e sistemas técnicos', 'STC_5', 50), (24, 6, 'Tecnologias, ambiente e sustentabilidade', 'STC_6', 50),
  (25, 6, 'Saberes fundamentais', 'STC_7', 50), (26, 7, 'Cultura, comunicação e média', 'CLC_5', 50),
  (27, 7, 'Culturas de urbanismo e mobilidade', 'CLC_6', 50), (28, 7, 'Fundamentos de cultura, língua e comunicação', 'CLC_7', 50),
  (29, 8, 'Língua estrangeira - iniciação', 'LE_1', 50), (30, 14, 'Portefólio reflexivo de aprendizagens - secundário', 'PRA_S', 10);
INSERT INTO CursoModulo (Fk_Curso, Fk_Modulo, Opcional) VALUES (1, 1, 0), (1, 2, 0), (1, 3, 0), (1, 4, 0), (1, 5, 0),
  (2, 1, 0), (2, 2, 0), (2, 3, 0), (2, 4, 0), (2, 6, 0), (2, 7, 0), (2, 10, 0), (2, 11, 0),
  (3, 6, 0), (3, 7, 0), (3, 8, 0), (3, 9, 0), (3, 10, 0), (3, 11, 0), (3, 12, 0),
  (4, 6, 0), (4, 7, 0), (4, 8, 0), (4, 10, 0), (4, 11, 0), (4, 13, 0), (4, 14, 0), (4, 15, 0), (4, 17, 0), (4, 18, 0), (4, 19, 0),
  (5, 13, 0), (5, 14, 0), (5, 15, 0), (5, 16, 0), (5, 17, 0), (5, 18, 0), (5, 19, 0),
  (6, 20, 0), (6, 21, 0), (6, 23, 0), (6, 24, 0), (6, 26, 0), (6, 27, 0), (6, 29, 0), (6, 30, 0), (6, 22, 1), (6, 25, 1), (6, 28, 1),
  (7, 6, 0), (7, 7, 0), (7, 10, 0), (7, 11, 0), (9, 13, 0), (9, 14, 0), (9, 17, 0), (9, 18, 0),
  (11, 20, 0), (11, 23, 0), (11, 26, 0), (14, 20, 0), (14, 21, 0), (14, 23, 0), (14, 24, 0), (14, 26, 0), (14, 27, 0),
  (16, 20, 0), (16, 23, 0), (16, 26, 0), (16, 29, 0);
INSERT INTO CursoUfcd (Fk_Curso, Fk_Ufcd) VALUES (18, 11), (18, 12), (19, 13), (19, 14), (20, 15), (21, 16), (22, 11), (22, 13), (23, 15), (23, 16), (24, 17);
