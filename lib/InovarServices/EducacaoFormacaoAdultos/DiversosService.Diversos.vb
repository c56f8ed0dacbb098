Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class DiversosService

        ' Grava a configuração (a linha pk de ConfiguracaoDiversos) e a grelha dos tempos lectivos.
        Public Sub GuardaConfiguracoes(pk As Integer, numeracao As Boolean, gestRec As Boolean, gestRecP As Boolean, servidorSMTP As String, loginSMTP As String,
                                       passwordSMTP As String, sumariosPorDisciplina As Boolean, ordenarAlfabeticamente As Boolean, grelha As ConfigTurmaGrelhaHoraria,
                                       usaGrelha As Boolean, numMinutos As Integer, porta As String, ssl As Boolean)
            ' Nothing strings are stored as '' through If(x, ""); SSL is quoted with backticks,
            ' and pk picks the single row updated.
            SQL.X(BdItem.Efa, "UPDATE ConfiguracaoDiversos SET NumOrdemTurma = @p0, GestRec = @p1, GestRecP = @p2, ServidorSMTP = @p3, LoginSMTP = @p4, PasswordSMTP = @p5, " &
                  "SumariosPorArea = @p6, OrdenacaoAlfabetica = @p7, UsaGrelha = @p8, NumMinutos = @p9, Porta = @p10, `SSL` = @p11 WHERE Pk_ConfiguracaoDiversos = @p12",
                  numeracao, gestRec, gestRecP, If(servidorSMTP, ""), If(loginSMTP, ""), If(passwordSMTP, ""), sumariosPorDisciplina, ordenarAlfabeticamente, usaGrelha, numMinutos, If(porta, ""), ssl, pk)
            ' The DELETE has no WHERE, so the grid is one table shared by all, emptied and
            ' refilled on every save rather than tied to pk.
            SQL.X(BdItem.Efa, "DELETE FROM ConfiguracaoGrelhaHoraria")
            ' os tempos acrescentados e deixados sem início não contam
            For Each r In grelha.Grelha.Where(Function(x) Not String.IsNullOrEmpty(x.Inicio))
                ' A tempo with no Fim is stored with Fim ''.
                SQL.X(BdItem.Efa, "INSERT INTO ConfiguracaoGrelhaHoraria (Ordem, Inicio, Fim) VALUES (@p0, @p1, @p2)", r.Ordem, r.Inicio, If(r.Fim, ""))
            Next
        End Sub

        ' A grelha guardada, pela ordem dos tempos (DaConfiguracoes dá-a em Grelha).
        Friend Function DaGrelha() As ConfigTurmaGrelhaHoraria
            Dim g As New ConfigTurmaGrelhaHoraria
            ' Rows with equal Ordem keep their insertion order through the second sort key.
            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT Ordem, Inicio, Fim FROM ConfiguracaoGrelhaHoraria ORDER BY Ordem, Pk_ConfiguracaoGrelhaHoraria").Rows
                g.Grelha.Add(New RegistoHorario With {.Ordem = r("Ordem"), .Inicio = r("Inicio"), .Fim = r("Fim")})
            Next
            Return g
        End Function

    End Class

End Namespace
