''' <summary>
''' Turns the Word or PDF radio choice into a file extension and raises OpsChosen on save, together
''' with the financed checkbox state.
''' </summary>
Public Class JEscolheTipoDocEFinanciamento
    Event OpsChosen(ByVal formato As String, ByVal financiado As Boolean)

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        ' Stays empty if neither radio button is checked.
        Dim formato As String = ""

        If rbtWord.Checked Then
            formato = ".doc"
        End If

        If rbtPDF.Checked Then
            formato = ".pdf"
        End If
        Me.Close()
        Me.Dispose()

        RaiseEvent OpsChosen(formato, ckbFinanciado.Checked)
    End Sub
End Class
