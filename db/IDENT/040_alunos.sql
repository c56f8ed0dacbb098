-- As datas do aluno por preencher valem 01-01-1900, a data que o programa mostra em branco (Utils.VerificaCampoNuloVemDaBaseDados)
UPDATE IdentAluno SET Nascimento = '1900-01-01' WHERE Nascimento IS NULL;
UPDATE IdentAluno SET ValidadeDocIdent = '1900-01-01' WHERE ValidadeDocIdent IS NULL;
ALTER TABLE IdentAluno MODIFY Nascimento DATE NOT NULL DEFAULT '1900-01-01', MODIFY ValidadeDocIdent DATE NOT NULL DEFAULT '1900-01-01';
