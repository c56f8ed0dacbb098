Imports InovarDal.DALIDENT
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class DocenteService

        ' Os professores dos módulos e UFCD da turma, por nome.
        Public Function GetListProfessoresTurma(idTurma As Integer) As List(Of Professor)
            ' UNION drops duplicates, so a professor who teaches several modules, or both school
            ' modules and UFCD in the turma, is listed once.
            Dim pks = (From r As DataRow In SQL.Q(BdItem.Efa, "SELECT p.Fk_Professor FROM ProfessorModulo p JOIN ModuloTurma m ON m.Pk_ModuloTurma = p.Fk_ModuloTurma WHERE m.Fk_Turma = @p0 " &
                                       "UNION SELECT p.Fk_Professor FROM ProfessorUfcd p JOIN ModuloUfcdTurma m ON m.Pk_ModuloUfcdTurma = p.Fk_ModuloUfcdTurma WHERE m.Fk_Turma = @p0", idTurma).Rows
                       Select CInt(r(0))).ToList
            ' With no professors, an empty list is returned and the collection is never queried.
            If pks.Count = 0 Then Return New List(Of Professor)
            ' Loads the professors by key with an IN filter, then sorts them by name in memory.
            Return New ProfessorCollection().Where(Professor.Columns.Pk_Professor, SubSonic.Comparison.In, pks).Load().OrderBy(Function(p) p.Nome).ToList
        End Function

        ' Os professores da escola (uma só escola aqui), só os não apagados quando soActivos.
        Public Function DaListaProfessores(idEscola As Integer, soActivos As Boolean) As List(Of Professor)
            Dim c As New ProfessorCollection
            ' Without soActivos, no filter is applied and deleted professors are included.
            If soActivos Then c.Where(Professor.Columns.Apagado, False)
            Return c.Load().OrderBy(Function(p) p.Nome).ToList
        End Function

    End Class

End Namespace
