-- Dados de partida: as tabelas de códigos e a escola 1
INSERT INTO Dre (Pk_Dre, Descricao) VALUES (1, 'DSR Norte'), (2, 'DSR Centro'), (3, 'DSR Lisboa e Vale do Tejo'), (4, 'DSR Alentejo'),
  (5, 'DSR Algarve'), (6, 'Região Autónoma dos Açores'), (7, 'Região Autónoma da Madeira');
INSERT INTO Cae (Pk_Cae, Descricao) VALUES (1, 'CAE Lisboa'), (2, 'CAE Porto'), (3, 'CAE Coimbra');
INSERT INTO OrgaoGestao (Pk_OrgaoGestao, Descricao) VALUES (1, 'Director'), (2, 'Presidente do Conselho Executivo'), (3, 'Presidente da Comissão Administrativa Provisória');
INSERT INTO Sae (Pk_Sae, Descricao) VALUES (1, 'Chefe dos Serviços de Administração Escolar'), (2, 'Coordenador Técnico');
INSERT INTO EscolasAgrupamento (Pk_EscolaAgrupamento, NomeEscola, Activa) VALUES (1, 'Escola Secundária de Exemplo', 1);
INSERT INTO Escola (Pk_Escola, CodigoEscola, NomeEscola, NomeImpressao, LocalidadeImpressao, Fk_Cae, Fk_Dre, Morada, Fk_CodigoPostal,
  Fk_Distrito, Fk_Concelho, Fk_Freguesia, Telefone, Email, Fk_OrgaoGestao, NomeOrgaoGestao, SexoOrgaoGestao, Fk_ServicosAdm,
  NomeServicosAdm, SexoServicosAdm, Nif)
VALUES (1, '400000', 'Escola Secundária de Exemplo', 'Escola Secundária de Exemplo', 'Lisboa', 1, 3, 'Rua da Escola, 1', 1,
  11, 1106, 110601, '210000000', 'escola@escola.example', 1, 'Maria Silva', 'F', 1, 'João Santos', 'M', '500000000');
