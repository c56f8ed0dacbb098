Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices

    ' Importação de avaliações para uma turma. O ficheiro é texto, uma linha por aluno e módulo:
    ' processo;módulo;avaliação;data — o módulo pelo código designativo (módulo escolar) ou pelo código da UFCD,
    ' a data dd-mm-aaaa. Certifica a linha da matrícula (data e avaliação descritiva); linhas que não se
    ' encontram ficam por importar. Devolve o número de linhas importadas.
    Public Class ImportacaoAvaliacoes
        ''' <summary>
        ''' The turma whose enrolments every imported line updates; fixed for the life of the
        ''' instance.
        ''' </summary>
        Private ReadOnly _idTurma As Integer

        Public Sub New(idTurma As Integer)
            _idTurma = idTurma
        End Sub

        ''' <summary>
        ''' Each line is handled on its own. Malformed lines, lines with an unusable date or process
        ''' number, and lines matching no enrolment line are skipped without any error.
        ''' </summary>
        Public Function Import(caminhoFicheiro As String) As Integer
            Dim n = 0
            For Each l In IO.File.ReadAllLines(caminhoFicheiro)
                Dim c = l.Split(";"c)
                ' Lines with fewer than four fields are skipped; any fields after the date are
                ' ignored.
                If c.Length < 4 Then Continue For
                Dim data = EducacaoFormacaoAdultos.BdCurriculos.Data(c(3))
                Dim processo As Integer
                ' The line is skipped when there is no date or the process number is not an
                ' integer.
                If data Is Nothing OrElse Not Integer.TryParse(c(0).Trim, processo) Then Continue For
                ' The student is found by process number; if several rows share it, only the first
                ' one is used.
                Dim aluno = SQL.Q(BdItem.Ident, "SELECT Pk_IdentAluno FROM IdentAluno WHERE NumeroProcesso = @p0", processo)
                If aluno.Rows.Count = 0 Then Continue For
                ' One parameter array serves every query: @p0 turma, @p1 student, @p2 module code,
                ' @p3 date as dd-MM-yyyy text, @p4 evaluation. The UFCD queries append @p5.
                Dim valores = {CObj(_idTurma), aluno.Rows(0)(0), c(1).Trim, CDate(data).ToString("dd-MM-yyyy"), c(2).Trim}
                ' The code is first tried as a school module's designative code for this turma and
                ' student.
                Dim encontradas = SQL.Q(BdItem.Efa, "SELECT l.Pk_LinhaMatricula FROM LinhaMatricula l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula " &
                    "JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = l.Fk_ModuloTurma JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo " &
                    "WHERE m.Fk_Turma = @p0 AND m.Fk_Aluno = @p1 AND mo.CodigoDesignativo = @p2", valores).Rows.Count
                ' All matching lines are updated together, yet they count as one imported line.
                If encontradas > 0 Then
                    SQL.X(BdItem.Efa, "UPDATE LinhaMatricula l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = l.Fk_ModuloTurma " &
                        "JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo SET l.Data = @p3, l.AvaliacaoDescritiva = @p4 " &
                        "WHERE m.Fk_Turma = @p0 AND m.Fk_Aluno = @p1 AND mo.CodigoDesignativo = @p2", valores)
                    n += 1
                    Continue For
                End If
                ' Otherwise the code is read as a UFCD code; it may match several course UFCDs,
                ' which are tried in order.
                Dim ufcds = SQL.Q(BdItem.Misi, "SELECT Pk_CursoUfcd FROM Cursos_Ufcd WHERE CodigoUFCD = @p0", c(1).Trim).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
                For Each u In ufcds
                    ' Only the first UFCD that has an enrolment line for this student in the turma
                    ' is updated. Exit For then stops, so each file line adds at most one to the
                    ' count.
                    If SQL.Q(BdItem.Efa, "SELECT l.Pk_LinhaMatriculaUfcd FROM LinhaMatriculaUfcd l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula " &
                        "JOIN ModuloUfcdTurma mt ON mt.Pk_ModuloUfcdTurma = l.Fk_ModuloUfcdTurma WHERE m.Fk_Turma = @p0 AND m.Fk_Aluno = @p1 AND mt.Fk_Modulo = @p5", valores.Concat({CObj(u)}).ToArray).Rows.Count = 0 Then Continue For
                    SQL.X(BdItem.Efa, "UPDATE LinhaMatriculaUfcd l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula JOIN ModuloUfcdTurma mt ON mt.Pk_ModuloUfcdTurma = l.Fk_ModuloUfcdTurma " &
                        "SET l.Data = @p3, l.AvaliacaoDescritiva = @p4 WHERE m.Fk_Turma = @p0 AND m.Fk_Aluno = @p1 AND mt.Fk_Modulo = @p5", valores.Concat({CObj(u)}).ToArray)
                    n += 1
                    Exit For
                Next
            Next
            ' For example, a 10-line file with 2 bad dates and 1 line that matches nothing returns
            ' 7.
            Return n
        End Function
    End Class

End Namespace
