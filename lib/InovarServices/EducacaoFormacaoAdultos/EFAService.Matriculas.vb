Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As matrículas de uma turma (EFA Matricula, com o aluno em IDENT IdentAluno) e a avaliação dos módulos
    ' (as linhas da matrícula: LinhaMatricula nos módulos escolares, LinhaMatriculaUfcd nos outros).
    Partial Public Class EFAService

        ''' <summary>
        ''' Builds one IdentAluno per enrolment row, so each student's name, process number and
        ''' birth date come from a separate IDENT load. The enrolment dates are turned into text by
        ''' Texto. Alphabetical order wins over numbering: with both flags true the list is sorted
        ''' by Nome. With both false it is sorted by Processo.
        ''' </summary>
        Public Function DaAlunos(pkTurma As Integer, ordenacaoAlfabetica As Boolean, numeracao As Boolean) As List(Of DTOAlunosMatricula)
            ' The r(0)..r(7) indexes in the Select follow the column order of this SELECT list, so
            ' adding or reordering columns means updating every index.
            Dim lista = (From r As DataRow In SQL.Q(BdItem.Efa, "SELECT Pk_Matricula, Fk_Aluno, NumOrdem, Fk_Situacao, Data, DataSituacao, DataFinalizacaoDeCurso, ExportarMISI FROM Matricula WHERE Fk_Turma = @p0", pkTurma).Rows
                         Let a = New IdentAluno(CInt(r(1)))
                         Select New DTOAlunosMatricula With {.Pk_Matricula = r(0), .idAluno = r(1), .Nome = a.Nome, .Processo = a.NumeroProcesso, .NumOrdem = r(2),
                             .Situacao = r(3), .DataNascimento = a.Nascimento, .Data = Texto(r(4)), .DataSituacao = Texto(r(5)), .DataConclusao = Texto(r(6)), .ExportarMISI = r(7)}).ToList()
            If ordenacaoAlfabetica Then Return lista.OrderBy(Function(x) x.Nome).ToList()
            ' Reached only when alphabetical order is off; NumOrdem is the student's number within
            ' the class.
            If numeracao Then Return lista.OrderBy(Function(x) x.NumOrdem).ToList()
            Return lista.OrderBy(Function(x) x.Processo).ToList()
        End Function

        ' "dd-mm-aaaa" como as caixas de data a escrevem; "" sem data (ou com a data vazia 1900-01-01).
        Private Shared Function Texto(v As Object) As String
            ' A null column or any date in year 1900 or earlier gives "", so an empty date never
            ' shows up as a real date in the date boxes.
            If IsDBNull(v) OrElse CDate(v).Year <= 1900 Then Return ""
            ' "MM" is the month here; "mm" would be minutes.
            Return CDate(v).ToString("dd-MM-yyyy")
        End Function

        ' O aluno com o número de processo; Pk_IdentAluno 0 quando não há.
        Public Function DaDadosAlunoMatricula(numeroProcesso As Integer) As IdentAluno
            ' If several students share the process number, LIMIT 1 keeps whichever row the
            ' database returns first.
            Dim t = SQL.Q(BdItem.Ident, "SELECT Pk_IdentAluno FROM IdentAluno WHERE NumeroProcesso = @p0 LIMIT 1", numeroProcesso)
            Return If(t.Rows.Count = 0, New IdentAluno(), New IdentAluno(CInt(t.Rows(0)(0))))
        End Function

        Public Function VerificaSeAlunoEstaMatriculadoNaTurma(pkAluno As Integer, pkTurma As Integer) As Boolean
            ' True as soon as one enrolment row exists for the pair, however many duplicates there
            ' are.
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Matricula WHERE Fk_Aluno = @p0 AND Fk_Turma = @p1", pkAluno, pkTurma).Rows.Count > 0
        End Function

        ' Matricula o aluno na turma com a data dada e cria as linhas da matrícula nos módulos da turma.
        Public Function GuardaNovoAluno(aluno As IdentAluno, pkTurma As Integer, dataInicio As Date) As Matricula
            ' The enrolment starts with Fk_Situacao 1, and the value returned by SQL.X is taken as
            ' the new Pk_Matricula. It must be inserted first because both line inserts below
            ' refer to that key.
            Dim pk = CInt(SQL.X(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao) VALUES (@p0, @p1, @p2, 1)", aluno.Pk_IdentAluno, pkTurma, dataInicio))
            ' One LinhaMatricula per school module the class has right now. Modules added to the
            ' class later get no line from this method.
            SQL.X(BdItem.Efa, "INSERT INTO LinhaMatricula (Fk_ModuloTurma, Fk_Matricula) SELECT Pk_ModuloTurma, @p0 FROM ModuloTurma WHERE Fk_Turma = @p1", pk, pkTurma)
            ' The same for the class's UFCD modules, one LinhaMatriculaUfcd each.
            SQL.X(BdItem.Efa, "INSERT INTO LinhaMatriculaUfcd (Fk_ModuloUfcdTurma, Fk_Matricula) SELECT Pk_ModuloUfcdTurma, @p0 FROM ModuloUfcdTurma WHERE Fk_Turma = @p1", pk, pkTurma)
            Return New Matricula(pk)
        End Function

        Public Sub GuardaDataMatricula(pkMatricula As Integer, pkTurma As Integer, pkAluno As Integer, data As String)
            ' Only the enrolment key and the date are used. The date text is converted by
            ' BdCurriculos.Data before it is stored.
            SQL.X(BdItem.Efa, "UPDATE Matricula SET Data = @p1 WHERE Pk_Matricula = @p0", pkMatricula, BdCurriculos.Data(data))
        End Sub

        Public Sub ApagarAlunoMatriculado(pkMatricula As Integer, pkTurma As Integer, motivo As String)
            ' The rows that point at the enrolment are removed first (school lines, UFCD lines,
            ' contracts), and the Matricula row itself goes last.
            SQL.X(BdItem.Efa, "DELETE FROM LinhaMatricula WHERE Fk_Matricula = @p0", pkMatricula)
            SQL.X(BdItem.Efa, "DELETE FROM LinhaMatriculaUfcd WHERE Fk_Matricula = @p0", pkMatricula)
            SQL.X(BdItem.Efa, "DELETE FROM ContratosEFA WHERE Fk_Matricula = @p0", pkMatricula)
            SQL.X(BdItem.Efa, "DELETE FROM Matricula WHERE Pk_Matricula = @p0", pkMatricula)
        End Sub

        Public Sub GuardaOrdem(lista As List(Of DTOAlunosMatricula))
            ' Each item is saved by its own UPDATE through GuardaOrdemIndividual; an empty list
            ' changes nothing.
            For Each m In lista
                GuardaOrdemIndividual(m.Pk_Matricula, m.NumOrdem)
            Next
        End Sub

        Public Sub GuardaOrdemIndividual(pkMatricula As Integer, numero As Integer)
            SQL.X(BdItem.Efa, "UPDATE Matricula SET NumOrdem = @p1 WHERE Pk_Matricula = @p0", pkMatricula, numero)
        End Sub

        ' Passa as matrículas da turma com a data "de" para a data "para".
        Public Sub AlteraDatas(de As DateTime, para As DateTime, pkTurma As Integer)
            ' Both dates are cut to the day, and only enrolments whose Data equals "de" exactly
            ' are moved. Enrolments with any other date are left as they are.
            SQL.X(BdItem.Efa, "UPDATE Matricula SET Data = @p1 WHERE Fk_Turma = @p2 AND Data = @p0", de.Date, para.Date, pkTurma)
        End Sub

        Public Function DaPk_Matricula(pkLinhaMatricula As Integer, tipoModulo As String) As Integer
            ' TabelaLinha picks the line table for the module type, and the key column is "Pk_"
            ' followed by that table name. A missing line gives 0.
            Dim t = SQL.Q(BdItem.Efa, "SELECT Fk_Matricula FROM " & TabelaLinha(tipoModulo) & " WHERE Pk_" & TabelaLinha(tipoModulo) & " = @p0", pkLinhaMatricula)
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

        Public Function DaLinhaMatricula(pkMatricula As Integer) As Matricula
            Return New Matricula(pkMatricula)
        End Function

        Public Sub GuardaInfoInteresse(pkMatricula As Integer, texto As String)
            SQL.X(BdItem.Efa, "UPDATE Matricula SET InformacoesComInteresse = @p1 WHERE Pk_Matricula = @p0", pkMatricula, texto)
        End Sub

        ' Os alunos da turma para os cartões de estudante.
        Public Function cartaoEstudante(idTurma As Integer) As DataTable
            Dim t As New DataTable
            ' Every column is added untyped, so the birth date is stored as already formatted
            ' text.
            For Each c In {"Processo", "Nome", "Nascimento", "Pk_IdentAluno"} : t.Columns.Add(c) : Next
            ' Uses alphabetical order (True, False), so the cards come out sorted by name.
            For Each m In DaAlunos(idTurma, True, False)
                t.Rows.Add(m.Processo, m.Nome, m.DataNascimento.ToString("dd-MM-yyyy"), m.idAluno)
            Next
            Return t
        End Function

        ' A avaliação de cada matrícula no módulo da turma, com as horas dadas (sumários do módulo) e as de falta.
        Public Function DaAvaliacao(pkModuloTurma As Integer, tipoModulo As String, idTurma As Integer) As List(Of DTOAvaliacaoPorModulo)
            ' "Escolar" reads the school line table through Fk_ModuloTurma. Any other type reads
            ' the UFCD line table through Fk_ModuloUfcdTurma.
            Dim tab = TabelaLinha(tipoModulo), fk = If(tipoModulo = "Escolar", "Fk_ModuloTurma", "Fk_ModuloUfcdTurma")
            ' The join with Matricula supplies the student key and NumOrdem. Each row then goes
            ' through Linha, which runs the summary and absence queries again for that student.
            Return (From r As DataRow In SQL.Q(BdItem.Efa, "SELECT l.Pk_" & tab & ", m.Fk_Aluno, l.Data, l.AvaliacaoDescritiva, m.NumOrdem FROM " & tab & " l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula WHERE l." & fk & " = @p0", pkModuloTurma).Rows
                    Let a = New IdentAluno(CInt(r(1)))
                    Select Linha(CInt(r(0)), tipoModulo, pkModuloTurma, a.Nome, a.NumeroProcesso, a.Pk_IdentAluno, r(2).ToString, r(3).ToString, CInt(r(4)))).ToList()
        End Function

        ' A linha do aluno acabado de matricular (pkMatricula) no módulo mostrado; Nothing se lá não tem linha.
        Public Function DaDadosAvaliacao(pkMatricula As Integer, tipoModulo As String, pkModuloTurma As Integer, nomeAluno As String, processo As Integer, pkAluno As Integer) As DTOAvaliacaoPorModulo
            Dim tab = TabelaLinha(tipoModulo), fk = If(tipoModulo = "Escolar", "Fk_ModuloTurma", "Fk_ModuloUfcdTurma")
            ' Looks for the line by enrolment and module, so it is found only when the enrolment
            ' has a line in that module.
            Dim t = SQL.Q(BdItem.Efa, "SELECT Pk_" & tab & ", Data, AvaliacaoDescritiva FROM " & tab & " WHERE Fk_Matricula = @p0 AND " & fk & " = @p1", pkMatricula, pkModuloTurma)
            If t.Rows.Count = 0 Then Return Nothing
            ' Ordem is 0 here because the enrolment's NumOrdem is not read.
            Return Linha(CInt(t.Rows(0)(0)), tipoModulo, pkModuloTurma, nomeAluno, processo, pkAluno, t.Rows(0)(1).ToString, t.Rows(0)(2).ToString, 0)
        End Function

        Private Shared Function Linha(pk As Integer, tipoModulo As String, pkModuloTurma As Integer, nome As String, processo As Integer, pkAluno As Integer, data As String, avaliacao As String, ordem As Integer) As DTOAvaliacaoPorModulo
            ' A line counts as assessed when it has a non-empty Data.
            Dim d As New DTOAvaliacaoPorModulo(pk, nome, data <> "", data, avaliacao, processo, pkAluno, False) With {.ordem = ordem}
            ' Sumario.TipoModulo holds "Escolar" or "Profissional", so every non-school type is
            ' looked up as "Profissional".
            Dim tipo = If(tipoModulo = "Escolar", "Escolar", "Profissional")
            For Each s As DataRow In SQL.Q(BdItem.Efa, "SELECT Pk_Sumario, HoraInicio, HoraFim FROM Sumario WHERE Fk_Modulo = @p0 AND TipoModulo = @p1", pkModuloTurma, tipo).Rows
                ' Each summary adds HoraFim minus HoraInicio. For example, 09:00–12:00 plus
                ' 14:00–15:30 gives 3 + 1.5 = 4.5 hours.
                d.horasDeFormacao += Horas(s(2).ToString) - Horas(s(1).ToString)
                ' Only this student's absences in that summary that are not marked Recuperada are
                ' counted as missed hours.
                For Each f As DataRow In SQL.Q(BdItem.Efa, "SELECT HorasAusencia FROM Ausencia WHERE Fk_Sumario = @p0 AND Fk_Aluno = @p1 AND Recuperada = 0", s(0), pkAluno).Rows
                    d.horasDeFalta += Horas(f(0).ToString)
                Next
            Next
            ' Rounding to two decimals happens before the percentage is taken.
            d.horasDeFormacao = Math.Round(d.horasDeFormacao, 2) : d.horasDeFalta = Math.Round(d.horasDeFalta, 2)
            ' Example: 4.5 hours given and 1.5 missed gives (4.5 − 1.5) × 100 / 4.5 = 66.67,
            ' rounded to 66.7. With no hours given, the percentage keeps the DTO's own value.
            If d.horasDeFormacao > 0 Then d.percentagemDeFormacao = Math.Round((d.horasDeFormacao - d.horasDeFalta) * 100 / d.horasDeFormacao, 1)
            Return d
        End Function

        ' "h:mm" em horas.
        Private Shared Function Horas(texto As String) As Double
            Dim p = Split(texto, ":")
            ' Val reads the leading number of each part. So "2:30" gives 2 + 30/60 = 2.5, "3"
            ' gives 3 and "" gives 0.
            Return Val(p(0)) + If(p.Length > 1, Val(p(1)) / 60, 0)
        End Function

    End Class

End Namespace
