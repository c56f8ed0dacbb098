Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarDal.DALIDENT

Namespace InovarServices.EducacaoFormacaoAdultos

    ' A carga horária dos professores (CargaHorariaProfessor) por turma e área em que dão módulos.
    Partial Public Class DiversosService

        Public Function DaTodosProfessoresDasTurmas() As IEnumerable(Of Professor)
            ' UNION drops duplicates, so a professor found in both tables is loaded once.
            Dim ids = SQL.Q(BdItem.Efa, "SELECT Fk_Professor FROM ProfessorModulo UNION SELECT Fk_Professor FROM ProfessorUfcd").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)))
            ' Ids with no Professor row load as IsNew and are dropped; ToList runs the loads now,
            ' sorted by Nome.
            Return ids.Select(Function(i) New Professor(i)).Where(Function(p) Not p.IsNew).OrderBy(Function(p) p.Nome).ToList()
        End Function

        ' Uma linha por turma e área dos módulos do professor, com a carga registada (0 e chave 0 sem registo).
        Public Function DaDisciplinasTurmaDoProfessor(pkProfessor As Integer) As DataTable
            ' Pairs of turma and area come only from ProfessorModulo, made distinct in the inner
            ' select; the LEFT JOIN on professor, turma and area gives 0 load and key 0 where no
            ' record exists, the Curso LEFT JOIN keeps turmas without a curso, and rows are
            ' ordered by turma name then area.
            Return SQL.Q(BdItem.Efa, "SELECT c.Designacao AS Curso, t.Nome AS NomeTurma, IFNULL(t.Designacao, '') AS Nome, d.Designacao AS NomeDisciplina, " &
                "IFNULL(ch.CargaHoraria, 0) AS CargaHoraria, d.Pk_Disciplina AS PkDisciplina, t.Pk_Turma AS PkTurma, IFNULL(ch.Pk_CargaHorariaProfessor, 0) AS PkRegistoCargaHaria " &
                "FROM (SELECT DISTINCT mt.Fk_Turma, mo.Fk_Disciplina FROM ProfessorModulo pm JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = pm.Fk_ModuloTurma " &
                "JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo WHERE pm.Fk_Professor = @p0) x JOIN Turma t ON t.Pk_Turma = x.Fk_Turma " &
                "JOIN Disciplina d ON d.Pk_Disciplina = x.Fk_Disciplina LEFT JOIN Curso c ON c.Pk_Curso = t.Fk_Curso " &
                "LEFT JOIN CargaHorariaProfessor ch ON ch.Fk_Professor = @p0 AND ch.Fk_Turma = t.Pk_Turma AND ch.Fk_Disciplina = d.Pk_Disciplina " &
                "ORDER BY t.Nome, d.Designacao", pkProfessor)
        End Function

    End Class

End Namespace
