Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As listas de turmas por perfil (cabeçalho, faltas, actas, turmas…).
    Partial Public Class EFAService

        ''' <summary>
        ''' The LEFT JOIN keeps classes with no course, whose Percurso and Niveis then come out as
        ''' "".
        ''' </summary>
        Private Const SqlTurmas = "SELECT t.*, c.Designacao AS Percurso, c.Niveis FROM Turma t LEFT JOIN Curso c ON c.Pk_Curso = t.Fk_Curso"

        Public Function DaTurmas() As List(Of DTOTurma)
            Return Turmas("")
        End Function

        ' As turmas que o professor dirige ou onde tem módulos (escolares ou UFCD).
        Public Function DaTurmasDoProfessor(pkProfessor As Integer) As List(Of DTOTurma)
            ' The one value fills @p0 in all three conditions: class director, school-module
            ' teacher or UFCD teacher.
            Return Turmas(" WHERE t.Fk_ProfessorDirectorTurma = @p0" &
                " OR t.Pk_Turma IN (SELECT mt.Fk_Turma FROM ModuloTurma mt JOIN ProfessorModulo pm ON pm.Fk_ModuloTurma = mt.Pk_ModuloTurma WHERE pm.Fk_Professor = @p0)" &
                " OR t.Pk_Turma IN (SELECT mu.Fk_Turma FROM ModuloUfcdTurma mu JOIN ProfessorUfcd pu ON pu.Fk_ModuloUfcdTurma = mu.Pk_ModuloUfcdTurma WHERE pu.Fk_Professor = @p0)", pkProfessor)
        End Function

        Public Function DaTurmasParaConsulta() As List(Of DTOTurma)
            Return Turmas(" WHERE t.Consulta = 1")
        End Function

        ' O nome da turma actual do aluno: a da matrícula mais recente, as abertas primeiro; "" sem matrícula.
        Public Shared Function DaTurmaAluno(pkAluno As Integer) As String
            ' ORDER BY Termo puts open classes (0) before closed ones (1). Within those, the
            ' latest enrolment date wins, and the highest enrolment key breaks ties on the same
            ' date.
            Dim t = SQL.Q(BdItem.Efa, "SELECT t.Nome FROM Matricula m JOIN Turma t ON t.Pk_Turma = m.Fk_Turma WHERE m.Fk_Aluno = @p0 ORDER BY t.Termo, m.Data DESC, m.Pk_Matricula DESC LIMIT 1", pkAluno)
            Return If(t.Rows.Count = 0, "", t.Rows(0)("Nome").ToString())
        End Function

        Private Shared Function Turmas(filtro As String, ParamArray valores As Object()) As List(Of DTOTurma)
            ' The filter goes between the base query and ORDER BY t.Nome, and the values are bound
            ' in order to @p0, @p1 and so on.
            Return SQL.Q(BdItem.Efa, SqlTurmas & filtro & " ORDER BY t.Nome", valores).Rows.Cast(Of DataRow).Select(AddressOf ParaDTO).ToList()
        End Function

        Private Shared Function ParaDTO(r As DataRow) As DTOTurma
            ' Nullable date columns become "dd-MM-yyyy" or "".
            Dim d = Function(c As String) If(IsDBNull(r(c)), "", CDate(r(c)).ToString("dd-MM-yyyy"))
            ' A class named "A" with designation "B" gets the summary name "A - B". With no
            ' designation, it gets just "A".
            Dim nome = r("Nome").ToString(), desig = r("Designacao").ToString()
            Return New DTOTurma With {
                .Pk_Turma = r("Pk_Turma"), .Pk_Curso = r("Fk_Curso"), .NomeTurma = nome,
                .NomeTurmaSumario = If(desig = "", nome, nome & " - " & desig), .Designacao = desig,
                .Percurso = r("Percurso").ToString(), .Disciplina = r("LinguaEstrangeira").ToString(), .Inicio = d("Inicio"), .Fim = d("Fim"),
                .Termo = CBool(r("Termo")), .Financiamento = CBool(r("Financiamento")), .Niveis = r("Niveis").ToString(),
                .CodigoReferenciaUFCD = r("CodigoReferenciaUFCD"), .CodigoMISI = r("Cod_Misi"), .Fk_DirectorTurma = r("Fk_ProfessorDirectorTurma"),
                .idEscola = r("Fk_Escola"), .ExpTurma = CBool(r("ExportaMisi")), .AgrupamentoTurma = CBool(r("AgrupamentoTurmas")),
                .IDTurmaExportacao = r("IDTurmaExportar"), .TurmaParaConsulta = CBool(r("Consulta")), .FCT = CBool(r("FCT")),
                .DataFinalizacaoDeCurso = New Date(1900, 1, 1)}
        End Function

    End Class

End Namespace
