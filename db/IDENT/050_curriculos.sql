-- Currículos: o NIF do professor (relatório EFA03, "Incluir NIF do docente")
ALTER TABLE Professor ADD COLUMN IF NOT EXISTS NumeroContribuinte VARCHAR(20) NOT NULL DEFAULT '';
