' On a button click, reads the reCAPTCHA token posted by the browser. If a token is present, it
' queues a client script call and publishes a RecaptchaResponse built from the session ID, the
' token and the caller IP on the shared message bus.
Imports System.Web.UI
Imports InovarMais.Core.Bus

Namespace Recaptcha
Public Class AspxPage
    Inherits System.Web.UI.Page

    Protected SiteKey As String


    Public Sub New()

        SiteKey = InovarMais.Recaptcha.Validation.SimpleValidationManager.C.SiteKey

    End Sub

    Protected Sub btnGo_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim codigoResultadoRecaptcha As String = Request.Form("g-Recaptcha-Response")

        ' A missing or empty token ends the handler with no script and no publish.
        If String.IsNullOrEmpty(codigoResultadoRecaptcha) Then
            Return
        End If

        ClientScript.RegisterStartupScript(Me.GetType(), "Load", "RaiseEvents();", True)

        Dim respostaRecaptcha As InovarMais.Recaptcha.Validation.RecaptchaResponse = New InovarMais.Recaptcha.Validation.RecaptchaResponse(Me.Session.SessionID, codigoResultadoRecaptcha, InovarMais.Core.Web.Extensions.UI.General.GetCallerIP(Request))
        WeakReferenceBus.Instance().Publish(respostaRecaptcha)

    End Sub

End Class
End Namespace
