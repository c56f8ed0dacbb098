Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports MySqlConnector

Namespace InovarServices

    ' Os subsistemas instalados: os que têm a sua base de dados no servidor.
    Public Class SubSistema

        ' O argumento do chamador (False) não muda nada aqui.
        Public Shared Function TemProfissional(Optional verifica As Boolean = False) As Boolean
            Return Existe(BdItem.Profissional)
        End Function

        Public Shared Function TemSase() As Boolean
            Return Existe(BdItem.Sase)
        End Function

        Public Shared Function TemPessoal() As Boolean
            Return Existe(BdItem.Pessoal)
        End Function

        Public Shared Function TemRecorrente() As Boolean
            Return Existe(BdItem.Recorrente)
        End Function

        Public Shared Function TemRegular() As Boolean
            Return Existe(BdItem.Basico)
        End Function

        ''' <summary>
        ''' A subsystem counts as present only when its configured database actually exists on the
        ''' server.
        ''' </summary>
        Private Shared Function Existe(db As BdItem) As Boolean
            Dim cs = SQL.GetConnectionString(db)
            ' With no connection string, the answer is False without contacting the server.
            If String.IsNullOrEmpty(cs) Then Return False
            Dim b As New MySqlConnectionStringBuilder(cs)
            Dim nome = b.Database
            ' The database is cleared from the connection so it can open even when that database
            ' is missing. The name is then looked up in INFORMATION_SCHEMA.SCHEMATA.
            b.Database = ""
            Using c As New MySqlConnection(b.ConnectionString), cmd As New MySqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.SCHEMATA WHERE SCHEMA_NAME = @bd", c)
                cmd.Parameters.AddWithValue("@bd", nome)
                c.Open()
                ' Each call opens its own connection and caches nothing; a failure to connect
                ' comes out as an exception, not False.
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Function

    End Class

End Namespace
