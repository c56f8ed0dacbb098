''' <summary>
''' Plain message dialog. Callers set the title, which is shown in uppercase, and the message label
''' text through two write-only properties hidden from the designer; BtFechar closes and disposes
''' the form.
''' </summary>
Public Class MyOwnMessageBox
    <System.ComponentModel.Browsable(False)> _
    Public WriteOnly Property _TituloMensagem() As String
        Set(value As String)
            Me.Text = value.ToUpper
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public WriteOnly Property _ConteudoMensagem() As String
        Set(value As String)
            LblMessageText.Text = value
        End Set
    End Property

    Private Sub BtFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtFechar.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
