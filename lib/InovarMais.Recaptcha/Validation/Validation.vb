Imports System.Configuration

Namespace InovarMais.Recaptcha.Validation

    ' Counts failed logons per user; a successful logon clears the count.
    Public Class LogInManager
        Private Shared ReadOnly _falhas As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

        Public Shared Sub RegisterLoginFailure(userName As String)
            SyncLock _falhas
                Dim n As Integer
                _falhas.TryGetValue(userName, n)
                _falhas(userName) = n + 1
            End SyncLock
        End Sub

        Public Shared Sub RegisterLoginSuccess(userName As String)
            SyncLock _falhas
                _falhas.Remove(userName)
            End SyncLock
        End Sub
    End Class

    Public Class SimpleValidationManager
        Public Shared ReadOnly C As New SimpleValidationManager

        ' the captcha site key, from the setting RecaptchaSiteKey
        Public ReadOnly Property SiteKey As String = ConfigurationManager.AppSettings("RecaptchaSiteKey")
    End Class

    ' The captcha answer of a session, published on the bus.
    Public Class RecaptchaResponse
        Inherits InovarMais.Core.Bus.MessageBase

        Public Sub New(sessionId As String, token As String, callerIp As String)
            MyBase.New(sessionId)
            Me.Token = token
            Me.CallerIp = callerIp
        End Sub

        Public ReadOnly Property Token As String
        Public ReadOnly Property CallerIp As String
    End Class

End Namespace
