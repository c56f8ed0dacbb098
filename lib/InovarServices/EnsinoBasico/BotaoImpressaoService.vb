Namespace InovarServices.EnsinoBasico

    Public Class BotaoImpressaoService

        ' Certificado: o nome completo do botão está na lista BotoesCertificados (IDENT).
        Public Function Get_ButtonCertified(fullName As String) As Boolean
            Return InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Ident, "SELECT 1 FROM BotoesCertificados WHERE NomeCompleto = @p0", fullName).Rows.Count > 0
        End Function

    End Class

End Namespace
