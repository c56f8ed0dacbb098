Imports System.Drawing
Imports MySqlConnector

Namespace InovarDestaques

    ' Um aviso do ecrã de entrada
    Public Class Destaque
        Public Property Titulo As String = ""
        Public Property Texto As String = ""
        Public Property Ativo As Boolean
    End Class

    ' O que o ecrã de entrada mostra: os dois avisos, as cores e Key, o nome do logótipo da escola na tabela Ficheiros de IDENT
    Public Class DestaquesLogin
        Public Property Key As String
        Public Property Cor1 As Color
        Public Property Cor2 As Color
        Public Property destaque1 As New Destaque
        Public Property destaque2 As New Destaque
    End Class

    Public Class MenuDestaquesVM

        ' Lê os avisos da aplicação na base de dados Destaques; o logótipo chama-se "Logotipo" & app.
        Public Shared Function MostraMensagemLogin(ano As Integer, app As String, cor1 As Color, cor2 As Color, connIdent As String, connDestaques As String) As DestaquesLogin
            Dim r As New DestaquesLogin With {.Key = "Logotipo" & app, .Cor1 = cor1, .Cor2 = cor2}
            Using con As New MySqlConnection(connDestaques), cmd As New MySqlCommand("SELECT Numero, Titulo, Texto, Ativo FROM Destaques WHERE Ano = @ano AND Aplicacao = @app", con)
                cmd.Parameters.AddWithValue("@ano", ano)
                cmd.Parameters.AddWithValue("@app", app)
                con.Open()
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        Dim d = If(rd.GetInt32(0) = 1, r.destaque1, r.destaque2)
                        d.Titulo = rd.GetString(1)
                        d.Texto = If(rd.IsDBNull(2), "", rd.GetString(2))
                        d.Ativo = rd.GetBoolean(3)
                    End While
                End Using
            End Using
            Return r
        End Function

    End Class

End Namespace
