Imports InovarServices.EnsinoBasico

Namespace InovarMais.Reporting

    ' A tabela de uma linha com os logótipos dos cabeçalhos e rodapés dos relatórios, como EFA11.DaDTLogotipos
    ' a monta de ImagensService.DaLogotiposRelatoriosByte; o rodapé do Fundo Social Europeu só em turmas financiadas.
    Public Module LogotiposHelper

        Public Function GetDTLogos(financiamento As Boolean, Optional idEscola As Integer = 1) As DataTable
            Dim l = New ImagensService().DaLogotiposRelatoriosByte(idEscola)
            Dim dt As New DataTable
            For Each c In {"SecretariaRegional", "EscolaDireita", "EscolaEsquerda", "EscolaCentro", "Rodape", "Esquerda", "Centro", "Direita"}
                dt.Columns.Add(c, GetType(Byte()))
            Next
            Dim r = dt.NewRow()
            ' O da escola vai sempre ao centro e também ao lado da sua posição; o do ministério, depois, ocupa a sua
            If l.LogotipoEscolaNaImpressao AndAlso l.Logotipo_Escola IsNot Nothing Then
                r("EscolaCentro") = l.Logotipo_Escola
                Posiciona(r, l.LogotipoEscola_Posicao, l.Logotipo_Escola, True)
            End If
            If l.LogotipoMinisterioNaImpressao AndAlso l.Logotipo_ME IsNot Nothing Then
                r("SecretariaRegional") = l.Logotipo_ME
                Posiciona(r, l.Logotipo_ME_Posicao, l.Logotipo_ME, False)
            End If
            If financiamento AndAlso l.LogotipoFundoSocialEuropeuNaImpressao AndAlso l.Logotipo_FundoSocialEuropeu IsNot Nothing Then r("Rodape") = l.Logotipo_FundoSocialEuropeu
            dt.Rows.Add(r)
            dt.AcceptChanges()
            Return dt
        End Function

        ' Os cartões de estudante: sem rodapé de financiamento.
        Public Function GetDTLogosAlunos() As DataTable
            Return GetDTLogos(False)
        End Function

        Private Sub Posiciona(r As DataRow, posicao As String, img As Byte(), escola As Boolean)
            Select Case posicao
                Case "E" : r("Esquerda") = img : If escola Then r("EscolaEsquerda") = img
                Case "C" : r("Centro") = img
                Case "D" : r("Direita") = img : If escola Then r("EscolaDireita") = img
            End Select
        End Sub

    End Module

End Namespace
