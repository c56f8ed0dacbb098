Imports System.Web.Security

Namespace MembershipRolesProfiles

    ' O fornecedor de perfis (roles) do programa: tabelas Perfis e UtilizadoresPerfis da base de dados Utilizadores.
    Public Class InovarRoleProvider
        Inherits RoleProvider

        Public Overrides Property ApplicationName As String = "EducacaoFormacaoAdultos"

        Public Overrides Function GetRolesForUser(username As String) As String()
            ' Follows the UtilizadoresPerfis link table from the login to role names, sorted by
            ' name. An unknown login gives an empty array.
            Return Nomes(Q("SELECT p.Nome FROM Perfis p JOIN UtilizadoresPerfis up ON up.FK_Perfil = p.Id JOIN Utilizadores u ON u.Id = up.FK_Utilizador WHERE u.Login = @p0 ORDER BY p.Nome", username))
        End Function

        Public Overrides Function IsUserInRole(username As String, roleName As String) As Boolean
            ' The comparison ignores case, so "admin" matches a role named "Admin". Each call runs
            ' the full role query.
            Return GetRolesForUser(username).Contains(roleName, StringComparer.OrdinalIgnoreCase)
        End Function

        Public Overrides Function GetAllRoles() As String()
            Return Nomes(Q("SELECT Nome FROM Perfis ORDER BY Nome"))
        End Function

        Public Overrides Sub AddUsersToRoles(usernames() As String, roleNames() As String)
            ' One statement per user and role pair, each on its own connection. For example, 2
            ' users and 3 roles run 6 inserts.
            For Each u In usernames
                For Each p In roleNames
                    ' If the login or role name does not exist, the SELECT finds no row and
                    ' nothing is inserted, with no error. IGNORE skips a pair that would raise a
                    ' duplicate-key error.
                    X("INSERT IGNORE INTO UtilizadoresPerfis (FK_Utilizador, FK_Perfil) SELECT u.Id, p.Id FROM Utilizadores u, Perfis p WHERE u.Login = @p0 AND p.Nome = @p1", u, p)
                Next
            Next
        End Sub

        Public Overrides Sub RemoveUsersFromRoles(usernames() As String, roleNames() As String)
            For Each u In usernames
                For Each p In roleNames
                    ' Deletes only the link rows for that login and role name. A pair that is not
                    ' linked deletes nothing.
                    X("DELETE up FROM UtilizadoresPerfis up JOIN Utilizadores u ON u.Id = up.FK_Utilizador JOIN Perfis p ON p.Id = up.FK_Perfil WHERE u.Login = @p0 AND p.Nome = @p1", u, p)
                Next
            Next
        End Sub

#Region "Sem uso no programa"

        ''' <summary>
        ''' Every method in this region throws NotSupportedException. Roles exist only as rows in
        ''' Perfis.
        ''' </summary>
        Public Overrides Sub CreateRole(roleName As String)
            Throw New NotSupportedException
        End Sub

        Public Overrides Function DeleteRole(roleName As String, throwOnPopulatedRole As Boolean) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function RoleExists(roleName As String) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function GetUsersInRole(roleName As String) As String()
            Throw New NotSupportedException
        End Function

        Public Overrides Function FindUsersInRole(roleName As String, usernameToMatch As String) As String()
            Throw New NotSupportedException
        End Function

#End Region

    End Class

End Namespace
