Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' O registo de sumários (EFA02) de um módulo ou, com sumários por área, de uma disciplina; idProf 0 = todos.
    Partial Public Class ReportService

        Public Function DaDadosEscolares(pkModuloTurma As Integer, idProf As Integer) As DataTable
            Return RegistoSumarios("Fk_Modulo = @p0 AND TipoModulo = 'Escolar'", idProf, pkModuloTurma)
        End Function

        Public Function DaDadosProfissionais(pkModuloTurma As Integer, idProf As Integer) As DataTable
            Return RegistoSumarios("Fk_Modulo = @p0 AND TipoModulo <> 'Escolar'", idProf, pkModuloTurma)
        End Function

        Public Function DaDadosEscolaresPorDisciplina(pkDisciplina As Integer, pkTurma As Integer, idProf As Integer) As DataTable
            ' The class is the optional fourth argument, hence @p2.
            Return RegistoSumarios("Fk_Modulo = 0 AND Fk_Disciplina = @p0 AND Fk_Turma = @p2", idProf, pkDisciplina, pkTurma)
        End Function

        Public Function DaDadosProfissionaisPorDisciplina(pkTurma As Integer, idProf As Integer) As DataTable
            ' Here the class goes in as the key at @p0, so @p2 stays 0 and unused.
            Return RegistoSumarios("Fk_Modulo = 0 AND Fk_Disciplina = -1 AND Fk_Turma = @p0", idProf, pkTurma)
        End Function

        ' @p1 é o professor.
        Private Function RegistoSumarios(filtro As String, idProf As Integer, chave As Integer, Optional pkTurma As Integer = 0) As DataTable
            ' Ordering names Sumario.Data because the Data alias is the formatted dd-mm-yyyy text.
            Return SQL.Q(BdItem.Efa, "SELECT NumSumario AS Numero, DATE_FORMAT(Data, '%d-%m-%Y') AS Data, HoraInicio, HoraFim, Sumario, NomeProfessor AS Professor " &
                         "FROM Sumario WHERE " & filtro & " AND (@p1 = 0 OR Fk_Professor = @p1) ORDER BY Sumario.Data, HoraInicio", chave, idProf, pkTurma)
        End Function

    End Class

End Namespace
