' Looks up a UFCD by the code typed and shows its name, then hands the found record to the caller
' through GuardaModulo when save is pressed. The Enter key and the search button run the same
' lookup. A failed lookup clears the text box but keeps any record found earlier.
Imports InovarDal.DALMISI
Public Class JAddModulo
    Inherits InovarMais.Core.Web.FormBase

    Public Event GuardaModulo(ufcd As Cursos_Ufcd)

    Private _ufcd As Cursos_Ufcd

    Private Sub txtCodUFCD_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCodUFCD.EnterKeyDown
        Seach()
    End Sub

    Private Sub btPesquisa_Click(sender As Object, e As EventArgs) Handles btPesquisa.Click
        Seach()
    End Sub

    Private Sub Seach()
        Dim ufcd As New Cursos_Ufcd(Cursos_Ufcd.Columns.CodigoUFCD, txtCodUFCD.Text)

        If ufcd.IsNew Then
            txtCodUFCD.Text = ""
            MyMsg.W("Código UFCD inválido.")
        Else
            lblNomeModulo.Text = ufcd.Ufcd
            _ufcd = ufcd
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If (_ufcd Is Nothing) Then
            Exit Sub
        End If

        Me.Close()
        Me.Dispose()
        ' The event is raised after Close and Dispose, so handlers get the record once the form is
        ' already closed.
        RaiseEvent GuardaModulo(_ufcd)
    End Sub
End Class
