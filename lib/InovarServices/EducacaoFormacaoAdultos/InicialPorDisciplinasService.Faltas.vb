Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As faltas por aluno quando os sumários são por disciplina: as ausências vão para a área do sumário.
    Partial Public Class InicialPorDisciplinasService

        Public Shared Function GetAlunos(idTurma As Integer) As IEnumerable(Of DTOAlunoInicialPorDisciplina)
            Dim mods = InicialService.Modulos(idTurma).Rows.Cast(Of DataRow)().ToList()
            Dim aus = InicialService.Faltas(idTurma)
            ' As áreas dos módulos da turma e as dos sumários com faltas, uma vez cada.
            Dim areas = mods.Select(Function(m) Tuple.Create(CInt(m("IdArea")), m("Area").ToString())).Concat(aus.Select(Function(f) Tuple.Create(f.IdArea, f.Area))).GroupBy(Function(x) x.Item1).Select(Function(g) g.First()).ToList()
            Return InicialService.Alunos(idTurma).Rows.Cast(Of DataRow)().Select(Function(a) New DTOAlunoInicialPorDisciplina With {
                .Aluno = a("Nome").ToString(), .Ordem = a("Ordem"), .Situacao = a("Situacao").ToString(),
                .Disciplinas = areas.Select(Function(ar) New DTODisciplinaAlunoInicialPorDisciplina With {
                    .Disciplina = ar.Item2, .Carga = mods.Where(Function(m) m("IdArea") = ar.Item1).Sum(Function(m) CInt(m("Horas"))),
                    .Faltas = aus.Where(Function(f) f.Aluno = a("Fk_Aluno") AndAlso f.IdArea = ar.Item1).Select(Function(f) f.Falta).ToList()}).ToList()}).ToList()
        End Function

    End Class

End Namespace
