Imports System.Configuration
Imports MySqlConnector
Imports InovarMais.Core.Shared

Namespace InovarMais.Core

    ' SQL directo sobre as bases de dados do programa (MariaDB), uma ligação por BdItem.
    Public NotInheritable Class SQL
        ''' <summary>
        ''' Connection strings registered at run time, shared by every caller; BdItem aliases land
        ''' on the same key because they have the same underlying value.
        ''' </summary>
        Private Shared ReadOnly Ligacoes As New Dictionary(Of BdItem, String)

        Public Shared Sub SetConnectionString(db As BdItem, connectionString As String)
            ' A later call for the same database replaces the earlier string.
            Ligacoes(db) = connectionString
        End Sub

        ' Sem ligação registada vale a connection string da configuração com o nome do BdItem
        ' (ou de um dos seus sinónimos), sem olhar a maiúsculas.
        Public Shared Function GetConnectionString(db As BdItem) As String
            Dim cs As String = Nothing
            ' An empty registered string counts as none and falls through to the configuration.
            If Ligacoes.TryGetValue(db, cs) AndAlso Not String.IsNullOrEmpty(cs) Then Return cs
            Dim item As BdItem
            For Each c As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                ' Enum.TryParse with ignoreCase maps a setting named "efa" or
                ' "EducacaoFormacaoAdultos" to BdItem.Efa, since aliases share its value; the
                ' first matching entry wins.
                If [Enum].TryParse(c.Name, True, item) AndAlso item = db Then Return c.ConnectionString
            Next
            ' With neither a registration nor a matching setting, Nothing is passed on to the
            ' connection or adapter built by the caller.
            Return Nothing
        End Function

        Public Shared Function Q(db As BdItem, sql As String) As DataTable
            Dim t As New DataTable
            Using a As New MySqlDataAdapter(sql, GetConnectionString(db))
                ' Fill opens and closes the adapter's connection itself, so no explicit Open is
                ' needed here.
                a.Fill(t)
            End Using
            Return t
        End Function

        Public Shared Sub X(db As BdItem, sql As String)
            Using c As New MySqlConnection(GetConnectionString(db)), cmd As New MySqlCommand(sql, c)
                c.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' Com valores: @p0, @p1, … no SQL.
        Public Shared Function Q(db As BdItem, sql As String, ParamArray valores As Object()) As DataTable
            Dim t As New DataTable
            ' The resources are disposed in reverse order, adapter, then command, then connection,
            ' so the connection outlives the Fill.
            Using c As New MySqlConnection(GetConnectionString(db)), cmd = Comando(c, sql, valores), a As New MySqlDataAdapter(cmd)
                a.Fill(t)
            End Using
            Return t
        End Function

        ' Devolve o id da linha inserida.
        Public Shared Function X(db As BdItem, sql As String, ParamArray valores As Object()) As Long
            Using c As New MySqlConnection(GetConnectionString(db)), cmd = Comando(c, sql, valores)
                c.Open()
                cmd.ExecuteNonQuery()
                ' The auto-increment id produced by this statement, meaningful for an INSERT into
                ' a table with such a key.
                Return cmd.LastInsertedId
            End Using
        End Function

        Private Shared Function Comando(c As MySqlConnection, sql As String, valores As Object()) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, c)
            For i = 0 To valores.Length - 1
                ' Placeholders are named by position, so the first value is @p0 and the third @p2;
                ' a Nothing value is sent as SQL NULL through DBNull.Value.
                cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
            Next
            Return cmd
        End Function
    End Class

End Namespace
