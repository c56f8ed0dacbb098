Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarDal.DALEducacaoFormacaoAdultos

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class EFAService

        ' As turmas em que o formando está matriculado, com a data de conclusão do curso (1900-01-01 quando não há).
        Public Function DaTurmasDoFormando(pkAluno As Integer) As List(Of DTOTurma)
            ' SqlTurmas' leading "SELECT t.*" is widened with the matrícula's completion date, and
            ' the join on Matricula keeps only this formando's turmas.
            Return SQL.Q(BdItem.Efa, SqlTurmas.Replace("SELECT t.*", "SELECT t.*, m.DataFinalizacaoDeCurso") & " JOIN Matricula m ON m.Fk_Turma = t.Pk_Turma " &
                "WHERE m.Fk_Aluno = @p0 ORDER BY t.Nome", pkAluno).Rows.Cast(Of DataRow).Select(Function(r)
                    Dim d = ParaDTO(r)
                    ' A NULL date leaves the value that ParaDTO set.
                    If Not IsDBNull(r("DataFinalizacaoDeCurso")) Then d.DataFinalizacaoDeCurso = CDate(r("DataFinalizacaoDeCurso"))
                    Return d
                End Function).ToList()
        End Function

        ' As áreas dos módulos da turma e as suas horas; com professor, só as áreas em que ele dá módulos.
        Public Function DaDisciplinasPorTurma(pkTurma As Integer, Optional fkProfessor As Integer = 0) As List(Of DTODisciplinasEFA)
            ' @p1 = 0 takes every area of the turma; otherwise only areas in which that professor
            ' holds a ProfessorModulo row in this turma. Modules without an area are dropped by
            ' the inner join.
            Dim t = SQL.Q(BdItem.Efa, "SELECT d.Designacao, SUM(mo.Horas), d.Pk_Disciplina FROM ModuloTurma mt JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo " &
                "JOIN Disciplina d ON d.Pk_Disciplina = mo.Fk_Disciplina WHERE mt.Fk_Turma = @p0 AND (@p1 = 0 OR d.Pk_Disciplina IN " &
                "(SELECT mo2.Fk_Disciplina FROM ProfessorModulo pm JOIN ModuloTurma mt2 ON mt2.Pk_ModuloTurma = pm.Fk_ModuloTurma " &
                "JOIN Modulo mo2 ON mo2.Pk_Modulo = mt2.Fk_Modulo WHERE mt2.Fk_Turma = @p0 AND pm.Fk_Professor = @p1)) " &
                "GROUP BY d.Pk_Disciplina, d.Designacao ORDER BY d.Pk_Disciplina", pkTurma, fkProfessor)
            ' Each row becomes (area name, sum of its modules' hours, area key), ordered by area
            ' key.
            Return t.Rows.Cast(Of DataRow).Select(Function(r) New DTODisciplinasEFA(CStr(r(0)), CInt(r(1)), CInt(r(2)))).ToList()
        End Function

        Public Function DaDisciplina(pkDisciplina As Integer) As Disciplina
            Return New Disciplina(pkDisciplina)
        End Function

        Public Sub GuardaDaConclusaoDoCurso(pkAluno As Integer, pkTurma As Integer, data As Date)
            ' The date is stored for a single matrícula, identified by both aluno and turma.
            SQL.X(BdItem.Efa, "UPDATE Matricula SET DataFinalizacaoDeCurso = @p2 WHERE Fk_Aluno = @p0 AND Fk_Turma = @p1", pkAluno, pkTurma, data)
        End Sub

        Public Sub ApagaDataConclusao(pkAluno As Integer, pkTurma As Integer)
            SQL.X(BdItem.Efa, "UPDATE Matricula SET DataFinalizacaoDeCurso = NULL WHERE Fk_Aluno = @p0 AND Fk_Turma = @p1", pkAluno, pkTurma)
        End Sub

        ' Certifica a linha da matrícula ("Escolar": LinhaMatricula; as outras: LinhaMatriculaUfcd) na data dada, com a
        ' avaliação descritiva; venha das habilitações ou da avaliação, é a mesma linha.
        Public Sub GuardaDadosCertificacao(pkLinhaMatricula As Integer, data As String, avaliacaoDescritiva As String, tipoModulo As String, fromHabilitacao As Boolean)
            ' The key column is "Pk_" plus the table name, for example Pk_LinhaMatriculaUfcd; the
            ' date is written as the text received.
            SQL.X(BdItem.Efa, "UPDATE " & TabelaLinha(tipoModulo) & " SET Data = @p1, AvaliacaoDescritiva = @p2 WHERE Pk_" & TabelaLinha(tipoModulo) & " = @p0",
                  pkLinhaMatricula, data, avaliacaoDescritiva)
        End Sub

        Public Sub ApagaDadosCertificacao(pkLinhaMatricula As Integer, tipoModulo As String)
            ' Clears both certification fields at once, so a line is never left with only one of
            ' them.
            SQL.X(BdItem.Efa, "UPDATE " & TabelaLinha(tipoModulo) & " SET Data = NULL, AvaliacaoDescritiva = NULL WHERE Pk_" & TabelaLinha(tipoModulo) & " = @p0",
                  pkLinhaMatricula)
        End Sub

        Private Shared Function TabelaLinha(tipoModulo As String) As String
            ' Any value other than exactly "Escolar", including "Profissional" or Nothing, selects
            ' the UFCD table.
            Return If(tipoModulo = "Escolar", "LinhaMatricula", "LinhaMatriculaUfcd")
        End Function

    End Class

End Namespace
