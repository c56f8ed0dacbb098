Namespace InovarMais.Core.Bus

    Public Interface IHandle(Of T)
        ' The routing key: a handler gets only the messages whose Source equals it (the session id).
        ReadOnly Property Identity As String
        Sub React(message As T)
    End Interface

    Public MustInherit Class MessageBase
        Public Sub New(source As String)
            Me.Source = source
        End Sub

        Public ReadOnly Property Source As String
    End Class

    ' Keeps its handlers through weak references: registered controls are never unregistered, so
    ' the bus must not keep them alive.
    Public Class WeakReferenceBus
        Private Shared ReadOnly _instance As New WeakReferenceBus
        Private ReadOnly _handlers As New Dictionary(Of Type, List(Of WeakReference))

        Public Shared Function Instance() As WeakReferenceBus
            Return _instance
        End Function

        Public Sub Register(Of T)(handler As IHandle(Of T))
            SyncLock _handlers
                Dim lista As List(Of WeakReference) = Nothing
                If Not _handlers.TryGetValue(GetType(T), lista) Then
                    lista = New List(Of WeakReference)
                    _handlers(GetType(T)) = lista
                End If
                lista.RemoveAll(Function(w) Not w.IsAlive)
                If Not lista.Any(Function(w) w.Target Is handler) Then lista.Add(New WeakReference(handler))
            End SyncLock
        End Sub

        ' Delivers the message inside the call, to the live handlers of T of the message's session.
        Public Sub Publish(Of T As MessageBase)(message As T)
            Dim vivos As New List(Of IHandle(Of T))
            SyncLock _handlers
                Dim lista As List(Of WeakReference) = Nothing
                If Not _handlers.TryGetValue(GetType(T), lista) Then Return
                For Each w In lista
                    Dim h = TryCast(w.Target, IHandle(Of T))
                    Dim c = TryCast(h, System.Windows.Forms.Control)
                    If h IsNot Nothing AndAlso (c Is Nothing OrElse Not c.IsDisposed) Then vivos.Add(h)
                Next
            End SyncLock
            For Each h In vivos
                If h.Identity = message.Source Then h.React(message)
            Next
        End Sub
    End Class

    Public Module Bus
        Public Sub Register(Of T)(handler As IHandle(Of T))
            WeakReferenceBus.Instance().Register(handler)
        End Sub

        Public Sub Publish(Of T As MessageBase)(message As T)
            WeakReferenceBus.Instance().Publish(message)
        End Sub
    End Module

End Namespace
