-- Dados de partida: a configuração com o ano lectivo
INSERT INTO ConfiguracaoDiversos (Pk_ConfiguracaoDiversos, OrdenacaoAlfabetica, NumOrdemTurma, AnoLectivoActivo, AnoLectivo, SumariosPorArea) VALUES (1, 1, 0, 2024, 2024, 0);
