-- Docentes (Diversos, ecrã não aberto): o processo, o BI e o telefone de cada professor
ALTER TABLE Professor ADD COLUMN IF NOT EXISTS NumeroProcesso INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS BI VARCHAR(20) NOT NULL DEFAULT '',
  ADD COLUMN IF NOT EXISTS Telefone VARCHAR(50) NOT NULL DEFAULT '';
