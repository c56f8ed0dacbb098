-- IDENT: a escola, os alunos, os professores e as tabelas que os descrevem
CREATE TABLE Escola (
  Pk_Escola INT AUTO_INCREMENT PRIMARY KEY, CodigoEscola VARCHAR(20), NomeEscola VARCHAR(255), NomeImpressao VARCHAR(255),
  LocalidadeImpressao VARCHAR(100), Fk_EscolaMISI INT NULL, DataPortaria DATE NULL, PortariaEscola VARCHAR(255), ObsPortaria TEXT,
  InicioActividade DATE NULL, CodCliente VARCHAR(50), Fk_Cae INT NOT NULL DEFAULT 0, Fk_Dre INT NOT NULL DEFAULT 0, Morada VARCHAR(255),
  Fk_CodigoPostal INT NULL, Fk_Distrito INT NULL, Fk_Concelho INT NULL, Fk_Freguesia INT NULL, Telefone VARCHAR(20), Telemovel VARCHAR(20),
  Fax VARCHAR(20), Email VARCHAR(100), Fk_OrgaoGestao INT NOT NULL DEFAULT 0, NomeOrgaoGestao VARCHAR(255), SexoOrgaoGestao CHAR(1),
  Fk_ServicosAdm INT NOT NULL DEFAULT 0, NomeServicosAdm VARCHAR(255), SexoServicosAdm CHAR(1), Nif VARCHAR(9), Nib VARCHAR(25), NumAlvara VARCHAR(50));
CREATE TABLE EscolasAgrupamento (Pk_EscolaAgrupamento INT AUTO_INCREMENT PRIMARY KEY, NomeEscola VARCHAR(255), Activa TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE IdentAluno (
  Pk_IdentAluno INT AUTO_INCREMENT PRIMARY KEY, Fk_Escola INT NOT NULL DEFAULT 1, NumeroProcesso INT NOT NULL DEFAULT 0, NArquivoMorto VARCHAR(50),
  Nome VARCHAR(255), Sexo CHAR(1), Nascimento DATE, Id_Naturalidade INT NULL, Id_NaturalidadePais INT NULL, Id_Nacionalidade INT NULL,
  Id_Freguesia_Residencia INT NULL, Id_Codigo_Postal INT NULL, Residencia VARCHAR(255), TELEFONE1 VARCHAR(20), Telemovel VARCHAR(20),
  Fax VARCHAR(20), Email VARCHAR(100), Id_TipoDocIdent INT NOT NULL DEFAULT 1, OutroDocIdent VARCHAR(50), Bi INT NOT NULL DEFAULT 0,
  Cedula VARCHAR(50), Passaporte VARCHAR(50), ValidadeDocIdent DATE, NFiscal INT NULL, Nib VARCHAR(25), SubsidioEntidade INT NULL,
  SubsidioNumero VARCHAR(50), NElementosAgregado INT NULL, Codigo_Transporte INT NULL, Tempo_Percurso INT NOT NULL DEFAULT 0,
  Id_Servico_Social INT NULL, N_Benef VARCHAR(50), NumSigo VARCHAR(50), Pai VARCHAR(255), Mae VARCHAR(255));
CREATE TABLE EncarregadoEducacao (Pk_EncarregadoEducacao INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(255), Tipo INT NOT NULL DEFAULT 0);
CREATE TABLE Professor (Pk_Professor INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(255), NomeReduzido VARCHAR(100), Apagado TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE OrgaoGestao (Pk_OrgaoGestao INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(255));
CREATE TABLE Sae (Pk_Sae INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(255));
CREATE TABLE Cae (Pk_Cae INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(255));
CREATE TABLE Dre (Pk_Dre INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(255));
CREATE TABLE LigacaoUtilizadorProfessor (Pk_LigacaoUtilizadorProfessor INT AUTO_INCREMENT PRIMARY KEY, Fk_Utilizador INT NOT NULL, Fk_Professor INT NOT NULL);
CREATE TABLE Ficheiros (Nome VARCHAR(100) PRIMARY KEY, Ficheiro LONGBLOB NULL);
