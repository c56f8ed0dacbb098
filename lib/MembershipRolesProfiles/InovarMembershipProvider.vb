Imports System.Security.Cryptography
Imports System.Web.Security

Namespace MembershipRolesProfiles

    ' O fornecedor de membership do programa: utilizadores na base de dados Utilizadores, senha guardada
    ' como SHA-256 (hexadecimal) do sal seguido da senha.
    Public Class InovarMembershipProvider
        Inherits MembershipProvider

        ''' <summary>
        ''' Stored in the property only. None of the queries in this class filter by it.
        ''' </summary>
        Public Overrides Property ApplicationName As String = "EducacaoFormacaoAdultos"

        ''' <summary>
        ''' UTF-8 bytes of the salt followed directly by the password. For example, salt "ab" with
        ''' password "cd" hashes "abcd". The digest's 32 bytes become 64 lowercase hex characters,
        ''' and ValidateUser compares the stored Senha against that exact form.
        ''' </summary>
        Public Shared Function Hash(sal As String, senha As String) As String
            Using sha = SHA256.Create()
                Return String.Concat(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(sal & senha)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        ''' <summary>
        ''' True only when exactly one row has this Login and its Senha equals the hash recomputed
        ''' from that row's Sal and the given password. An unknown login or duplicate logins give
        ''' False.
        ''' </summary>
        Public Overrides Function ValidateUser(username As String, password As String) As Boolean
            Dim t = Q("SELECT Senha, Sal FROM Utilizadores WHERE Login = @p0", username)
            Return t.Rows.Count = 1 AndAlso CStr(t.Rows(0)("Senha")) = Hash(CStr(t.Rows(0)("Sal")), password)
        End Function

        Public Overrides Function GetUser(username As String, userIsOnline As Boolean) As MembershipUser
            ' FirstOrDefault yields Nothing when no row matches, and Utilizador then returns
            ' Nothing. CreateUser relies on this to detect a free login.
            Return Utilizador(Q("SELECT * FROM Utilizadores WHERE Login = @p0", username).Rows.Cast(Of DataRow).FirstOrDefault)
        End Function

        Public Overrides Function GetUser(providerUserKey As Object, userIsOnline As Boolean) As MembershipUser
            ' The key is bound as given, and it is matched against the integer Id column that
            ' Utilizador puts into ProviderUserKey.
            Return Utilizador(Q("SELECT * FROM Utilizadores WHERE Id = @p0", providerUserKey).Rows.Cast(Of DataRow).FirstOrDefault)
        End Function

        ''' <summary>
        ''' Returns every user, ordered by Login, and totalRecords is the number returned.
        ''' </summary>
        Public Overrides Function GetAllUsers(pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Dim c As New MembershipUserCollection
            For Each r As DataRow In Q("SELECT * FROM Utilizadores ORDER BY Login").Rows
                c.Add(Utilizador(r))
            Next
            totalRecords = c.Count
            Return c
        End Function

        Public Overrides Function CreateUser(username As String, password As String, email As String, passwordQuestion As String, passwordAnswer As String, isApproved As Boolean, providerUserKey As Object, ByRef status As MembershipCreateStatus) As MembershipUser
            ' The duplicate check runs as a separate query before the insert.
            If GetUser(username, False) IsNot Nothing Then
                status = MembershipCreateStatus.DuplicateUserName
                Return Nothing
            End If
            ' Each user gets a new salt: a Guid written as 32 hex digits without hyphens. Two
            ' users with the same password therefore get different hashes.
            Dim sal = Guid.NewGuid().ToString("N")
            ' Criado and Id are not written here. Utilizador later reads both, so the table has to
            ' fill them itself.
            X("INSERT INTO Utilizadores (Login, Email, Senha, Sal) VALUES (@p0, @p1, @p2, @p3)", username, email, Hash(sal, password), sal)
            status = MembershipCreateStatus.Success
            ' Reads the row back so that the returned user carries the Id and Criado values from
            ' the table.
            Return GetUser(username, False)
        End Function

        ' A chave do utilizador (ProviderUserKey) é o Id inteiro da tabela.
        Private Function Utilizador(r As DataRow) As MembershipUser
            ' A Nothing row, meaning no match, gives a Nothing user.
            If r Is Nothing Then Return Nothing
            Dim criado = CDate(r("Criado"))
            ' Name is this provider's configured name. Criado fills all five date arguments, and
            ' the question and comment are empty. The user is always approved and never locked
            ' out.
            Return New MembershipUser(Name, CStr(r("Login")), CInt(r("Id")), CStr(r("Email")), "", "", True, False, criado, criado, criado, criado, criado)
        End Function

#Region "Sem uso no programa"

        ''' <summary>
        ''' Fixed values reported to ASP.NET membership. PasswordFormat Hashed matches how
        ''' CreateUser stores Senha.
        ''' </summary>
        Public Overrides ReadOnly Property EnablePasswordRetrieval As Boolean = False
        Public Overrides ReadOnly Property EnablePasswordReset As Boolean = False
        Public Overrides ReadOnly Property RequiresQuestionAndAnswer As Boolean = False
        Public Overrides ReadOnly Property RequiresUniqueEmail As Boolean = False
        Public Overrides ReadOnly Property MaxInvalidPasswordAttempts As Integer = 0
        Public Overrides ReadOnly Property PasswordAttemptWindow As Integer = 0
        Public Overrides ReadOnly Property PasswordFormat As MembershipPasswordFormat = MembershipPasswordFormat.Hashed
        Public Overrides ReadOnly Property MinRequiredPasswordLength As Integer = 1
        Public Overrides ReadOnly Property MinRequiredNonAlphanumericCharacters As Integer = 0
        Public Overrides ReadOnly Property PasswordStrengthRegularExpression As String = ""

        ''' <summary>
        ''' Every method in this region throws NotSupportedException. Password and login changes go
        ''' through UserAdministration, which writes a new salt and hash.
        ''' </summary>
        Public Overrides Function ChangePassword(username As String, oldPassword As String, newPassword As String) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function ChangePasswordQuestionAndAnswer(username As String, password As String, newPasswordQuestion As String, newPasswordAnswer As String) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function GetPassword(username As String, answer As String) As String
            Throw New NotSupportedException
        End Function

        Public Overrides Function ResetPassword(username As String, answer As String) As String
            Throw New NotSupportedException
        End Function

        Public Overrides Sub UpdateUser(user As MembershipUser)
            Throw New NotSupportedException
        End Sub

        Public Overrides Function UnlockUser(userName As String) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function GetUserNameByEmail(email As String) As String
            Throw New NotSupportedException
        End Function

        Public Overrides Function DeleteUser(username As String, deleteAllRelatedData As Boolean) As Boolean
            Throw New NotSupportedException
        End Function

        Public Overrides Function GetNumberOfUsersOnline() As Integer
            Throw New NotSupportedException
        End Function

        Public Overrides Function FindUsersByName(usernameToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException
        End Function

        Public Overrides Function FindUsersByEmail(emailToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException
        End Function

#End Region

    End Class

End Namespace
