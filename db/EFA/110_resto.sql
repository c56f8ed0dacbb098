-- Os docentes acrescentados ao programa (MenuDiversosDocentes): o professor (IDENT) e o seu processo
CREATE TABLE IF NOT EXISTS Docente (Pk_Docente INT AUTO_INCREMENT PRIMARY KEY, Fk_Professor INT NOT NULL, Processo INT NOT NULL DEFAULT 0);
