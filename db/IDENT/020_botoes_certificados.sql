-- Botões de impressão certificados (BotaoImpressaoService.Get_ButtonCertified), pelo nome completo do botão
CREATE TABLE IF NOT EXISTS BotoesCertificados (NomeCompleto VARCHAR(255) NOT NULL PRIMARY KEY);
