Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As salas da escola (EFA Sala).
    Public Class SalasService

        ' Todas as salas, ou só as activas.
        Public Shared Function DaListaDeSalas(soActivas As Boolean) As IEnumerable(Of DTOHorarioSala)
            ' Reads rooms from Sala and maps each row through Lista into a DTOHorarioSala with key
            ' and abbreviation. With soActivas False, NOT @p0 is true and inactive rooms are kept.
            Return Lista(SQL.Q(BdItem.Efa, "SELECT Pk_Sala, Abreviatura FROM Sala WHERE Activa = 1 OR NOT @p0 ORDER BY Abreviatura", soActivas))
        End Function

        Public Shared Function DaListaDeSalas(ids As List(Of Integer)) As List(Of DTOHorarioSala)
            ' The ids travel as one comma list for FIND_IN_SET; an empty list matches no room, and
            ' no order is set.
            Return Lista(SQL.Q(BdItem.Efa, "SELECT Pk_Sala, Abreviatura FROM Sala WHERE FIND_IN_SET(Pk_Sala, @p0)", String.Join(",", ids)))
        End Function

        Private Shared Function Lista(t As DataTable) As List(Of DTOHorarioSala)
            Return (From r As DataRow In t.Rows Select New DTOHorarioSala With {.Pk_Sala = r(0), .Abreviatura = r(1).ToString}).ToList
        End Function

    End Class

End Namespace
