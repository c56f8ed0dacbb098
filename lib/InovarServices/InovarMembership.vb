Imports System.Web.Security

Namespace InovarServices

    ' Os utilizadores do programa através do Membership e Roles do System.Web (fornecedores em App.config).
    Public Class InovarMembership

        ''' <summary>
        ''' Each method forwards to the static Membership class, so the configured default provider
        ''' decides the result.
        ''' </summary>
        Public Shared Function ValidateUser(userName As String, password As String) As Boolean
            Return Membership.ValidateUser(userName, password)
        End Function

        ''' <summary>
        ''' Passing False means the lookup does not update the user's last-activity time.
        ''' </summary>
        Public Shared Function GetUser(login As String) As MembershipUser
            Return Membership.GetUser(login, False)
        End Function

        ''' <summary>
        ''' The integer is passed boxed as the provider user key; False again leaves last-activity
        ''' unchanged.
        ''' </summary>
        Public Shared Function GetUser(idUtilizador As Integer) As MembershipUser
            Return Membership.GetUser(CObj(idUtilizador), False)
        End Function

        Public Shared Function GetAllUsers() As MembershipUserCollection
            Return Membership.GetAllUsers()
        End Function

        ''' <summary>
        ''' True when the configured default provider is InovarMembershipProvider or a type derived
        ''' from it.
        ''' </summary>
        Public Shared Function IsProviderInovar() As Boolean
            Return TypeOf Membership.Provider Is MembershipRolesProfiles.InovarMembershipProvider
        End Function

        ''' <summary>
        ''' Membership.CreateUser throws MembershipCreateUserException when the provider refuses the
        ''' user, for example because the login already exists.
        ''' </summary>
        Public Shared Function CreateUser(login As String, password As String, email As String) As MembershipUser
            Return Membership.CreateUser(login, password, email)
        End Function

    End Class

End Namespace
