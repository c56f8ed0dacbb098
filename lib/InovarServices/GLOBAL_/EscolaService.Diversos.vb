Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    Partial Public Class EscolaService

        ' A equipa de apoio (CAE) da direcção regional; 0 quando não tem.
        Public Function DaIDCaePeloDRE(idDre As Integer) As Integer
            Dim t = SQL.Q(BdItem.Ident, "SELECT Fk_Cae FROM Dre WHERE Pk_Dre = @p0", idDre)
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

        ' A escola do continente pelo código MISI: (0) o id MISI (0 = não existe), (1) o nome, (2) o tipo de ensino.
        Public Function DaDadosEscolaPeloCodigo(codigo As String) As List(Of String)
            Return DaEscolaMisi(codigo, False)
        End Function

        Public Function DaDadosEscolaAcoresPeloCodigo(codigo As Integer) As List(Of String)
            Return DaEscolaMisi(codigo.ToString(), True)
        End Function

        Private Function DaEscolaMisi(codigo As String, acores As Boolean) As List(Of String)
            Dim t = SQL.Q(BdItem.Misi, "SELECT Pk_EscolaMISI, Nome, TipoEnsino FROM Escolas_Misi WHERE CodigoEscola = @p0 AND Acores = @p1", Trim(codigo), acores)
            If t.Rows.Count = 0 Then Return New List(Of String) From {"0", "", "0"}
            Return t.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToList()
        End Function

        ' A escola passa a constar das escolas do agrupamento, com o nome que tem agora.
        Public Sub VerificaPrecisaInserirEscolasAgrupamento(tipoEnsino As Integer, pkEscola As Integer, nomeUtilizador As String, ip As String)
            SQL.X(BdItem.Ident, "INSERT INTO EscolasAgrupamento (Pk_EscolaAgrupamento, NomeEscola) SELECT Pk_Escola, NomeEscola FROM Escola WHERE Pk_Escola = @p0 " &
                  "ON DUPLICATE KEY UPDATE NomeEscola = VALUES(NomeEscola)", pkEscola)
        End Sub

    End Class

End Namespace
