''' <summary>
''' Shows training hours and absence hours, passed in as display text.
''' </summary>
Public Class JFormacao

    Public Sub PopulateForm(ByVal hFormacao As String, ByVal hFalta As String)
        Me.lblHorasFormacao.Text = hFormacao
        Me.lblHorasFalta.Text = hFalta
    End Sub

End Class
