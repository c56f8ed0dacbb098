' Checks a support login against a remote service. Accepted names have their credentials encrypted
' with a new GUID key and posted to a route ending in that key. The reply is then decrypted with
' the same key to get the login name.
Imports InovarMais.Core.Auth

Public Class InovarLoginManager
    Public Class ValidationStatus
        Public Property Valid As Boolean
        Public Property UserName As String
    End Class

    Public Shared Function Validate(user As String, pass As String, app As InovarMais.Core.[Shared].AppItem) As ValidationStatus

        ' The name is trimmed and compared without regard to case. It must be the fixed admin name
        ' or end with the staff e-mail suffix; any other name fails without a network call.
        If user.Trim().ToUpper() <> "SUPPORTADMIN" AndAlso user.ToLower().Trim().EndsWith("@staff.example") = False Then
            Return New ValidationStatus() With {.Valid = False}
        End If

        Dim key = Guid.NewGuid().ToString()
        Dim uinforequest As String
        Dim uinforesponse As RestSharp.IRestResponse
        Dim uinfostr As InovarToken
        uinforequest = InovarToken.Encrypt(user, pass, app, key)

        Dim auth = New RestSharp.RestClient("https://support.helpdesk.example/")
        Dim ureq = New RestSharp.RestRequest("api/" & key, RestSharp.Method.POST)
        ureq.AddJsonBody(uinforequest)
        uinforesponse = auth.Execute(ureq)

        Try
            ' Quotes are stripped from the body before decryption. Any exception here, including a
            ' missing body, falls through to the invalid result.
            uinfostr = InovarToken.Decrypt(uinforesponse.Content.Replace("""", ""), key)

            ' Success needs a decrypted token with a non-empty Login, which becomes UserName.
            If Not uinfostr Is Nothing AndAlso String.IsNullOrEmpty(uinfostr.Login) = False Then
                Return New ValidationStatus() With {.Valid = True, .UserName = uinfostr.Login}
            End If
        Catch ex As Exception
        End Try

        Return New ValidationStatus() With {.Valid = False, .UserName = ""}


    End Function

End Class
