Public Class JConfigEFA02
    ''' <summary>
    ''' Each button closes the dialog, then raises one of these, so callers must subscribe before
    ''' showing it.
    ''' </summary>
    Public Event Todos()
    Public Event SoDoProfessor()

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub btTodos_Click(sender As Object, e As System.EventArgs) Handles btTodos.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent Todos()
    End Sub

    Private Sub btApenasOsSeus_Click(sender As Object, e As System.EventArgs) Handles btApenasOsSeus.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent SoDoProfessor()
    End Sub

End Class
