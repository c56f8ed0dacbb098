' Stand-in for SubSonic.Query (the older query object): SELECT * of one table with equality conditions
' joined by AND.
Namespace SubSonic

    Public Class Query
        Private ReadOnly _tabela As String, _provider As String, _filtro As New Filtro

        Public Sub New(tableName As String, providerName As String)
            _tabela = tableName
            _provider = providerName
        End Sub

        Public Function WHERE(columnName As String, value As Object) As Query
            _filtro.Igual(columnName, value)
            Return Me
        End Function

        Public Function [AND](columnName As String, value As Object) As Query
            Return WHERE(columnName, value)
        End Function

        Public Function ExecuteDataSet() As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(DataService.Tabela(_provider, "SELECT * FROM `" & _tabela & "`" & _filtro.Sql(), _filtro.Valores))
            Return ds
        End Function
    End Class

End Namespace
