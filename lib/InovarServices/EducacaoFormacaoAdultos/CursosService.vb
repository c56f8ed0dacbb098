Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class CursosService

        ' Turma de um percurso PPT, PFOL ou AFCB: nova (0) com as UFCD do percurso (CursoUfcd), ou alterada.
        Public Sub CriaCursoPPT(pkTurma As Integer, pkCurso As Integer, inicio As DateTime, fim As DateTime, nomeTurma As String, fkEscola As Integer,
                                exportaMisi As Boolean, agrupa As Boolean, idTurmaExportar As Integer, financiado As Boolean, termo As Boolean, consulta As Boolean)
            ' One SET text serves both the UPDATE and the INSERT ... SET form; Designacao is
            ' copied from the Curso named by @p1 through a subquery.
            Dim campos = "Fk_Curso = @p1, Designacao = (SELECT Designacao FROM Curso WHERE Pk_Curso = @p1), Inicio = @p2, Fim = @p3, Nome = @p4, Fk_Escola = @p5, " &
                "ExportaMisi = @p6, AgrupamentoTurmas = @p7, IDTurmaExportar = @p8, Financiamento = @p9, Termo = @p10, Consulta = @p11"
            ' The order must match @p0 to @p11; @p0, pkTurma, is used only by the UPDATE's WHERE,
            ' and both dates lose their time with .Date.
            Dim valores As Object() = {pkTurma, pkCurso, inicio.Date, fim.Date, nomeTurma, fkEscola, exportaMisi, agrupa, idTurmaExportar, financiado, termo, consulta}
            If pkTurma <> 0 Then
                SQL.X(BdItem.Efa, "UPDATE Turma SET " & campos & " WHERE Pk_Turma = @p0", valores)
                Return
            End If
            pkTurma = SQL.X(BdItem.Efa, "INSERT INTO Turma SET " & campos, valores)
            ' Only a new turma gets the curso's UFCD; the update path returns before this, so a
            ' changed curso leaves the turma's UFCD as they are.
            BdCurriculos.JuntaUfcds(pkTurma, SQL.Q(BdItem.Efa, "SELECT Fk_Ufcd FROM CursoUfcd WHERE Fk_Curso = @p0", pkCurso).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        End Sub

    End Class

End Namespace
