-- Matrículas: cláusulas-modelo da escola (Fk_Matricula 0), número de ordem na turma, data de conclusão
ALTER TABLE ContratosEFA ADD COLUMN Fk_Escola INT NOT NULL DEFAULT 1;
