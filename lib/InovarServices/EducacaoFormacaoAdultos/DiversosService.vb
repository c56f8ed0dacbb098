Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Os dados diversos do programa (os das outras secções em DiversosService.<Secção>.vb).
    Partial Public Class DiversosService

        ' A configuração do programa (EFA ConfiguracaoDiversos, a primeira linha); Nothing quando não há.
        ' Sumários por disciplina é a coluna SumariosPorArea, a mesma que SumarioService lê.
        Public Function DaConfiguracoes() As DTOConfiguracoes
            Dim t = SQL.Q(BdItem.Efa, "SELECT * FROM ConfiguracaoDiversos ORDER BY Pk_ConfiguracaoDiversos LIMIT 1")
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Return New DTOConfiguracoes With {
                .Pk_Configuracao = r("Pk_ConfiguracaoDiversos"), .OrdemTurma = r("NumOrdemTurma"),
                .OrdenarAlfabeticamente = r("OrdenacaoAlfabetica"), .SumariosPorDisciplinas = r("SumariosPorArea"),
                .GestRec = r("GestRec"), .GestRecP = r("GestRecP"), .ProgramaAlunos = r("ProgramaAlunos"),
                .ServidorSMTP = r("ServidorSMTP"), .LoginSMTP = r("LoginSMTP"), .PasswordSMTP = r("PasswordSMTP"),
                .SSL = r("SSL"), .Porta = r("Porta"), .UsaGrelha = r("UsaGrelha"), .NumMinutos = r("NumMinutos"),
                .Grelha = DaGrelha()}
        End Function

    End Class

End Namespace
