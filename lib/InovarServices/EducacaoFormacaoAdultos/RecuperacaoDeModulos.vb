Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As unidades obrigatórias do percurso da turma que lhe faltam.
    Partial Public Class RecuperacaoDeModulos

        ''' <summary>
        ''' Lists the course's non-optional modules that have no ModuloTurma link for the class yet,
        ''' ordered by designative code; SaveModulos adds one such link per module given, after
        ''' which those modules no longer appear in this list.
        ''' </summary>
        Public Function GetModulosEmFalta(idTurma As Integer) As IEnumerable(Of DTOUnidadesOpcionais)
            Return SQL.Q(BdItem.Efa, "SELECT m.Pk_Modulo, m.Designacao FROM Turma t JOIN CursoModulo cm ON cm.Fk_Curso = t.Fk_Curso AND cm.Opcional = 0 " &
                "JOIN Modulo m ON m.Pk_Modulo = cm.Fk_Modulo WHERE t.Pk_Turma = @p0 AND m.Pk_Modulo NOT IN (SELECT Fk_Modulo FROM ModuloTurma WHERE Fk_Turma = @p0) " &
                "ORDER BY m.CodigoDesignativo", idTurma).Rows.Cast(Of DataRow) _
                .Select(Function(r) New DTOUnidadesOpcionais With {.Pk_Modulo = r("Pk_Modulo"), .Designacao = r("Designacao").ToString()}).ToList()
        End Function

        Public Sub SaveModulos(idTurma As Integer, modulos As List(Of DTOUnidadesOpcionais))
            ' Each module gets its own INSERT; an empty list writes nothing.
            For Each m In modulos
                SQL.X(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m.Pk_Modulo, idTurma)
            Next
        End Sub

    End Class

End Namespace
