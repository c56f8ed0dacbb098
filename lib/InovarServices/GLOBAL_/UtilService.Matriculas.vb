Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    Partial Public Class UtilService

        ' 0 quando o texto não é um número inteiro.
        Public Function CInteger(texto As String) As Integer
            Dim n As Integer
            Return If(Integer.TryParse(texto, n), n, 0)
        End Function

        ' O nome do tipo de documento de identificação.
        Public Function DaTipoIdentificacao(idTipoDocIdent As Integer, paraLista As Boolean) As String
            Dim t = SQL.Q(BdItem.Misi, "SELECT TipoIdent FROM TipoDocIdent WHERE PKTipoIdent = @p0", idTipoDocIdent)
            Return If(t.Rows.Count = 0, "", t.Rows(0)(0).ToString)
        End Function

    End Class

End Namespace
