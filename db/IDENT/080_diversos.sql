-- A equipa de apoio às escolas (CAE) de cada direcção regional (DadosEscola: mudar a DRE muda a CAE)
ALTER TABLE Dre ADD COLUMN Fk_Cae INT NOT NULL DEFAULT 0;
UPDATE Dre SET Fk_Cae = CASE Pk_Dre WHEN 1 THEN 2 WHEN 2 THEN 3 WHEN 3 THEN 1 ELSE 0 END;
