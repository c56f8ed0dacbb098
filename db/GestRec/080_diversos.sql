-- O pessoal (Diversos > Utilizadores > Sincronizar): os docentes passam a professores (IDENT), reconhecidos pelo número de contribuinte
ALTER TABLE Pessoal ADD COLUMN NumeroContribuinte VARCHAR(20) NOT NULL DEFAULT '', ADD COLUMN Docente TINYINT(1) NOT NULL DEFAULT 0;
