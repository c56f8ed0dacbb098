Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.GLOBAL_

    Partial Public Class UtilService

        ' "SELECT chave, texto FROM tabela [WHERE filtro] ORDER BY ordem" no fornecedor dado (o filtro vem escrito pelo chamador).
        Public Function PreencheDSComboBoxes(providerName As String, tabela As String, colunaChave As String, colunaTexto As String, filtro As String, ordenacao As String) As DataSet
            ' The column and table names are wrapped in backticks, but the filter is appended as
            ' raw SQL text. The ordering is a single column name, and an empty filter or ordering
            ' leaves its clause out.
            Return GetDataSet(SubSonic.DataService.GetConnectionString(providerName), "SELECT `" & colunaChave & "`, `" & colunaTexto & "` FROM `" & tabela & "`" &
                              If(String.IsNullOrEmpty(filtro), "", " WHERE " & filtro) & If(String.IsNullOrEmpty(ordenacao), "", " ORDER BY `" & ordenacao & "`"))
        End Function

        Public Function DaConcelhos(idDistrito As Integer) As DataSet
            Dim ds As New DataSet
            ' Concelhos of the district ordered by name, inside a new DataSet as its only table.
            ds.Tables.Add(SQL.Q(BdItem.Misi, "SELECT Pk_ConcelhosMISI, Concelho FROM Concelhos_Misi WHERE Fk_DistritosMISI = @p0 ORDER BY Concelho", idDistrito))
            Return ds
        End Function

        Public Function DaFreguesias(idConcelho As Integer) As DataTable
            ' Freguesias of the concelho ordered by name.
            Return SQL.Q(BdItem.Misi, "SELECT Pk_FreguesiasMISI, Freguesia FROM Freguesias_Misi WHERE Fk_ConcelhosMISI = @p0 ORDER BY Freguesia", idConcelho)
        End Function

        ' O primeiro código postal com esses 4 algarismos (e os 3 e a localidade, quando dados): (0) a chave,
        ' (1) os 4 algarismos, (2) os 3, (3) a localidade; vazia quando não há.
        Public Function ValidaCodigoPostal(cp4 As String, cp3 As String, localidade As String) As List(Of String)
            ' An empty cp3 or localidade makes its condition true, so each filters only when
            ' given, with Nothing counted as empty. When several rows match, ORDER BY Id LIMIT 1
            ' keeps the lowest key.
            Dim t = SQL.Q(BdItem.Misi, "SELECT Id, Codigo, CP3, Localidade FROM T_Codigos_Postais WHERE Codigo = @p0 AND (@p1 = '' OR CP3 = @p1) AND (@p2 = '' OR Localidade = @p2) ORDER BY Id LIMIT 1",
                          Trim(cp4), Trim(If(cp3, "")), Trim(If(localidade, "")))
            ' Each column becomes text in the order selected: key, CP4, CP3, localidade.
            Return If(t.Rows.Count = 0, New List(Of String), t.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToList())
        End Function

        Public Function DaDadosCodigoPostal(idCodigoPostal As Integer) As DTOCodigoPostal
            Dim t = SQL.Q(BdItem.Misi, "SELECT Codigo, CP3, Localidade FROM T_Codigos_Postais WHERE Id = @p0", idCodigoPostal)
            ' An unknown id yields a DTO with empty strings rather than Nothing.
            If t.Rows.Count = 0 Then Return New DTOCodigoPostal With {.CP4 = "", .CP3 = "", .Localidade = ""}
            Return New DTOCodigoPostal With {.CP4 = t.Rows(0)(0), .CP3 = t.Rows(0)(1), .Localidade = t.Rows(0)(2)}
        End Function

        ' O valor, ou porDefeito quando é nulo.
        Public Function TryGetValue(Of T)(valor As Object, porDefeito As T) As T
            ' A non-null value is converted with CType, so an incompatible value throws instead of
            ' giving porDefeito.
            Return If(valor Is Nothing OrElse IsDBNull(valor), porDefeito, CType(valor, T))
        End Function

        ' "HH:mm" válida
        Public Function EHora(texto As String) As Boolean
            ' Accepts 00:00 to 23:59 with two-digit hour and minute. For example, "07:30" passes,
            ' while "7:30" and "24:00" fail; Nothing is treated as empty and fails.
            Return Text.RegularExpressions.Regex.IsMatch(If(texto, ""), "^([01]\d|2[0-3]):[0-5]\d$")
        End Function

    End Class

End Namespace
