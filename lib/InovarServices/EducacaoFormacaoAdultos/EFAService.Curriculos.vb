Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALMISI
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports SubSonic

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Currículos: os percursos, as turmas, as suas áreas e módulos (escolares: ModuloTurma > Modulo; UFCD:
    ' ModuloUfcdTurma > MISI.Cursos_Ufcd), os professores de cada módulo e a correspondência MISI.
    Partial Public Class EFAService

#Region "Percursos e turmas"

        Public Function DaCursos() As List(Of DTOCurso)
            Return SQL.Q(BdItem.Efa, "SELECT * FROM Curso ORDER BY Designacao").Rows.Cast(Of DataRow).Select(AddressOf ParaDTOCurso).ToList()
        End Function

        Public Function DaDadosDoCurso(pkCurso As Integer) As DTOCurso
            Dim t = SQL.Q(BdItem.Efa, "SELECT * FROM Curso WHERE Pk_Curso = @p0", pkCurso)
            ' A missing course returns a DTO with empty Designacao and Niveis instead of Nothing,
            ' so callers can read those fields without checking.
            Return If(t.Rows.Count = 0, New DTOCurso With {.Designacao = "", .Niveis = ""}, ParaDTOCurso(t.Rows(0)))
        End Function

        Private Shared Function ParaDTOCurso(r As DataRow) As DTOCurso
            ' Designacao and Niveis use ToString, so NULL becomes ""; the other fields are taken
            ' as stored.
            Return New DTOCurso With {.Pk_Curso = r("Pk_Curso"), .Designacao = r("Designacao").ToString(), .Opcoes = r("Opcoes"),
                                      .Profissional = CBool(r("Profissional")), .Niveis = r("Niveis").ToString()}
        End Function

        ' As turmas sem termo com que se pode agrupar a turma pkTurma (0 = nova) na exportação.
        Public Function DaTurmasActivas(pkTurma As Integer) As TurmaCollection
            Dim l As New TurmaCollection
            ' Termo = 0 keeps only turmas not yet closed, and the turma itself is excluded; with 0
            ' no real turma is left out.
            l.Load(SQL.Q(BdItem.Efa, "SELECT * FROM Turma WHERE Termo = 0 AND Pk_Turma <> @p0 ORDER BY Nome", pkTurma))
            Return l
        End Function

        ' Nova (0) ou alterada; a nova recebe as unidades obrigatórias do percurso e as UFCD do curso (código e nível).
        Public Function GuardaTurma(pkTurma As Integer, fkCurso As Integer, codigoCursoUFCD As String, linguaEstrangeira As String, designacao As String,
                                    dataInicio As String, dataFim As String, nomeTurma As String, termo As Boolean, codigoMISI As Integer, financiado As Boolean,
                                    fkEscola As Integer, nivel As Integer, exportaMisi As Boolean, agrupamentoTurmas As Boolean, idTurmaExportar As Integer,
                                    consulta As Boolean, fct As Boolean, outro As Boolean) As Integer
            ' Val reads the leading number of the text, so "123x" gives 123 and non-numeric text
            ' gives 0, which means no UFCD course.
            Dim codigo = CInt(Val(codigoCursoUFCD))
            ' On update, nível 0 keeps the stored level; on insert that IF is replaced by the
            ' plain value.
            Dim campos = "Fk_Curso = @p1, CodigoReferenciaUFCD = @p2, LinguaEstrangeira = @p3, Designacao = @p4, Inicio = @p5, Fim = @p6, Nome = @p7, Termo = @p8, " &
                "Cod_Misi = @p9, Financiamento = @p10, Fk_Escola = @p11, Nivel = IF(@p12 = 0, Nivel, @p12), ExportaMisi = @p13, AgrupamentoTurmas = @p14, " &
                "IDTurmaExportar = @p15, Consulta = @p16, FCT = @p17"
            ' The array is indexed by the @p numbers: @p0 is the turma key, used only by the
            ' UPDATE; the dates go through Data and are Nothing when not valid.
            Dim valores As Object() = {pkTurma, fkCurso, codigo, linguaEstrangeira, designacao, BdCurriculos.Data(dataInicio), BdCurriculos.Data(dataFim),
                nomeTurma, termo, codigoMISI, financiado, fkEscola, nivel, exportaMisi, agrupamentoTurmas, idTurmaExportar, consulta, fct}
            If pkTurma <> 0 Then
                SQL.X(BdItem.Efa, "UPDATE Turma SET " & campos & " WHERE Pk_Turma = @p0", valores)
                Return pkTurma
            End If
            ' The value SQL.X returns for the INSERT is used as the new turma key for the module
            ' inserts that follow.
            pkTurma = SQL.X(BdItem.Efa, "INSERT INTO Turma SET " & campos.Replace("IF(@p12 = 0, Nivel, @p12)", "@p12"), valores)
            ' Copies only the course's mandatory modules (Opcional = 0); optional ones are added
            ' later through GuardaModuloOpcional. Parameters: @p0 is the course, @p1 the new
            ' turma.
            SQL.X(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) SELECT Fk_Modulo, @p1 FROM CursoModulo WHERE Fk_Curso = @p0 AND Opcional = 0", fkCurso, pkTurma)
            ' With nível 0, UfcdsDoCurso takes the UFCD of every level of that reference code.
            If codigo <> 0 Then BdCurriculos.JuntaUfcds(pkTurma, BdCurriculos.UfcdsDoCurso(codigo, nivel))
            Return pkTurma
        End Function

        ' Só é chamada para turmas sem alunos: vão com ela os módulos, os seus professores e as ligações MISI.
        Public Sub ApagaTurma(turma As DTOTurma, nomeUtilizador As String)
            ' Deletion order is children first: module professors, then the module links, the MISI
            ' links, and last the turma, all in one multi-statement call.
            SQL.X(BdItem.Efa, "DELETE pm FROM ProfessorModulo pm JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = pm.Fk_ModuloTurma WHERE mt.Fk_Turma = @p0; " &
                  "DELETE pu FROM ProfessorUfcd pu JOIN ModuloUfcdTurma mu ON mu.Pk_ModuloUfcdTurma = pu.Fk_ModuloUfcdTurma WHERE mu.Fk_Turma = @p0; " &
                  "DELETE FROM ModuloTurma WHERE Fk_Turma = @p0; DELETE FROM ModuloUfcdTurma WHERE Fk_Turma = @p0; " &
                  "DELETE FROM LigacaoDisciplinaCodigoMisi WHERE Fk_Turma = @p0; DELETE FROM Turma WHERE Pk_Turma = @p0", turma.Pk_Turma)
        End Sub

        Public Function VerificaAlunosIncritos(pkTurma As Integer) As Boolean
            ' LIMIT 1 stops at the first matrícula found; only existence matters.
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Matricula WHERE Fk_Turma = @p0 LIMIT 1", pkTurma).Rows.Count > 0
        End Function

        Public Function DaCodigoReferencialDaTurma(idTurma As Integer) As Integer
            Dim t = SQL.Q(BdItem.Efa, "SELECT CodigoReferenciaUFCD FROM Turma WHERE Pk_Turma = @p0", idTurma)
            ' An unknown turma gives 0, the same value as a turma without a reference code.
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

        Public Function DaCodigoMISIDaUltimaTurmaDoMesmoCurso(codigo As String) As Integer
            ' The highest Pk_Turma is taken as the most recent turma; 0 when no turma has that
            ' code.
            Dim t = SQL.Q(BdItem.Efa, "SELECT Cod_Misi FROM Turma WHERE CodigoReferenciaUFCD = @p0 ORDER BY Pk_Turma DESC LIMIT 1", CInt(Val(codigo)))
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

#End Region

#Region "Cursos (referenciais) e UFCD"

        Public Function DaNomeCursoUFCD(codigoReferenciaUFCD As Integer) As String
            ' When the code exists at several levels, the name from the highest level is used.
            Dim t = SQL.Q(BdItem.Misi, "SELECT Referencial FROM CursosReferenciais WHERE CodigoReferencia = @p0 ORDER BY Nivel DESC LIMIT 1", codigoReferenciaUFCD)
            Return If(t.Rows.Count = 0, "", t.Rows(0)(0).ToString())
        End Function

        ' Os cursos com o código, nos tipos (níveis) dados; sem tipos, em todos.
        Public Function PesquisaCodigoUFCD(codigo As String, tiposReferencial As List(Of Integer)) As List(Of DTOUnidadeFormacaoCurtaDuracao)
            Dim valores As New List(Of Object) From {codigo}
            valores.AddRange(tiposReferencial.Cast(Of Object))
            ' Builds one placeholder per level after @p0; for example, levels {2, 4} give " AND
            ' Nivel IN (@p1, @p2)" with values {codigo, 2, 4}.
            Dim filtro = If(tiposReferencial.Count = 0, "", " AND Nivel IN (" & String.Join(", ", tiposReferencial.Select(Function(x, i) "@p" & (i + 1))) & ")")
            Return SQL.Q(BdItem.Misi, "SELECT * FROM CursosReferenciais WHERE CodigoReferencia = @p0" & filtro & " ORDER BY Nivel DESC", valores.ToArray()).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOUnidadeFormacaoCurtaDuracao With {.Nivel = r("Nivel"), .CodigoReferencia = r("CodigoReferencia").ToString(), .Referencial = r("Referencial").ToString()}).ToList()
        End Function

        Public Function DaCodigosReferenciaisEDesignacoes(nivel As Integer) As IEnumerable(Of DTOListagemCodigosReferenciais)
            Return SQL.Q(BdItem.Misi, "SELECT * FROM CursosReferenciais WHERE Nivel = @p0", nivel).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOListagemCodigosReferenciais With {.CodigoRefencia = r("CodigoReferencia").ToString(), .Referencial = r("Referencial").ToString(), .Nivel = r("Nivel")}).ToList()
        End Function

#End Region

#Region "Áreas e módulos da turma"

        Public Function DaDuracaoFormacaoTecnologica(pkTurma As Integer) As Integer
            ' IFNULL makes a turma with no UFCD return 0 instead of NULL.
            Return CInt(SQL.Q(BdItem.Efa, "SELECT IFNULL(SUM(u.Horas), 0) FROM ModuloUfcdTurma mu JOIN " & BdCurriculos.Nome(BdItem.Misi) &
                ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE mu.Fk_Turma = @p0", pkTurma).Rows(0)(0))
        End Function

        ' Os módulos escolares de uma área da turma; com professor, os dos outros professores ficam sem professor ("").
        Public Function DaModulos(pkTurma As Integer, niveis As String, pkDisciplina As Integer, Optional fkProfessor As Integer = 0) As List(Of DTOModulos)
            ' pkDisciplina travels as @p2 to match the filter; the niveis argument takes no part
            ' in the query.
            Return ModulosCurriculos(True, pkTurma, fkProfessor, " AND m.Fk_Disciplina = @p2", pkDisciplina)
        End Function

        ' As UFCD da turma; com professor, só as suas.
        Public Function DaModuloUFCD(pkTurma As Integer, codigoReferenciaUFCD As Integer, Optional fkProfessor As Integer = 0) As List(Of DTOModulos)
            ' When filtering by professor, the subquery blanks other professors' names, and this
            ' Where then drops those UFCD.
            Return ModulosCurriculos(False, pkTurma, fkProfessor, "").Where(Function(m) fkProfessor = 0 OrElse m.Professor <> "").ToList()
        End Function

        Public Function DaModuloUFCD_FM(pkTurma As Integer) As List(Of DTOModulos)
            Return ModulosCurriculos(False, pkTurma, 0, "")
        End Function

        Public Function DaModulosPPT(pkTurma As Integer) As List(Of DTOModulos)
            Return ModulosCurriculos(False, pkTurma, 0, "")
        End Function

        ' As UFCD não são Modulo: ficam com Fk_Modulo 0, para que nenhum Modulo lhes troque o nome.
        Private Shared Function ModulosCurriculos(escolar As Boolean, pkTurma As Integer, fkProfessor As Integer, filtro As String, Optional pkDisciplina As Integer = 0) As List(Of DTOModulos)
            ' Builds the "Professor" column: the active professors of one module, joined with ", "
            ' in name order; when @p1 is set, only that professor can appear, so the column is ""
            ' for modules that aren't theirs.
            Dim prof = Function(tabela As String, chave As String) "IFNULL((SELECT GROUP_CONCAT(p.Nome ORDER BY p.Nome SEPARATOR ', ') FROM " & tabela & " x JOIN " &
                BdCurriculos.Nome(BdItem.Ident) & ".Professor p ON p.Pk_Professor = x.Fk_Professor WHERE x." & chave & " AND x.Activo = 1 AND (@p1 = 0 OR x.Fk_Professor = @p1)), '') AS Professor"
            ' Both branches return the same column aliases, so a single mapping below serves
            ' school modules and UFCD.
            Dim consulta = If(escolar,
                "SELECT mt.Pk_ModuloTurma AS Pk, m.Pk_Modulo AS Fk, m.CodigoDesignativo AS Unidade, m.CodigoDesignativo AS Cod, m.Horas, " & prof("ProfessorModulo", "Fk_ModuloTurma = mt.Pk_ModuloTurma") &
                " FROM ModuloTurma mt JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo WHERE mt.Fk_Turma = @p0",
                "SELECT mu.Pk_ModuloUfcdTurma AS Pk, 0 AS Fk, u.Ufcd AS Unidade, u.CodigoUFCD AS Cod, u.Horas, " & prof("ProfessorUfcd", "Fk_ModuloUfcdTurma = mu.Pk_ModuloUfcdTurma") &
                " FROM ModuloUfcdTurma mu JOIN " & BdCurriculos.Nome(BdItem.Misi) & ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE mu.Fk_Turma = @p0")
            ' All three parameters are always passed, even when the filter doesn't use @p2; rows
            ' are sorted by module or UFCD code.
            Return SQL.Q(BdItem.Efa, consulta & filtro & " ORDER BY Cod", pkTurma, fkProfessor, pkDisciplina).Rows.Cast(Of DataRow).Select(Function(r) New DTOModulos With {
                .Pk_ModuloTurma = r("Pk"), .Fk_Modulo = r("Fk"), .Unidade = r("Unidade").ToString(), .CodUnidade = r("Cod").ToString(), .Horas = r("Horas"),
                .Professor = r("Professor").ToString(), .TipoModulo = If(escolar, "Escolar", "Profissional")}).ToList()
        End Function

        Public Function DaListaModulos(ids As List(Of Integer)) As ModuloCollection
            ' An empty list returns an empty collection without querying.
            If ids.Count = 0 Then Return New ModuloCollection
            Return New ModuloCollection().Where("Pk_Modulo", Comparison.In, ids).Load()
        End Function

        Public Function DaModulosOpcionais(fkCurso As Integer) As List(Of DTOUnidadesOpcionais)
            Return SQL.Q(BdItem.Efa, "SELECT m.Pk_Modulo, m.Designacao FROM CursoModulo cm JOIN Modulo m ON m.Pk_Modulo = cm.Fk_Modulo " &
                "WHERE cm.Fk_Curso = @p0 AND cm.Opcional = 1 ORDER BY m.CodigoDesignativo", fkCurso).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOUnidadesOpcionais With {.Pk_Modulo = r("Pk_Modulo"), .Designacao = r("Designacao").ToString()}).ToList()
        End Function

        Public Sub GuardaModuloOpcional(pkTurma As Integer, pkModulo As Integer)
            ' The VALUES order is swapped to match the parameters: @p1 is the module and @p0 the
            ' turma.
            SQL.X(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p1, @p0)", pkTurma, pkModulo)
        End Sub

        Public Sub AdicionaModuloTurma(pkTurma As Integer, ufcd As Cursos_Ufcd)
            ' Goes through JuntaUfcds, so an UFCD the turma already has is not added a second
            ' time.
            BdCurriculos.JuntaUfcds(pkTurma, {ufcd.Pk_CursoUfcd})
        End Sub

        ' "" quando apagou; um módulo com sumários fica.
        Public Function ApagarModuloProfissional(pkModuloTurma As Integer) As String
            Return ApagaModuloCurriculos(pkModuloTurma, "TipoModulo <> 'Escolar'", "ProfessorUfcd", "LinhaMatriculaUfcd", "ModuloUfcdTurma")
        End Function

        Public Function ApagarModuloEscolar(pkModuloTurma As Integer) As String
            Return ApagaModuloCurriculos(pkModuloTurma, "TipoModulo = 'Escolar'", "ProfessorModulo", "LinhaMatricula", "ModuloTurma")
        End Function

        Private Shared Function ApagaModuloCurriculos(pk As Integer, tipo As String, professores As String, linhas As String, modulos As String) As String
            ' The TipoModulo test is needed because Sumario.Fk_Modulo holds keys of either
            ' turma-module table, and the same number can exist in both.
            If SQL.Q(BdItem.Efa, "SELECT 1 FROM Sumario WHERE Fk_Modulo = @p0 AND " & tipo & " LIMIT 1", pk).Rows.Count > 0 Then Return "O módulo tem sumários, não pode ser apagado."
            ' For a school module this expands to deleting from ProfessorModulo and LinhaMatricula
            ' where Fk_ModuloTurma = @p0, then from ModuloTurma where Pk_ModuloTurma = @p0:
            ' dependants first, the module last.
            SQL.X(BdItem.Efa, String.Format("DELETE FROM {0} WHERE Fk_{2} = @p0; DELETE FROM {1} WHERE Fk_{2} = @p0; DELETE FROM {2} WHERE Pk_{2} = @p0", professores, linhas, modulos), pk)
            Return ""
        End Function

#End Region

#Region "Professores dos módulos"

        ' Os períodos dos professores num módulo da turma (ProfessorModulo para "Escolar", ProfessorUfcd para as UFCD).
        Public Function DaDadosRegistoProfessores(fkModuloTurma As Integer, tipoModulo As String) As List(Of DTOProfessorModulo)
            Dim t = TabelaProfessores(tipoModulo)
            ' NULL dates become "", and other dates are shown as dd-MM-yyyy.
            Dim d = Function(v As Object) If(IsDBNull(v), "", CDate(v).ToString("dd-MM-yyyy"))
            ' The placeholders are {0} the professor table, {1} its module-link column, and {2}
            ' the IDENT database; the LEFT JOIN keeps rows whose professor is missing, giving an
            ' empty name.
            Return SQL.Q(BdItem.Efa, String.Format("SELECT x.Pk_{0} AS Pk, x.Fk_Professor, IFNULL(p.Nome, '') AS Nome, x.Inicio, x.Fim, x.Activo FROM {0} x LEFT JOIN {2}.Professor p " &
                "ON p.Pk_Professor = x.Fk_Professor WHERE x.{1} = @p0 ORDER BY x.Inicio, p.Nome", t, ChaveProfessores(t), BdCurriculos.Nome(BdItem.Ident)), fkModuloTurma).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOProfessorModulo With {.Pk_ProfessorModulo = r("Pk"), .Fk_Professor = r("Fk_Professor"), .Docente = r("Nome").ToString(),
                                                                 .Inicio = d(r("Inicio")), .Fim = d(r("Fim")), .Activo = CBool(r("Activo"))}).ToList()
        End Function

        ' pkModulo não é guardado: o módulo da turma basta.
        Public Sub GuardaDocentes(pkModulo As Integer, pkProfessorModulo As Integer, fkModuloTurma As Integer, fkProfessor As Integer, dataInicio As String,
                                  dataFim As String, activo As Boolean, tipoModulo As String)
            Dim t = TabelaProfessores(tipoModulo)
            Dim campos = ChaveProfessores(t) & " = @p1, Fk_Professor = @p2, Inicio = @p3, Fim = @p4, Activo = @p5"
            ' pkProfessorModulo 0 inserts a row (and @p0 goes unused); any other value updates
            ' that row. Dates go through BdCurriculos.Data.
            SQL.X(BdItem.Efa, If(pkProfessorModulo = 0, "INSERT INTO " & t & " SET " & campos, "UPDATE " & t & " SET " & campos & " WHERE Pk_" & t & " = @p0"),
                  pkProfessorModulo, fkModuloTurma, fkProfessor, BdCurriculos.Data(dataInicio), BdCurriculos.Data(dataFim), activo)
        End Sub

        Public Sub ApagaProfessorModulo(tipoModulo As String, pkProfessorModulo As Integer)
            Dim t = TabelaProfessores(tipoModulo)
            ' Deletes a single period by its own key, in the table chosen by the module type.
            SQL.X(BdItem.Efa, "DELETE FROM " & t & " WHERE Pk_" & t & " = @p0", pkProfessorModulo)
        End Sub

        Private Shared Function TabelaProfessores(tipoModulo As String) As String
            Return If(tipoModulo = "Escolar", "ProfessorModulo", "ProfessorUfcd")
        End Function

        Private Shared Function ChaveProfessores(tabela As String) As String
            ' Maps each professor table to the column that links it to its turma module.
            Return If(tabela = "ProfessorModulo", "Fk_ModuloTurma", "Fk_ModuloUfcdTurma")
        End Function

#End Region

#Region "Correspondência MISI"

        Public Function DaListaDisciplinasEFAMisi() As DisciplinasMISICollection
            Return New DisciplinasMISICollection().Load()
        End Function

        Public Function DaLigacaoDisciplinaMisi(pkTurma As Integer, pkDisciplina As Integer) As LigacaoDisciplinaCodigoMisi
            ' Looks up the MISI link by turma and area together, since a single area can be linked
            ' differently in each turma.
            Return DB.Select().From(LigacaoDisciplinaCodigoMisi.Schema).Where(LigacaoDisciplinaCodigoMisi.Columns.Fk_Turma).IsEqualTo(pkTurma) _
                .And(LigacaoDisciplinaCodigoMisi.Columns.Fk_Disciplina).IsEqualTo(pkDisciplina).ExecuteSingle(Of LigacaoDisciplinaCodigoMisi)()
        End Function

        Public Function DaLinhaCursoMISIDoCodigo(codigo As Integer) As CursosMISI
            Return New CursosMISI(codigo)
        End Function

        ' Os cursos MISI cujo código começa pelo prefixo.
        Public Function DaLinhasCursoMISIDoCodigo(prefixo As Integer) As DataTable
            ' The code is compared as text, so prefix 12 matches 12, 120, and 1234.
            Return SQL.Q(BdItem.Misi, "SELECT CodigoMISI, Descricao FROM CursosMISI WHERE CAST(CodigoMISI AS CHAR) LIKE CONCAT(@p0, '%') ORDER BY CodigoMISI", prefixo.ToString())
        End Function

#End Region

    End Class

    ' Apoio dos serviços dos Currículos.
    Friend NotInheritable Class BdCurriculos

        ' O nome da base de dados, para as consultas que juntam bases.
        Friend Shared Function Nome(db As BdItem) As String
            ' Reads the database name from that item's connection string and wraps it in
            ' backticks, so queries can prefix another database's tables, as in
            ' `name`.Cursos_Ufcd.
            Return "`" & New MySqlConnector.MySqlConnectionStringBuilder(SQL.GetConnectionString(db)).Database & "`"
        End Function

        ' Uma data como as caixas a escrevem ("dd-mm-aaaa"); Nothing quando não é data.
        Friend Shared Function Data(texto As String) As Object
            Dim d As Date
            ' Nothing is read as empty text, the text is trimmed, and parsing uses the invariant
            ' culture; single-digit day and month are accepted in the dash form only.
            If Date.TryParseExact(If(texto, "").Trim(), {"dd-MM-yyyy", "d-M-yyyy", "dd/MM/yyyy", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function

        ' As UFCD do curso com o código (no nível dado; 0 = em todos).
        Friend Shared Function UfcdsDoCurso(codigo As Integer, nivel As Integer) As List(Of Integer)
            ' DISTINCT keeps one entry for each UFCD shared by several levels when nível is 0.
            Return SQL.Q(BdItem.Misi, "SELECT DISTINCT u.Fk_CursoUfcd FROM CursosReferenciaisUfcd u JOIN CursosReferenciais r ON r.Pk_CursoReferencial = u.Fk_CursoReferencial " &
                "WHERE r.CodigoReferencia = @p0 AND (@p1 = 0 OR r.Nivel = @p1)", codigo, nivel).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
        End Function

        ' Junta à turma as UFCD que ainda não tem.
        Friend Shared Sub JuntaUfcds(pkTurma As Integer, ufcds As IEnumerable(Of Integer))
            For Each u In ufcds
                ' Runs one insert per UFCD; the NOT EXISTS guard makes repeated calls, or repeated
                ' keys in ufcds, add nothing new.
                SQL.X(BdItem.Efa, "INSERT INTO ModuloUfcdTurma (Fk_Modulo, Fk_Turma) SELECT @p0, @p1 FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM ModuloUfcdTurma WHERE Fk_Modulo = @p0 AND Fk_Turma = @p1)", u, pkTurma)
            Next
        End Sub

    End Class

End Namespace
