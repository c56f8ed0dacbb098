Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class EFAService

        ' Os módulos da turma: os escolares e, num curso profissional (tipo), as UFCD; com professor (pkProf <> 0)
        ' só os seus. Modulo é o código (a UFCD leva também o nome).
        Public Function DaModulosDaTurma(pkTurma As Integer, tipo As Boolean, pkProf As Integer) As List(Of DTOModulosPorTurma)
            ' Two halves joined by UNION ALL. @p1 = 0 turns off the teacher filter in both halves.
            ' @p2 (tipo) gates the UFCD half, so with tipo false only school modules come back.
            ' LEFT JOINs keep modules with no catalogue row, giving '' and 0 hours. UFCD rows
            ' carry Fk_Disciplina -1. The UFCD catalogue is read from the MISI database named by
            ' InicialService.Bd. ORDER BY Tipo lists "Escolar" before "Profissional".
            Dim t = SQL.Q(BdItem.Efa, "SELECT mt.Pk_ModuloTurma, mt.Fk_Modulo, IFNULL(m.CodigoDesignativo, '') AS Modulo, IFNULL(m.Horas, 0) AS Horas, IFNULL(m.Fk_Disciplina, 0) AS Fk_Disciplina, 'Escolar' AS Tipo " &
                "FROM ModuloTurma mt LEFT JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo WHERE mt.Fk_Turma = @p0 " &
                "AND (@p1 = 0 OR mt.Pk_ModuloTurma IN (SELECT Fk_ModuloTurma FROM ProfessorModulo WHERE Fk_Professor = @p1)) UNION ALL " &
                "SELECT mu.Pk_ModuloUfcdTurma, mu.Fk_Modulo, CONCAT(IFNULL(u.CodigoUFCD, ''), ' - ', IFNULL(u.Ufcd, '')), IFNULL(u.Horas, 0), -1, 'Profissional' " &
                "FROM ModuloUfcdTurma mu LEFT JOIN " & InicialService.Bd(BdItem.Misi) & ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE @p2 AND mu.Fk_Turma = @p0 " &
                "AND (@p1 = 0 OR mu.Pk_ModuloUfcdTurma IN (SELECT Fk_ModuloUfcdTurma FROM ProfessorUfcd WHERE Fk_Professor = @p1)) ORDER BY Tipo, Modulo", pkTurma, pkProf, tipo)
            ' r(0)..r(5) follow the column order of the first SELECT, which also names the UFCD
            ' half's columns.
            Return t.Rows.Cast(Of DataRow)().Select(Function(r) New DTOModulosPorTurma With {.Pk_ModuloTurma = r(0), .Fk_Modulo = r(1), .Modulo = r(2),
                .Horas = r(3), .FK_Disciplina = r(4), .Tipo = r(5)}).ToList()
        End Function

        Public Function VerificaModuloTemSumariosEscolar(pkModuloTurma As Integer) As Boolean
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Sumario WHERE Fk_Modulo = @p0 AND TipoModulo = 'Escolar' LIMIT 1", pkModuloTurma).Rows.Count > 0
        End Function

        Public Function VerificaModuloTemSumariosPro(pkModuloTurma As Integer) As Boolean
            ' Any TipoModulo other than "Escolar" counts as a professional summary.
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Sumario WHERE Fk_Modulo = @p0 AND TipoModulo <> 'Escolar' LIMIT 1", pkModuloTurma).Rows.Count > 0
        End Function

        ' A turma está encerrada (tem termo).
        Public Shared Function TurmaComTermo(pkTurma As Integer) As Boolean
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Turma WHERE Pk_Turma = @p0 AND Termo = 1", pkTurma).Rows.Count > 0
        End Function

        ' Os professores dos módulos da disciplina na turma (as UFCD com tipo "Profissional").
        Public Function DaDadosRegistoProfessores(pkTurma As Integer, pkDisciplina As Integer, tipoModulo As String) As List(Of DTOProfessorModulo)
            ' For "Escolar", only teachers of modules in that subject are returned. For any other
            ' type, the subject is not filtered, so every UFCD teacher of the class is returned.
            ' DISTINCT lists a teacher once even with several modules.
            Dim t = SQL.Q(BdItem.Efa, If(tipoModulo = "Escolar",
                "SELECT DISTINCT p.Fk_Professor FROM ProfessorModulo p JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = p.Fk_ModuloTurma JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo WHERE mt.Fk_Turma = @p0 AND m.Fk_Disciplina = @p1",
                "SELECT DISTINCT p.Fk_Professor FROM ProfessorUfcd p JOIN ModuloUfcdTurma mu ON mu.Pk_ModuloUfcdTurma = p.Fk_ModuloUfcdTurma WHERE mu.Fk_Turma = @p0"), pkTurma, pkDisciplina)
            Return t.Rows.Cast(Of DataRow)().Select(Function(r) New DTOProfessorModulo With {.Fk_Professor = r(0)}).ToList()
        End Function

    End Class

End Namespace
