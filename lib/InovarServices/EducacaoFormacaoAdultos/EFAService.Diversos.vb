Imports InovarDal.DALIDENT
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class EFAService

        ' Os alunos (IDENT) matriculados na turma, por nome.
        Public Function DaAlunosIdent(pkTurma As Integer) As List(Of IdentAluno)
            ' Repeated enrolments of the same student in the class collapse through DISTINCT, so
            ' each student key appears once in the list.
            Dim ids = SQL.Q(BdItem.Efa, "SELECT DISTINCT Fk_Aluno FROM Matricula WHERE Fk_Turma = @p0", pkTurma).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
            ' With no enrolments, an empty list is returned and the IDENT query is not run.
            If ids.Count = 0 Then Return New List(Of IdentAluno)
            ' Loads from IDENT only the students whose key is among the collected ids, then sorts
            ' them by Nome in memory.
            Return New IdentAlunoCollection().Where("Pk_IdentAluno", SubSonic.Comparison.In, ids).Load().OrderBy(Function(a) a.Nome).ToList()
        End Function

    End Class

End Namespace
