Imports Gizmox.WebGUI.Common.Resources
Imports MySqlConnector

Namespace InovarMais.Core.Web

    ' Um ficheiro da tabela Ficheiros (IDENT) pelo nome, como imagem (o logótipo da escola no ecrã de entrada).
    Public Class DBFileResourceHandler
        Inherits DatabaseResourceHandle

        ''' <summary>
        ''' Kept from the constructor; each GetConnection call builds a new connection from it.
        ''' </summary>
        Private ReadOnly _connectionString As String

        Public Sub New(key As String, connectionString As String)
            MyBase.New(key)
            _connectionString = connectionString
        End Sub

        Protected Overrides Function GetConnection() As IDbConnection
            Return New MySqlConnection(_connectionString)
        End Function

        Protected Overrides Function GetDataReader(connection As IDbConnection, qualifier As String) As IDataReader
            ' Rows with a null Ficheiro are left out, so a name stored without content reads the
            ' same as an unknown name.
            Dim cmd As New MySqlCommand("SELECT Ficheiro FROM Ficheiros WHERE Nome = @nome AND Ficheiro IS NOT NULL", connection)
            ' The name goes in as a parameter, never spliced into the SQL text.
            cmd.Parameters.AddWithValue("@nome", qualifier)
            ' ExecuteReader needs an open connection, so it is opened here rather than in
            ' GetConnection.
            connection.Open()
            Return cmd.ExecuteReader()
        End Function

        Protected Overrides ReadOnly Property UseAuthentication As Boolean
            Get
                Return False
            End Get
        End Property

    End Class

End Namespace
