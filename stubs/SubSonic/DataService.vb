' Stand-in for SubSonic.DataService: a provider name gives the connection string of the same name in the
' program's config; the commands run on MariaDB through MySqlConnector, values always as parameters.
Imports System.Configuration
Imports MySqlConnector

Namespace SubSonic

    Public Class DataService

        ' The files also name two providers by their SubSonic names.
        Public Shared Function GetConnectionString(providerName As String) As String
            Select Case providerName
                Case "SubSonicProviderIdentificacao" : providerName = "IDENT"
                Case "SubSonicProviderMISI" : providerName = "MISI"
            End Select
            For Each c As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                If String.Equals(c.Name, providerName, StringComparison.OrdinalIgnoreCase) Then Return c.ConnectionString
            Next
            Throw New ConfigurationErrorsException("Sem ligação para o fornecedor " & providerName)
        End Function

        Friend Shared Function Comando(provider As String, sql As String, valores As List(Of Object)) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, New MySqlConnection(GetConnectionString(provider)))
            For i = 0 To valores.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Return cmd
        End Function

        Friend Shared Function Tabela(provider As String, sql As String, valores As List(Of Object)) As DataTable
            Dim t As New DataTable
            Using cmd = Comando(provider, sql, valores), a As New MySqlDataAdapter(cmd)
                a.Fill(t)
                cmd.Connection.Dispose()
            End Using
            Return t
        End Function

        ' Runs a statement; returns the rows affected, and in id the id of an inserted row.
        Friend Shared Function Executa(provider As String, sql As String, valores As List(Of Object), Optional ByRef id As Long = 0) As Integer
            Using cmd = Comando(provider, sql, valores), c = cmd.Connection
                c.Open()
                Executa = cmd.ExecuteNonQuery()
                id = cmd.LastInsertedId
            End Using
        End Function

        ' Backtick-quotes a plain column name; anything else (an expression) goes as written.
        Friend Shared Function Nome(coluna As String) As String
            Return If(Text.RegularExpressions.Regex.IsMatch(coluna, "^\w+$"), "`" & coluna & "`", coluna)
        End Function
    End Class

    ' The conditions (joined by AND) and the parameter values of a command.
    Friend Class Filtro
        Friend ReadOnly Condicoes As New List(Of String), Valores As New List(Of Object)

        Friend Sub Igual(coluna As String, valor As Object, Optional op As String = " = ")
            Valores.Add(valor)
            Condicoes.Add(DataService.Nome(coluna) & op & "@p" & (Valores.Count - 1))
        End Sub

        Friend Sub Em(coluna As String, valores As IEnumerable)
            Dim ps As New List(Of String)
            For Each v In valores
                Me.Valores.Add(v)
                ps.Add("@p" & (Me.Valores.Count - 1))
            Next
            Condicoes.Add(DataService.Nome(coluna) & " IN (" & String.Join(", ", ps) & ")")
        End Sub

        Friend Function Sql() As String
            Return If(Condicoes.Count = 0, "", " WHERE " & String.Join(" AND ", Condicoes))
        End Function
    End Class

End Namespace
