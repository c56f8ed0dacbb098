-- JRegistoDados: as escolas privadas e os contratos com o Ministério de cooperação (4 e 5)
ALTER TABLE Escolas_Misi ADD COLUMN IF NOT EXISTS Privada TINYINT(1) NOT NULL DEFAULT 0;
INSERT IGNORE INTO TipoContratoME_Misi VALUES (4, 'Cooperação em desenvolvimento'), (5, 'Cooperação no quadro do desenvolvimento');
