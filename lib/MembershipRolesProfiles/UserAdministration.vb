Namespace MembershipRolesProfiles

    ' Mudanças de senha e de login feitas pelo administrador, sem a senha antiga. Os utilizadores estão
    ' na base de dados de ConexaoUtilizadores (a connection string e a aplicação dadas não a mudam).
    Public Class UserAdministration

        Public Sub New(connectionString As String, applicationName As String, n As Integer)
        End Sub

        Public Sub ChangePassword(userName As String, newPassword As String)
            Dim sal = Guid.NewGuid().ToString("N")
            X("UPDATE Utilizadores SET Senha = @p0, Sal = @p1 WHERE Login = @p2", InovarMembershipProvider.Hash(sal, newPassword), sal, userName)
        End Sub

        Public Sub ChangeLogin(oldLogin As String, newLogin As String)
            X("UPDATE Utilizadores SET Login = @p0 WHERE Login = @p1", newLogin, oldLogin)
        End Sub

    End Class

End Namespace
