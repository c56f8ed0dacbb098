-- EFA: turmas, cursos, matrículas, módulos, sumários, faltas, actas, contratos e configuração
CREATE TABLE Curso (Pk_Curso INT AUTO_INCREMENT PRIMARY KEY, Designacao VARCHAR(255), Profissional TINYINT(1) NOT NULL DEFAULT 0, Niveis VARCHAR(50));
CREATE TABLE Turma (
  Pk_Turma INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(100), Designacao VARCHAR(255), Inicio DATE, Fim DATE, Financiamento TINYINT(1) NOT NULL DEFAULT 0,
  Fk_ProfessorDirectorTurma INT NOT NULL DEFAULT 0, Fk_Curso INT NOT NULL DEFAULT 0, Fk_Escola INT NOT NULL DEFAULT 1, LinguaEstrangeira VARCHAR(100),
  CodigoReferenciaUFCD INT NOT NULL DEFAULT 0, Cod_Misi INT NOT NULL DEFAULT 0);
CREATE TABLE Matricula (
  Pk_Matricula INT AUTO_INCREMENT PRIMARY KEY, Fk_Aluno INT NOT NULL, Fk_Turma INT NOT NULL, Data DATE, Fk_Situacao INT NOT NULL DEFAULT 1,
  DataSituacao DATE NULL, Fk_EncarregadoEduc INT NULL, TemComputador TINYINT(1) NOT NULL DEFAULT 0, TemInternet TINYINT(1) NOT NULL DEFAULT 0,
  AlunoComNEE TINYINT(1) NOT NULL DEFAULT 0, TipoContratoME INT NOT NULL DEFAULT 0, TrabEstudante TINYINT(1) NOT NULL DEFAULT 0,
  EncaminhadoOrganismoEstatal TINYINT(1) NOT NULL DEFAULT 0, EncaminhadoEncEdu TINYINT(1) NOT NULL DEFAULT 0, Inicio DATE NULL, Validade DATE NULL,
  CapitacaoAgregadoFamiliar DOUBLE NOT NULL DEFAULT 0, PercursoAluno TEXT, ExportarMISI TINYINT(1) NOT NULL DEFAULT 1, InformacoesComInteresse TEXT);
CREATE TABLE Disciplina (Pk_Disciplina INT AUTO_INCREMENT PRIMARY KEY, Designacao VARCHAR(255));
CREATE TABLE Modulo (Pk_Modulo INT AUTO_INCREMENT PRIMARY KEY, Fk_Disciplina INT NOT NULL DEFAULT 0, Designacao VARCHAR(255), CodigoDesignativo VARCHAR(50));
CREATE TABLE ModuloTurma (Pk_ModuloTurma INT AUTO_INCREMENT PRIMARY KEY, Fk_Modulo INT NOT NULL, Fk_Turma INT NOT NULL);
CREATE TABLE ModuloUfcdTurma (Pk_ModuloUfcdTurma INT AUTO_INCREMENT PRIMARY KEY, Fk_Modulo INT NOT NULL, Fk_Turma INT NOT NULL);
CREATE TABLE ConfiguracaoDiversos (
  Pk_ConfiguracaoDiversos INT AUTO_INCREMENT PRIMARY KEY, OrdenacaoAlfabetica TINYINT(1) NOT NULL DEFAULT 1, NumOrdemTurma TINYINT(1) NOT NULL DEFAULT 0,
  AnoLectivoActivo INT NOT NULL DEFAULT 0, AnoLectivo INT NOT NULL DEFAULT 2024, SumariosPorArea TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE Sumario (Pk_Sumario INT AUTO_INCREMENT PRIMARY KEY, Fk_Modulo INT NOT NULL, TipoModulo VARCHAR(20), Data DATE, HoraInicio VARCHAR(5), HoraFim VARCHAR(5));
CREATE TABLE Ausencia (Pk_Ausencia INT AUTO_INCREMENT PRIMARY KEY, Fk_Sumario INT NOT NULL, Fk_Aluno INT NOT NULL, HorasAusencia VARCHAR(5), Recuperada TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE LinhaMatricula (Pk_LinhaMatricula INT AUTO_INCREMENT PRIMARY KEY, Fk_ModuloTurma INT NOT NULL, Fk_Matricula INT NOT NULL, Data VARCHAR(20));
CREATE TABLE LinhaMatriculaUfcd (Pk_LinhaMatriculaUfcd INT AUTO_INCREMENT PRIMARY KEY, Fk_ModuloUfcdTurma INT NOT NULL, Fk_Matricula INT NOT NULL, Data VARCHAR(20));
CREATE TABLE ProfessorModulo (Pk_ProfessorModulo INT AUTO_INCREMENT PRIMARY KEY, Fk_ModuloTurma INT NOT NULL, Fk_Professor INT NOT NULL);
CREATE TABLE ProfessorUfcd (Pk_ProfessorUfcd INT AUTO_INCREMENT PRIMARY KEY, Fk_ModuloUfcdTurma INT NOT NULL, Fk_Professor INT NOT NULL);
CREATE TABLE EquipaPedagogicaActas (
  Pk_EquipaPedagogicaActas INT AUTO_INCREMENT PRIMARY KEY, Fk_Turma INT NOT NULL, Fk_Sala INT NOT NULL DEFAULT 0, Data DATE, Hora VARCHAR(5),
  NumAta INT NOT NULL DEFAULT 0, Fk_Presidente INT NOT NULL DEFAULT 0, Fk_Secretario INT NOT NULL DEFAULT 0, Acta LONGTEXT);
CREATE TABLE EquipaPedagogicaActasOrdemTrabalhos (Pk_EquipaPedagogicaActasOrdemTrabalhos INT AUTO_INCREMENT PRIMARY KEY, Fk_EquipaPedagogicaActas INT NOT NULL, OrdemTrabalhos TEXT);
CREATE TABLE EquipaPedagogicaActasOutrosElementos (Pk_EquipaPedagogicaActasOutrosElementos INT AUTO_INCREMENT PRIMARY KEY, Fk_EquipaPedagogicaActas INT NOT NULL,
  Disciplina VARCHAR(255), Professor VARCHAR(255));
CREATE TABLE LigacaoDisciplinaCodigoMisi (Pk_LigacaoDisciplinaCodigoMisi INT AUTO_INCREMENT PRIMARY KEY, Fk_Turma INT NOT NULL, Fk_Disciplina INT NOT NULL, CodigoMisi INT NOT NULL DEFAULT 0);
CREATE TABLE CargaHorariaProfessor (Pk_CargaHorariaProfessor INT AUTO_INCREMENT PRIMARY KEY, Fk_Professor INT NOT NULL, Fk_Turma INT NOT NULL, Fk_Disciplina INT NOT NULL,
  CargaHoraria DOUBLE NOT NULL DEFAULT 0);
CREATE TABLE SumarioCargo (Pk_SumarioCargo INT AUTO_INCREMENT PRIMARY KEY, Fk_Professor INT NOT NULL, Fk_Turma INT NOT NULL, Data DATE, HoraInicio VARCHAR(5),
  HoraFim VARCHAR(5), Sumario TEXT);
CREATE TABLE ContratosEFA (Pk_ContratosEFA INT AUTO_INCREMENT PRIMARY KEY, Fk_Matricula INT NOT NULL, Clausula VARCHAR(50), Titulo VARCHAR(255), Descricao TEXT);
-- As versões instaladas do programa, lidas por Utils.DaVersaoBaseDados
CREATE TABLE D_Versao (Versao VARCHAR(20), FK_Escola INT NOT NULL);
CREATE TABLE NomesUtilizadores (FK_Utilizador INT NOT NULL PRIMARY KEY, Nome VARCHAR(256) NOT NULL);
