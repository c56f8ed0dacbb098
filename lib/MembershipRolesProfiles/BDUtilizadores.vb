Imports System.Configuration
Imports MySqlConnector

Namespace MembershipRolesProfiles

    ' A base de dados dos utilizadores (definição ConexaoUtilizadores); os valores vão como parâmetros @p0, @p1, …
    Friend Module BDUtilizadores

        ''' <summary>
        ''' Q opens a new connection for each call, using the ConexaoUtilizadores app setting, and
        ''' loads every row the query returns into a DataTable before the Using block closes the
        ''' reader, command and connection, so the table can be used after the connection is gone.
        ''' </summary>
        Friend Function Q(sql As String, ParamArray valores() As Object) As DataTable
            Using con As New MySqlConnection(ConfigurationManager.AppSettings("ConexaoUtilizadores")), cmd As MySqlCommand = Comando(con, sql, valores)
                Dim t As New DataTable
                t.Load(cmd.ExecuteReader())
                Return t
            End Using
        End Function

        ''' <summary>
        ''' X returns the number of rows that ExecuteNonQuery reports as affected.
        ''' </summary>
        Friend Function X(sql As String, ParamArray valores() As Object) As Integer
            Using con As New MySqlConnection(ConfigurationManager.AppSettings("ConexaoUtilizadores")), cmd As MySqlCommand = Comando(con, sql, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Function Comando(con As MySqlConnection, sql As String, valores() As Object) As MySqlCommand
            con.Open()
            Dim cmd As New MySqlCommand(sql, con)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Takes the first column of each row, in row order. CStr throws on a DBNull value.
        ''' </summary>
        Friend Function Nomes(t As DataTable) As String()
            Return t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
        End Function

    End Module

End Namespace
