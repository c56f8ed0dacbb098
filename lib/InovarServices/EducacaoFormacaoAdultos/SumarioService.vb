Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Os sumários das aulas: por módulo da turma (TipoModulo "Escolar" = ModuloTurma, outro = ModuloUfcdTurma) ou,
    ' com "sumários por área", por disciplina da turma sem módulo (-1 = Formação Tecnológica); as ausências dos
    ' alunos em cada sumário ("HH:mm", "00:00" = presente) e os documentos anexos.
    Public Class SumarioService

        ' A turma de um sumário: a do seu módulo ou, sem módulo, a do próprio sumário.
        Friend Const DeSumarios = " FROM Sumario s LEFT JOIN ModuloTurma mt ON s.TipoModulo = 'Escolar' AND mt.Pk_ModuloTurma = s.Fk_Modulo " &
            "LEFT JOIN ModuloUfcdTurma mu ON s.TipoModulo <> 'Escolar' AND mu.Pk_ModuloUfcdTurma = s.Fk_Modulo "
        ''' <summary>
        ''' Reads and writes lesson summaries with their absences, attachments and deletion record.
        ''' Lists by module and by area both go through Sumarios; saves from both screens go through
        ''' Guarda, which normalises times with Hora, the same form ExisteSumarioIgual compares
        ''' against. Absences are saved one student at a time with GuardaAusencia, using the
        ''' Pk_Ausencia that PreencheAlunos returns, 0 meaning none yet. TurmaDoSumario, used with
        ''' DeSumarios, takes the class of the summary's module and falls back to the summary's own
        ''' Fk_Turma only when no module row joins.
        ''' </summary>
        Friend Const TurmaDoSumario = "COALESCE(mt.Fk_Turma, mu.Fk_Turma, s.Fk_Turma)"

        ' A configuração: a primeira linha, a mesma que DiversosService.DaConfiguracoes lê (SumariosPorArea).
        Public Function DaDadosConfiguracoes() As ConfiguracaoDiversos
            ' Only the row with the lowest key is read; with an empty table the result is a new
            ' ConfiguracaoDiversos that was never loaded.
            Dim t = SQL.Q(BdItem.Efa, "SELECT * FROM ConfiguracaoDiversos ORDER BY Pk_ConfiguracaoDiversos LIMIT 1")
            Dim c As New ConfiguracaoDiversos
            If t.Rows.Count > 0 Then c.Load(t.Rows(0))
            Return c
        End Function

        Public Function PreencheSumarios(pkModuloTurma As Integer, tipoModulo As String) As List(Of DTOSumario)
            Return Sumarios("s.Fk_Modulo = @p0 AND s.TipoModulo = @p1", pkModuloTurma, tipoModulo)
        End Function

        Public Function PreencheSumariosDisciplina(pkDisciplina As Integer, pkTurma As Integer, subTipo As String) As List(Of DTOSumario)
            ' Area summaries are those with Fk_Modulo 0, the value GuardaSumarioDisciplina writes.
            Return Sumarios("s.Fk_Modulo = 0 AND s.Fk_Disciplina = @p0 AND s.Fk_Turma = @p1 AND s.TipoModulo = @p2", pkDisciplina, pkTurma, subTipo)
        End Function

        ' Os mais recentes primeiro.
        Private Function Sumarios(filtro As String, ParamArray valores As Object()) As List(Of DTOSumario)
            ' The filter's @p0, @p1 and so on take the values in the order they are passed.
            Dim t = SQL.Q(BdItem.Efa, "SELECT * FROM Sumario s WHERE " & filtro & " ORDER BY s.Data DESC, s.HoraInicio DESC", valores)
            ' Start and end become the summary's day plus the stored time, e.g. a stored "09:30"
            ' gives that day at 09:30; the stored value must parse as a TimeSpan.
            Return t.Rows.Cast(Of DataRow)().Select(Function(r) New DTOSumario With {
                .Pk_Sumario = r("Pk_Sumario"), .Fk_Modulo = r("Fk_Modulo"), .NumSumario = r("NumSumario"), .Data = r("Data"),
                .HoraInicio = CDate(r("Data")).Add(TimeSpan.Parse(r("HoraInicio"))), .HoraFim = CDate(r("Data")).Add(TimeSpan.Parse(r("HoraFim"))),
                .Sumario = r("Sumario").ToString(), .NomeProfessor = r("NomeProfessor"), .fkProfessor = r("Fk_Professor")}).ToList()
        End Function

        ' Os alunos matriculados na turma com a sua ausência no sumário; matriculado = situação 1 (Matriculado) ou
        ' saída só depois da data.
        Public Function PreencheAlunos(pkTurma As Integer, fkSumario As Integer, data As Date) As List(Of DTOAlunosSumario)
            ' All enrolments of the class come back; Matriculado is 1 for situation 1 or a
            ' situation date after the given day, and a NULL situation date makes it 0. Without an
            ' absence row, Pk_Ausencia is 0 and HorasAusencia is empty.
            Dim t = SQL.Q(BdItem.Efa, "SELECT m.Fk_Aluno, IFNULL(i.Nome, '') AS Nome, IFNULL(i.NumeroProcesso, 0) AS Processo, m.NumOrdem, " &
                "IFNULL(m.Fk_Situacao = 1 OR m.DataSituacao > @p2, 0) AS Matriculado, IFNULL(a.Pk_Ausencia, 0) AS Pk_Ausencia, " &
                "IFNULL(a.HorasAusencia, '') AS HorasAusencia, IFNULL(a.Justificada, 0) AS Justificada FROM Matricula m " &
                "LEFT JOIN " & InicialService.Bd(BdItem.Ident) & ".IdentAluno i ON i.Pk_IdentAluno = m.Fk_Aluno " &
                "LEFT JOIN Ausencia a ON a.Fk_Sumario = @p1 AND a.Fk_Aluno = m.Fk_Aluno WHERE m.Fk_Turma = @p0", pkTurma, fkSumario, data)
            Return t.Rows.Cast(Of DataRow)().Select(Function(r) New DTOAlunosSumario With {
                .Fk_aluno = r("Fk_Aluno"), .Nome = r("Nome"), .Processo = r("Processo"), .Ordem = r("NumOrdem"), .Matriculado = CBool(r("Matriculado")),
                .Pk_Ausencia = r("Pk_Ausencia"), .Ausencia = r("HorasAusencia"), .Justificada = CBool(r("Justificada"))}).ToList()
        End Function

        ' Nova (chave 0) ou alterada.
        Public Function GuardaAusencia(pkAusencia As Integer, fkSumario As Integer, fkAluno As Integer, horasAusencia As String) As Ausencia
            ' A 0 key inserts and takes the value SQL.X returns as the new key.
            If pkAusencia = 0 Then
                pkAusencia = SQL.X(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES (@p0, @p1, @p2)", fkSumario, fkAluno, horasAusencia)
            Else
                ' An update changes only the hours; the summary and student given are returned but
                ' not written.
                SQL.X(BdItem.Efa, "UPDATE Ausencia SET HorasAusencia = @p1 WHERE Pk_Ausencia = @p0", pkAusencia, horasAusencia)
            End If
            ' The returned key lets the next save of the same absence update instead of inserting
            ' again.
            Return New Ausencia With {.Pk_Ausencia = pkAusencia, .Fk_Aluno = fkAluno, .HorasAusencia = horasAusencia}
        End Function

        ' "" quando a turma não tem já um sumário nesse dia com as mesmas horas.
        Public Function ExisteSumarioIgual(data As String, horaInicio As String, horaFim As String, pkTurma As Integer, fkModulo As Integer,
                                           tipoModulo As String, fkDisciplina As Integer, sumariosPorDisciplina As Boolean) As String
            ' Times go through Hora so "8:00" matches the stored "08:00"; only class, day and
            ' times are compared.
            Dim t = SQL.Q(BdItem.Efa, "SELECT s.NumSumario" & DeSumarios & "WHERE " & TurmaDoSumario & " = @p0 AND s.Data = @p1 AND s.HoraInicio = @p2 AND s.HoraFim = @p3",
                          pkTurma, CDate(data).Date, Hora(horaInicio), Hora(horaFim))
            If t.Rows.Count = 0 Then Return ""
            Return "Já existe um sumário desta turma em " & CDate(data).ToString("dd-MM-yyyy") & " das " & Hora(horaInicio) & " às " & Hora(horaFim) & "."
        End Function

        Public Sub GuardaSumario(pkSumario As Integer, numSumario As Integer, fkModulo As Integer, data As Date, horaInicio As String, horaFim As String,
                                 tempo As Integer, texto As String, tipoModulo As String, nomeReduzidoProfessor As String, idProfessor As Integer,
                                 fkDisciplina As Integer, pkTurma As Integer)
            ' Module summaries also store the area and class given.
            Guarda(pkSumario, numSumario, fkModulo, fkDisciplina, pkTurma, data, horaInicio, horaFim, texto, tipoModulo, nomeReduzidoProfessor, idProfessor)
        End Sub

        Public Sub GuardaSumarioDisciplina(pkSumario As Integer, numSumario As Integer, fkDisciplina As Integer, pkTurma As Integer, data As Date,
                                           horaInicio As String, horaFim As String, tempo As Integer, texto As String, tipoModulo As String,
                                           nomeReduzidoProfessor As String, idProfessor As Integer)
            ' Fk_Modulo 0 marks an area summary, the value the area lists and reports filter on.
            Guarda(pkSumario, numSumario, 0, fkDisciplina, pkTurma, data, horaInicio, horaFim, texto, tipoModulo, nomeReduzidoProfessor, idProfessor)
        End Sub

        Private Sub Guarda(pk As Integer, num As Integer, fkModulo As Integer, fkDisciplina As Integer, pkTurma As Integer, data As Date, horaInicio As String,
                           horaFim As String, texto As String, tipo As String, nomeProfessor As String, idProfessor As Integer)
            ' One column list serves both INSERT … SET and UPDATE; @p0 is bound in both but used
            ' only by the UPDATE.
            Dim colunas = "Fk_Modulo = @p1, Fk_Disciplina = @p2, Fk_Turma = @p3, Data = @p4, HoraInicio = @p5, HoraFim = @p6, Sumario = @p7, " &
                "TipoModulo = @p8, NomeProfessor = @p9, Fk_Professor = @p10, NumSumario = @p11"
            ' Hora runs before the write, so a time that does not parse throws and nothing is
            ' saved; a Nothing teacher name is stored as empty text.
            SQL.X(BdItem.Efa, If(pk = 0, "INSERT INTO Sumario SET " & colunas, "UPDATE Sumario SET " & colunas & " WHERE Pk_Sumario = @p0"),
                  pk, fkModulo, fkDisciplina, pkTurma, data.Date, Hora(horaInicio), Hora(horaFim), texto, tipo, If(nomeProfessor, ""), idProfessor, num)
        End Sub

        ' "8:00 " dá "08:00".
        Private Shared Function Hora(texto As String) As String
            ' Parse throws on text that is not a time; the format keeps hours and minutes and
            ' drops seconds.
            Return TimeSpan.Parse(texto.Trim()).ToString("hh\:mm")
        End Function

        ' Fica registado quem o apagou; vão com ele as ausências e os anexos.
        Public Sub ApagaSumario(pkSumario As Integer, nomeUtilizador As String, motivo As String)
            ' The copy into SumarioApagado must run before the DELETEs, while the row still
            ' exists; absences and attachments are removed before the summary itself. A key with
            ' no summary copies and deletes nothing.
            SQL.X(BdItem.Efa, "INSERT INTO SumarioApagado (Fk_Sumario, Data, HoraInicio, HoraFim, Sumario, Utilizador, Motivo) " &
                  "SELECT Pk_Sumario, Data, HoraInicio, HoraFim, Sumario, @p1, @p2 FROM Sumario WHERE Pk_Sumario = @p0; " &
                  "DELETE FROM Ausencia WHERE Fk_Sumario = @p0; DELETE FROM DocumentoSumario WHERE Fk_Sumario = @p0; DELETE FROM Sumario WHERE Pk_Sumario = @p0",
                  pkSumario, nomeUtilizador, motivo)
        End Sub

        ' "" quando o módulo não tem sumários (ou não há módulo).
        Public Function DaUltimoSumarioDoModulo(fkModulo As Integer, tipoModulo As String) As String
            ' Without this, key 0 would match the area summaries, which are stored with Fk_Modulo
            ' 0.
            If fkModulo = 0 Then Return ""
            ' Latest by date, then by start time.
            Dim t = SQL.Q(BdItem.Efa, "SELECT Sumario FROM Sumario WHERE Fk_Modulo = @p0 AND TipoModulo = @p1 ORDER BY Data DESC, HoraInicio DESC LIMIT 1", fkModulo, tipoModulo)
            Return If(t.Rows.Count = 0, "", t.Rows(0)(0).ToString())
        End Function

        Public Function PreencheDocumentosSumario(pkSumario As Integer) As List(Of DTODocumentosAnexoSumario)
            ' Only key, file name and description are read, not the document content.
            Dim t = SQL.Q(BdItem.Efa, "SELECT Pk_DocumentoSumario, NomeFicheiro, Descricao FROM DocumentoSumario WHERE Fk_Sumario = @p0 ORDER BY Pk_DocumentoSumario", pkSumario)
            Return t.Rows.Cast(Of DataRow)().Select(Function(r) New DTODocumentosAnexoSumario With {
                .Pk_Documentosumario = r(0), .NomeFicheiro = r(1).ToString(), .Descricao = r(2).ToString()}).ToList()
        End Function

        Public Sub GuardaDocumentoSumario(idDocumentoSumario As Integer, idSumario As Integer, nomeFicheiro As String, descricao As String, conteudo As Byte())
            Dim colunas = "Fk_Sumario = @p1, NomeFicheiro = @p2, Descricao = @p3, Documento = @p4"
            ' Key 0 inserts; any other key replaces the file name, description and content of that
            ' attachment; a Nothing description is stored as empty text.
            SQL.X(BdItem.Efa, If(idDocumentoSumario = 0, "INSERT INTO DocumentoSumario SET " & colunas, "UPDATE DocumentoSumario SET " & colunas & " WHERE Pk_DocumentoSumario = @p0"),
                  idDocumentoSumario, idSumario, nomeFicheiro, If(descricao, ""), conteudo)
        End Sub

        Public Sub GuardaDescricaoAnexoSumario(pkDocumentoSumario As Integer, descricao As String)
            ' Changes only the description, leaving the content as it is.
            SQL.X(BdItem.Efa, "UPDATE DocumentoSumario SET Descricao = @p1 WHERE Pk_DocumentoSumario = @p0", pkDocumentoSumario, If(descricao, ""))
        End Sub

        Public Sub ApagaDocumentoSumario(pkDocumentoSumario As Integer)
            SQL.X(BdItem.Efa, "DELETE FROM DocumentoSumario WHERE Pk_DocumentoSumario = @p0", pkDocumentoSumario)
        End Sub

    End Class

End Namespace
