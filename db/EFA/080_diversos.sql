-- A grelha dos tempos lectivos da configuração (Diversos > Configurações), lida pelos sumários
CREATE TABLE ConfiguracaoGrelhaHoraria (Pk_ConfiguracaoGrelhaHoraria INT AUTO_INCREMENT PRIMARY KEY, Ordem INT NOT NULL, Inicio VARCHAR(5) NOT NULL, Fim VARCHAR(5) NOT NULL DEFAULT '');
