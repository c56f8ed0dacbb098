Namespace InovarServices.GLOBAL_

    Partial Public Class UtilService

        ' A tabela ordenada por uma coluna, como DataView (para as combos).
        Public Shared Function SortDataTable(dt As DataTable, coluna As String, ascendente As Boolean) As DataView
            Return New DataView(dt, "", coluna & If(ascendente, " ASC", " DESC"), DataViewRowState.CurrentRows)
        End Function

    End Class

End Namespace
