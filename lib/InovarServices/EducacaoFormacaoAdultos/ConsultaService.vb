Imports InovarDal.DALIDENT
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' A consulta das faltas de uma turma (utilizadores de consulta).
    Public Class ConsultaService

        ' Os alunos matriculados na turma.
        Public Function DaListaAlunosTurma(pkTurma As Integer) As IdentAlunoCollection
            Dim pks = SQL.Q(BdItem.Efa, "SELECT Fk_Aluno FROM Matricula WHERE Fk_Turma = @p0", pkTurma).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToList()
            If pks.Count = 0 Then Return New IdentAlunoCollection
            Return New IdentAlunoCollection().Where("Pk_IdentAluno", SubSonic.Comparison.In, pks).Load()
        End Function

        ' As ausências do aluno nos sumários da turma: HoraInicio, HoraFim, HorasAusencia, Data.
        Public Function DaAusenciasDoAluno(pkAluno As Integer, pkTurma As Integer) As DataTable
            Return SQL.Q(BdItem.Efa, "SELECT s.HoraInicio, s.HoraFim, a.HorasAusencia, s.Data" & SumarioService.DeSumarios &
                         "JOIN Ausencia a ON a.Fk_Sumario = s.Pk_Sumario WHERE a.Fk_Aluno = @p0 AND " & SumarioService.TurmaDoSumario & " = @p1 " &
                         "AND a.HorasAusencia NOT IN ('', '00:00')", pkAluno, pkTurma)
        End Function

    End Class

End Namespace
