Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    ' As tabelas de códigos do MISI: as chaves de distritos, concelhos e freguesias são os seus códigos (DD, DDCC, DDCCFF).
    Partial Public Class UtilService

        Public Function DaTipoIdentificacao(paraLista As Boolean) As DataTable
            Return SQL.Q(BdItem.Misi, "SELECT PKTipoIdent, TipoIdent FROM TipoDocIdent ORDER BY PKTipoIdent")
        End Function

        ' O código da freguesia ("" sem freguesia); os 2 primeiros algarismos são o distrito, os 4 primeiros o concelho.
        Public Function DaCodFreguesia(idFreguesia As Integer) As String
            Return If(idFreguesia = 0, "", idFreguesia.ToString("000000"))
        End Function

        Public Function DaIDDistrito(codDistrito As String) As Integer
            Return Chave("SELECT Pk_DistritosMISI FROM Distritos_Misi WHERE Pk_DistritosMISI = @p0", codDistrito)
        End Function

        Public Function DaIDConcelho(codConcelho As String) As Integer
            Return Chave("SELECT Pk_ConcelhosMISI FROM Concelhos_Misi WHERE Pk_ConcelhosMISI = @p0", codConcelho)
        End Function

        Public Function DaIDFreguesia(codFreguesia As String) As Integer
            Return Chave("SELECT Pk_FreguesiasMISI FROM Freguesias_Misi WHERE Pk_FreguesiasMISI = @p0", codFreguesia)
        End Function

        ' 0 quando o código não existe.
        Private Shared Function Chave(consulta As String, codigo As String) As Integer
            Dim t = SQL.Q(BdItem.Misi, consulta, CInt(Val(codigo)))
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

        ' Os códigos postais começados por cp4 (e cp3) cuja localidade contém a dada; os filtros vazios não contam.
        Public Function DaListaCodigosPostais(cp4 As String, cp3 As String, localidade As String) As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(SQL.Q(BdItem.Misi, "SELECT CONCAT(Codigo, '-', CP3) AS Codigo, Localidade, Id AS ID, CP3, Codigo AS CP4 FROM T_Codigos_Postais " &
                "WHERE Codigo LIKE CONCAT(@p0, '%') AND CP3 LIKE CONCAT(@p1, '%') AND Localidade LIKE CONCAT('%', @p2, '%') ORDER BY Codigo, CP3",
                Trim(cp4), Trim(cp3), Trim(localidade)))
            Return ds
        End Function

        ' 0 quando não é um número.
        Public Function CDouble(valor As Object) As Double
            Return If(valor IsNot Nothing AndAlso Not IsDBNull(valor) AndAlso IsNumeric(valor), CDbl(valor), 0)
        End Function

    End Class

End Namespace
