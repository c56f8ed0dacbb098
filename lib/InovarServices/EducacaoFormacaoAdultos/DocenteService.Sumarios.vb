Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class DocenteService

        ' O professor é o mediador (director) da turma.
        Public Function VerificaSeProfessorEDT(pkProfessor As Integer, pkTurma As Integer) As Boolean
            ' Key 0 (administration) is never the mediator, and the database is not queried for
            ' it.
            Return pkProfessor <> 0 AndAlso SQL.Q(BdItem.Efa, "SELECT 1 FROM Turma WHERE Pk_Turma = @p0 AND Fk_ProfessorDirectorTurma = @p1", pkTurma, pkProfessor).Rows.Count > 0
        End Function

        ' Os sumários de cargos (mediador) do professor na turma, os mais recentes primeiro.
        Public Function DaListaSumariosCargos(pkProfessor As Integer, idTurma As Integer) As List(Of SumarioCargo)
            ' When two sessions share a date, the later start time comes first.
            Dim t = SQL.Q(BdItem.Efa, "SELECT * FROM SumarioCargo WHERE Fk_Professor = @p0 AND Fk_Turma = @p1 ORDER BY Data DESC, HoraInicio DESC", pkProfessor, idTurma)
            Return t.Rows.Cast(Of DataRow)().Select(Function(r)
                                                         Dim s As New SumarioCargo
                                                         ' Each row is loaded into a SumarioCargo object, so
                                                         ' the caller can edit it and hand it back to
                                                         ' GravaSumarioDeCargos.
                                                         s.Load(r)
                                                         Return s
                                                     End Function).ToList()
        End Function

        ' Novo ou alterado (o lido de DaListaSumariosCargos).
        Public Sub GravaSumarioDeCargos(sumario As SumarioCargo)
            sumario.Save()
        End Sub

        Public Sub ApagaSumarioCargos(pkSumarioCargo As Integer)
            ' Deletes by key only; nothing checks the professor or the turma.
            SumarioCargo.Delete(pkSumarioCargo)
        End Sub

    End Class

End Namespace
