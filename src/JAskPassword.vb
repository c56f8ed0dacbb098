''' <summary>
''' Asks the program-support user for the password again before an operation the program otherwise
''' refuses; Runit is raised only when it passes the same sign-in check (AcessoInovar) as at login.
''' </summary>
Public Class JAskPassword

    Public Event Runit()

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If InovarMais.Core.Ext.AcessoInovar.Get(UserHelper.NomeUtilizador, txtPassword.Text) = "" Then
            txtPassword.Text = ""
            MyMsg.W("Password inválida.")
            Exit Sub
        End If

        Me.Close()
        Dispose()
        RaiseEvent Runit()
    End Sub

    Private Sub txtPassword_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtPassword.EnterKeyDown
        btnOK.PerformClick()
    End Sub
End Class
