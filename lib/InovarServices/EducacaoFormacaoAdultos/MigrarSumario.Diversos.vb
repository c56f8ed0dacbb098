Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class MigrarSumario

        ' Os sumários guardados por disciplina (sem módulo), cada um com os módulos da sua turma nessa disciplina
        ' (id do ModuloTurma, ou do ModuloUfcdTurma na Formação Tecnológica, -1).
        Public Shared Function GetMainData() As List(Of DTOSumario)
            ' Loads every summary saved against a discipline without a module, oldest first, and
            ' attaches to each the modules its class has for that discipline, so each can be
            ' placed in a module. The module lists are built by Modulos and cached per class and
            ' discipline, so all summaries of the same pair share one dictionary instance.
            ' UpdateSumario then writes a module id into each summary's Fk_Modulo; the ids it
            ' expects are of the same kind as the keys of dicMods.
            Dim t = SQL.Q(BdItem.Efa, "SELECT s.Pk_Sumario, s.Fk_Turma, IFNULL(t.Nome, '') AS Turma, s.Fk_Disciplina, IF(s.Fk_Disciplina = -1, 'Formação Tecnológica', IFNULL(d.Designacao, '')) AS Disciplina, " &
                "s.Data, s.HoraInicio, s.HoraFim, IFNULL(s.Sumario, '') AS Sumario, s.NomeProfessor FROM Sumario s LEFT JOIN Turma t ON t.Pk_Turma = s.Fk_Turma " &
                "LEFT JOIN Disciplina d ON d.Pk_Disciplina = s.Fk_Disciplina WHERE s.Fk_Modulo = 0 AND s.Fk_Disciplina <> 0 ORDER BY s.Data, s.HoraInicio")
            Dim mods As New Dictionary(Of String, Dictionary(Of Integer, String))
            Dim l As New List(Of DTOSumario)
            For Each r As DataRow In t.Rows
                ' The cache key is class and discipline joined by a slash, e.g. class 12 with
                ' Formação Tecnológica gives "12/-1", so Modulos runs once per pair.
                Dim k = r("Fk_Turma") & "/" & r("Fk_Disciplina")
                If Not mods.ContainsKey(k) Then mods(k) = Modulos(r("Fk_Turma"), r("Fk_Disciplina"))
                l.Add(New DTOSumario With {.idSumario = r("Pk_Sumario"), .idTurma = r("Fk_Turma"), .turma = r("Turma"), .idDisciplina = r("Fk_Disciplina"),
                      .disciplina = r("Disciplina"), .dicMods = mods(k), .data = r("Data"), .inicio = r("HoraInicio"), .fim = r("HoraFim"), .sumario = r("Sumario"), .professor = r("NomeProfessor")})
            Next
            Return l
        End Function

        Private Shared Function Modulos(idTurma As Integer, idDisciplina As Integer) As Dictionary(Of Integer, String)
            ' Discipline -1 takes the class's ModuloUfcdTurma rows, named from Cursos_Ufcd in the
            ' Misi database; any other discipline takes the ModuloTurma rows whose module belongs
            ' to that discipline.
            Dim t = If(idDisciplina = -1,
                SQL.Q(BdItem.Efa, "SELECT mu.Pk_ModuloUfcdTurma, IFNULL(u.Ufcd, '') FROM ModuloUfcdTurma mu LEFT JOIN " & InicialService.Bd(BdItem.Misi) & ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE mu.Fk_Turma = @p0", idTurma),
                SQL.Q(BdItem.Efa, "SELECT mt.Pk_ModuloTurma, IFNULL(m.Designacao, '') FROM ModuloTurma mt JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo WHERE mt.Fk_Turma = @p0 AND m.Fk_Disciplina = @p1", idTurma, idDisciplina))
            ' Column 0 is each table's own key and column 1 the name, with NULL names already
            ' turned into empty text by IFNULL.
            Return t.Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) CStr(r(1)))
        End Function

        ' Põe cada sumário (chave) no módulo dado (valor).
        Public Shared Sub UpdateSumario(paraModulo As Dictionary(Of Integer, Integer))
            ' One UPDATE per pair; a key with no matching summary changes nothing.
            For Each p In paraModulo
                SQL.X(BdItem.Efa, "UPDATE Sumario SET Fk_Modulo = @p0 WHERE Pk_Sumario = @p1", p.Value, p.Key)
            Next
        End Sub

    End Class

End Namespace
