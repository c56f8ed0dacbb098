Imports MySqlConnector

Namespace InovarServices.GLOBAL_

    ' Utilitários do programa (os das outras secções em UtilService.<Secção>.vb).
    Partial Public Class UtilService

        ' A lista "(1,2,3)" para um IN de SQL, cada valor entre delimitador; vazia dá "(-1)", que nada apanha.
        Public Shared Function BuildIN(valores As IEnumerable(Of Integer), delimitador As String) As String
            If valores Is Nothing OrElse Not valores.Any() Then Return "(-1)"
            Return "(" & String.Join(",", valores.Select(Function(v) delimitador & v & delimitador)) & ")"
        End Function

        Public Function GetDataSet(connectionString As String, sql As String) As DataSet
            Dim ds As New DataSet
            Using a As New MySqlDataAdapter(sql, connectionString)
                a.Fill(ds)
            End Using
            Return ds
        End Function

    End Class

End Namespace
