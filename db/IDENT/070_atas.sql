-- Atas: o email de cada professor, para onde vão as convocatórias
ALTER TABLE Professor ADD COLUMN IF NOT EXISTS Email VARCHAR(100);
