' A Yes/No dialog form: callers set the title and message through write-only properties, then
' subscribe to BotaoSimClicked or BotaoNaoClicked. Either button closes and disposes the form,
' raises its own event, then detaches all subscribers from both events.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Public Class MyYesOrNoMessageBox
    Inherits InovarMais.Core.Web.FormBase

    Event BotaoNaoClicked()
    Event BotaoSimClicked()

    <Browsable(False)> Public WriteOnly Property _TituloMensagem As String
        Set(value As String)
            ' The title is always shown upper-cased.
            Me.Text = value.ToUpper()
        End Set
    End Property

    <Browsable(False)> Public WriteOnly Property _ConteudoMensagem As String
        Set(value As String)
            LblMessageText.Text = value
        End Set
    End Property

    <Browsable(False)> Public WriteOnly Property _MostraBotaoFechar As Boolean
        Set
        End Set
    End Property

    Private Sub BtNao_Click(sender As Object, e As EventArgs) Handles BtNao.Click
        Me.Close()
        Me.Dispose()
        ' Subscribers run after the form is already closed and disposed.
        RaiseEvent BotaoNaoClicked()
        DisposeHandlers()
    End Sub

    Private Sub BtSim_Click(sender As Object, e As EventArgs) Handles BtSim.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent BotaoSimClicked()
        DisposeHandlers()
    End Sub

    ''' <summary>
    ''' Walks each event's backing delegate and removes every entry in its invocation list, so no
    ''' handler stays attached; the Nothing checks skip events with no subscribers.
    ''' </summary>
    Private Sub DisposeHandlers()

        If Not BotaoNaoClickedEvent Is Nothing Then
            For Each d As [Delegate] In BotaoNaoClickedEvent.GetInvocationList
                Dim x As BotaoNaoClickedEventHandler = CType(d, BotaoNaoClickedEventHandler)
                RemoveHandler BotaoNaoClicked, x
            Next
        End If

        If Not BotaoSimClickedEvent Is Nothing Then
            For Each d As [Delegate] In BotaoSimClickedEvent.GetInvocationList
                Dim x As BotaoSimClickedEventHandler = CType(d, BotaoSimClickedEventHandler)
                RemoveHandler BotaoSimClicked, x
            Next
        End If

    End Sub

End Class
