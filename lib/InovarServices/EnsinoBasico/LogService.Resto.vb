Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EnsinoBasico

    ' O registo das actualizações do SIGE (Basico LogSige), com o utilizador e o endereço de quem as fez.
    Partial Public Class LogService
        Private ReadOnly _utilizador, _ip As String

        Public Sub New(utilizador As String, ip As String)
            _utilizador = utilizador
            _ip = ip
        End Sub

        ' Cada escola do agrupamento com a última abreviatura enviada ("nome#abreviatura").
        Public Function DaListaAbreviaturasEscolaSIGE(idEscola As Integer, anoLectivo As Integer) As Dictionary(Of Integer, String)
            Dim d As New Dictionary(Of Integer, String)
            For Each r As DataRow In SQL.Q(BdItem.Basico, "SELECT Fk_EscolaAgrupamento, Dados FROM LogSige WHERE Fk_Escola = @p0 AND AnoLectivo = @p1 AND Dados <> '' ORDER BY Pk_LogSige",
                                            idEscola, anoLectivo).Rows
                d(CInt(r(0))) = CStr(r(1)).Substring(CStr(r(1)).LastIndexOf("#"c) + 1)
            Next
            Return d
        End Function

        ' Uma linha por escola dos dados, ou uma só sem escola quando vêm vazios.
        Public Sub GravaLOGSige(idEscola As Integer, anoLectivo As Integer, operacao As String, dados As Dictionary(Of Integer, String))
            Dim linhas = If(dados.Count = 0, New Dictionary(Of Integer, String) From {{0, ""}}, dados)
            For Each p In linhas
                SQL.X(BdItem.Basico, "INSERT INTO LogSige (Data, Fk_Escola, AnoLectivo, Operacao, Fk_EscolaAgrupamento, Dados, Utilizador, IP) VALUES (NOW(), @p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                      idEscola, anoLectivo, operacao, p.Key, p.Value, _utilizador, _ip)
            Next
        End Sub

    End Class

End Namespace
