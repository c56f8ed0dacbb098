-- MISI: as tabelas de códigos do Ministério (lugares, nacionalidades, profissões, situações, ...)
CREATE TABLE Distritos_Misi (Pk_DistritosMISI INT AUTO_INCREMENT PRIMARY KEY, Distrito VARCHAR(100));
CREATE TABLE Concelhos_Misi (Pk_ConcelhosMISI INT AUTO_INCREMENT PRIMARY KEY, Fk_DistritosMISI INT NOT NULL DEFAULT 0, Concelho VARCHAR(100));
CREATE TABLE Freguesias_Misi (Pk_FreguesiasMISI INT AUTO_INCREMENT PRIMARY KEY, Fk_ConcelhosMISI INT NOT NULL DEFAULT 0, Freguesia VARCHAR(150));
CREATE TABLE Nacionalidade_Misi (Pk_NacionalidadeMISI INT AUTO_INCREMENT PRIMARY KEY, Nacionalidade VARCHAR(100));
CREATE TABLE FormacaoAcademica_Misi (Pk_FormacaoAcademicaMISI INT AUTO_INCREMENT PRIMARY KEY, FormacaoAcademica VARCHAR(150));
CREATE TABLE ClasseProfissao_Misi (Pk_ClasseProfissaoMISI INT AUTO_INCREMENT PRIMARY KEY, Classe_Profissao VARCHAR(255));
CREATE TABLE Profissao_Misi (Pk_ProfissaoMISI INT AUTO_INCREMENT PRIMARY KEY, Fk_ClasseProfissaoMISI INT NOT NULL DEFAULT 0, Profissao VARCHAR(255));
CREATE TABLE ProfissoesExemplos_Misi (Pk_ProfissoesExemplosMISI INT AUTO_INCREMENT PRIMARY KEY, Fk_ProfissaoMISI INT NOT NULL DEFAULT 0, Profissao VARCHAR(255));
CREATE TABLE SituacaoEmprego_Misi (Pk_SituacaoEmpregoMISI INT AUTO_INCREMENT PRIMARY KEY, SituacaoEmp VARCHAR(150));
CREATE TABLE TipoContratoME_Misi (CodME INT PRIMARY KEY, Descricao VARCHAR(150));
CREATE TABLE TipoAbonoFamilia (Pk_TipoAbonoFamilia INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(150));
CREATE TABLE TipoTransporte (Pk_TipoTransporte INT AUTO_INCREMENT PRIMARY KEY, Designacao VARCHAR(150));
CREATE TABLE SistemaSaude (Pk_SistemaSaude INT AUTO_INCREMENT PRIMARY KEY, Nome VARCHAR(150));
CREATE TABLE T_Codigos_Postais (Id INT AUTO_INCREMENT PRIMARY KEY, Codigo VARCHAR(4), CP3 VARCHAR(3), Localidade VARCHAR(100), IDCodigoPostal_Winga INT NULL);
CREATE TABLE Cursos_Ufcd (Pk_CursoUfcd INT AUTO_INCREMENT PRIMARY KEY, CodigoUFCD VARCHAR(20), Ufcd VARCHAR(255));
CREATE TABLE DisciplinasMISI (CodDisc INT PRIMARY KEY, Disciplina VARCHAR(255));
CREATE TABLE SituacaoMatricula (Pk_SituacaoMatricula INT AUTO_INCREMENT PRIMARY KEY, Descricao VARCHAR(150), Abreviatura VARCHAR(10));
