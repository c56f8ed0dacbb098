' Stand-in for Gizmox.WebGUI.Forms.Authentication.LogonForm

Namespace Gizmox.WebGUI.Forms.Authentication

    ' shown until Session.IsLoggedOn is set True, which closes its window
    Public Class LogonForm
        Inherits Gizmox.WebGUI.Forms.Form
    End Class

End Namespace
