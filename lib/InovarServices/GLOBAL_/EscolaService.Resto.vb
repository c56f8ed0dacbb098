Imports InovarDal.DALIDENT

Namespace InovarServices.GLOBAL_

    Partial Public Class EscolaService

        ' As escolas activas do agrupamento (JActualizaTurmasSige).
        Public Function DaListaEscolasAgrupamento(idEscola As Integer) As EscolasAgrupamentoCollection
            Return New EscolasAgrupamentoCollection().Where(EscolasAgrupamento.Columns.Activa, True).Load()
        End Function

        ' JRegistoDados: a escola com esse código MISI é privada.
        Public Function VerificaEscolaPrivada(codigoEscolaMISI As String) As Boolean
            Return InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Misi, "SELECT 1 FROM Escolas_Misi WHERE CodigoEscola = @p0 AND Privada = 1", If(codigoEscolaMISI, "")).Rows.Count > 0
        End Function

    End Class

End Namespace
