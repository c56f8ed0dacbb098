Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports MySqlConnector

Namespace InovarServices.EnsinoBasico

    ' As imagens do programa (os membros das outras secções em ImagensService.<Secção>.vb).
    Partial Public Class ImagensService

        ' A fotografia do aluno (IDENT FotosAlunos); o leitor fecha a sua ligação ao ser fechado.
        Public Function DaFotoAluno(pkAluno As Integer) As IDataReader
            Dim c As New MySqlConnection(SQL.GetConnectionString(BdItem.Ident))
            Dim cmd As New MySqlCommand("SELECT Foto FROM FotosAlunos WHERE Fk_IdentAluno = @id AND Foto IS NOT NULL", c)
            cmd.Parameters.AddWithValue("@id", pkAluno)
            c.Open()
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End Function

    End Class

End Namespace
