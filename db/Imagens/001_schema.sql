-- Imagens: os logótipos dos relatórios (registo 1, sem imagem de partida)
CREATE TABLE LogotiposRelatoriosEnsinoBasico (Pk_LogotiposRelatoriosEnsinoBasico INT AUTO_INCREMENT PRIMARY KEY, LogotipoFundoSocialEuropeu LONGBLOB NULL);
INSERT INTO LogotiposRelatoriosEnsinoBasico (Pk_LogotiposRelatoriosEnsinoBasico) VALUES (1);
