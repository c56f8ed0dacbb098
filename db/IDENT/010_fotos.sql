-- As fotografias dos alunos (ImagensService.DaFotoAluno, DBFileResourceHandle)
CREATE TABLE FotosAlunos (Fk_IdentAluno INT NOT NULL PRIMARY KEY, Foto LONGBLOB NULL);
