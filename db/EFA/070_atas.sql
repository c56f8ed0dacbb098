-- Atas: a convocatória encerrada e o seu anexo, as salas, e o servidor de correio (SMTP) da configuração
-- (colunas de 010_configuracoes.sql), que aponta para o servidor local de ./run.sh (smtp-sink em 127.0.0.1:2525).
-- Pode correr de novo sobre uma aplicação interrompida.
ALTER TABLE EquipaPedagogicaActas ADD COLUMN IF NOT EXISTS ActaBloqueada TINYINT(1) NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS NomeFicheiroAnexo VARCHAR(255) NOT NULL DEFAULT '', ADD COLUMN IF NOT EXISTS Anexo LONGBLOB NULL;
CREATE TABLE IF NOT EXISTS Sala (Pk_Sala INT AUTO_INCREMENT PRIMARY KEY, Abreviatura VARCHAR(50), Activa TINYINT(1) NOT NULL DEFAULT 1);
INSERT INTO Sala (Abreviatura) SELECT * FROM (VALUES ('Sala 1'), ('Sala 2'), ('Sala 3'), ('Biblioteca')) s WHERE NOT EXISTS (SELECT 1 FROM Sala);
UPDATE ConfiguracaoDiversos SET ServidorSMTP = '127.0.0.1', LoginSMTP = '', PasswordSMTP = '', `SSL` = 0, Porta = '2525' WHERE Pk_ConfiguracaoDiversos = 1;
