-- Dados de partida: algumas linhas de cada tabela de códigos
INSERT INTO Distritos_Misi VALUES (6, 'Coimbra'), (11, 'Lisboa'), (13, 'Porto');
INSERT INTO Concelhos_Misi VALUES (603, 6, 'Coimbra'), (1106, 11, 'Lisboa'), (1111, 11, 'Sintra'), (1312, 13, 'Porto');
INSERT INTO Freguesias_Misi VALUES (60301, 603, 'Santo António dos Olivais'), (110601, 1106, 'Alvalade'), (110602, 1106, 'Arroios'),
  (111101, 1111, 'Algueirão-Mem Martins'), (131201, 1312, 'Bonfim');
INSERT INTO Nacionalidade_Misi VALUES (24, 'Angolana'), (76, 'Brasileira'), (132, 'Cabo-verdiana'), (250, 'Francesa'), (620, 'Portuguesa'), (724, 'Espanhola');
INSERT INTO FormacaoAcademica_Misi VALUES (1, 'Sem habilitação'), (2, '1.º ciclo do ensino básico'), (3, '2.º ciclo do ensino básico'),
  (4, '3.º ciclo do ensino básico'), (5, 'Ensino secundário'), (6, 'Licenciatura');
INSERT INTO ClasseProfissao_Misi VALUES (1, 'Especialistas das actividades intelectuais e científicas'), (2, 'Pessoal administrativo'),
  (3, 'Trabalhadores dos serviços pessoais, de protecção e segurança e vendedores');
INSERT INTO Profissao_Misi VALUES (1, 1, 'Professor'), (2, 1, 'Engenheiro'), (3, 2, 'Empregado de escritório'), (4, 3, 'Vendedor');
INSERT INTO ProfissoesExemplos_Misi VALUES (1, 1, 'Professor do ensino secundário'), (2, 2, 'Engenheiro civil'), (3, 3, 'Escriturário'), (4, 4, 'Caixeiro');
INSERT INTO SituacaoEmprego_Misi VALUES (1, 'Empregado por conta de outrem'), (2, 'Empregado por conta própria'),
  (3, 'Desempregado à procura do primeiro emprego'), (4, 'Desempregado à procura de novo emprego'), (5, 'Inactivo');
INSERT INTO TipoContratoME_Misi VALUES (1, 'Sem contrato'), (2, 'Contrato de formação'), (3, 'Outro');
INSERT INTO TipoAbonoFamilia VALUES (1, 'Sem abono'), (2, '1.º escalão'), (3, '2.º escalão'), (4, '3.º escalão');
INSERT INTO TipoTransporte VALUES (1, 'A pé'), (2, 'Transporte público'), (3, 'Transporte próprio');
INSERT INTO SistemaSaude VALUES (1, 'Serviço Nacional de Saúde'), (2, 'ADSE'), (3, 'Outro');
INSERT INTO T_Codigos_Postais VALUES (1, '1000', '001', 'Lisboa', 1), (2, '1000', '100', 'Lisboa', NULL), (3, '2710', '405', 'Sintra', 3),
  (4, '3000', '214', 'Coimbra', 4), (5, '4000', '322', 'Porto', 5);
INSERT INTO Cursos_Ufcd VALUES (1, '6651', 'Portugal e a Europa'), (2, '0349', 'Ambiente, segurança, higiene e saúde no trabalho');
INSERT INTO DisciplinasMISI VALUES (1, 'Cidadania e Empregabilidade'), (2, 'Linguagem e Comunicação'), (3, 'Matemática para a Vida'),
  (4, 'Tecnologias de Informação e Comunicação');
INSERT INTO SituacaoMatricula VALUES (1, 'Matriculado', 'M'), (2, 'Anulou a matrícula', 'AM'), (3, 'Transferido', 'T'),
  (4, 'Excluído por faltas', 'EF'), (11, 'Concluiu', 'C');
