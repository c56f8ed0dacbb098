' Stand-in for AgireOauthFlow (the AGIRE OAuth sign-in): the address is the setting AgireAuthUrl, with the session id in place of {0}.
Imports System.Configuration

Namespace AgireOauthFlow

    Public Class Auther
        Public Shared Function GetAuthUrl(sessionId As String) As String
            Return String.Format(ConfigurationManager.AppSettings("AgireAuthUrl"), sessionId)
        End Function
    End Class

End Namespace
