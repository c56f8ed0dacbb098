Imports InovarDal.DALIMAGENS
Imports InovarServices.DALDTOs

Namespace InovarServices.EnsinoBasico

    Partial Public Class ImagensService

        ' Os logótipos dos relatórios e onde vão (Imagens, um registo por escola).
        Public Function DaLogotiposRelatoriosByte(idEscola As Integer) As DTOLogotiposRelatoriosByte
            ' Loads the school's logo record through the data-access type, built from the school
            ' id; the DTO below is filled only from its properties.
            Dim l As New LogotiposRelatoriosEnsinoBasico(idEscola)
            ' Each logo is copied with its print flag; the school and ministry logos also carry a
            ' position, while the European Social Fund logo has only the flag and the image.
            Return New DTOLogotiposRelatoriosByte With {
                .LogotipoEscolaNaImpressao = l.LogotipoEscolaNaImpressao, .Logotipo_Escola = l.LogotipoEscola, .LogotipoEscola_Posicao = l.LogotipoEscolaPosicao,
                .LogotipoMinisterioNaImpressao = l.LogotipoMinisterioNaImpressao, .Logotipo_ME = l.LogotipoME, .Logotipo_ME_Posicao = l.LogotipoMEPosicao,
                .LogotipoFundoSocialEuropeuNaImpressao = l.LogotipoFundoSocialEuropeuNaImpressao, .Logotipo_FundoSocialEuropeu = l.LogotipoFundoSocialEuropeu}
        End Function

    End Class

End Namespace
