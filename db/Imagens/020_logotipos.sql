-- Logótipos dos relatórios (ImagensService.DaLogotiposRelatoriosByte): o da escola e o do ministério, se vão na impressão e onde (E, C, D)
ALTER TABLE LogotiposRelatoriosEnsinoBasico ADD COLUMN IF NOT EXISTS LogotipoEscolaNaImpressao TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS LogotipoEscola LONGBLOB NULL, ADD COLUMN IF NOT EXISTS LogotipoEscolaPosicao CHAR(1) NOT NULL DEFAULT 'E',
  ADD COLUMN IF NOT EXISTS LogotipoMinisterioNaImpressao TINYINT(1) NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS LogotipoME LONGBLOB NULL,
  ADD COLUMN IF NOT EXISTS LogotipoMEPosicao CHAR(1) NOT NULL DEFAULT 'D', ADD COLUMN IF NOT EXISTS LogotipoFundoSocialEuropeuNaImpressao TINYINT(1) NOT NULL DEFAULT 1;
