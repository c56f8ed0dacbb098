' Stand-in for Gizmox.WebGUI.Forms.Authentication.LogonForm
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms.Authentication

    ' shown until Session.IsLoggedOn is set True, which closes its window
    Public Class LogonForm
        Inherits Gizmox.WebGUI.Forms.Form

        ' as on the web page, a control placed (not docked) on the form is drawn over the docked strips added before it
        Protected Overrides Sub OnLoad(e As EventArgs)
            For Each c As SWF.Control In Controls
                If c.Dock = SWF.DockStyle.None Then c.BringToFront()
            Next
            MyBase.OnLoad(e)
        End Sub
    End Class

End Namespace
