' Stand-in for the maker's support sign-in token (InovarMais.Core.Auth.InovarToken), exchanged with the maker's support
' service: that service can't be had, so the token carries nothing and gives no login whatever it is handed.
Namespace InovarMais.Core.Auth

    Public Class InovarToken
        Public Property Login As String

        Public Shared Function Encrypt(user As String, pass As String, app As Object, key As String) As String
            Return ""
        End Function

        Public Shared Function Decrypt(content As String, key As String) As InovarToken
            Return Nothing
        End Function
    End Class

End Namespace
