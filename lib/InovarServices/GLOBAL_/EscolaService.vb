Imports InovarDal.DALIDENT
Imports MySqlConnector

Namespace InovarServices.GLOBAL_

    ' A escola (IDENT); os membros das outras secções em EscolaService.<Secção>.vb.
    Partial Public Class EscolaService

        ' Antes da primeira actualização (sem a base IDENT, que o arranque cria a seguir) a escola vem vazia.
        Public Function Get_DadosEscola(idEscola As Integer) As Escola
            Dim b As New MySqlConnectionStringBuilder(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident)
            Dim nome = b.Database
            b.Database = ""
            Using c As New MySqlConnection(b.ConnectionString), cmd As New MySqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.SCHEMATA WHERE SCHEMA_NAME = @bd", c)
                cmd.Parameters.AddWithValue("@bd", nome)
                c.Open()
                If CInt(cmd.ExecuteScalar()) = 0 Then Return CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(Escola)), Escola)
            End Using
            Return New Escola(idEscola)
        End Function

    End Class

End Namespace
