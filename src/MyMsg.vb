Imports Gizmox.WebGUI.Forms

''' <summary>
''' The program's message boxes: W shows a notice, W_Scroll a long one, YN asks Sim/Não. The
''' callbacks run when the notice closes, or on the button chosen.
''' </summary>
Public Module MyMsg

    Public Class MyWarnings
        ''' <summary>
        ''' Shared text for callers to pass to W.
        ''' </summary>
        Public Const NaoExistemRegistosParaImprimir As String = "Não existem registos para imprimir."
    End Class

    Private Const TITULO_AVISO As String = "Aviso"
    Private Const TITULO_PERGUNTA As String = "Confirmação"

    ''' <summary>
    ''' Every W overload ends in the four-argument W. The defaults are the title "Aviso" and no
    ''' callback.
    ''' </summary>
    Public Sub W(texto As String)
        W(texto, TITULO_AVISO, Nothing)
    End Sub

    Public Sub W(texto As String, titulo As String)
        W(texto, titulo, Nothing)
    End Sub

    Public Sub W(texto As String, callback As FormClosedEventHandler)
        W(texto, TITULO_AVISO, callback)
    End Sub

    Public Sub W(texto As String, titulo As String, callback As FormClosedEventHandler)
        Dim f As New MyOwnMessageBox With {._TituloMensagem = titulo, ._ConteudoMensagem = texto}
        ' The callback is attached to FormClosed before ShowDialog, so it runs when the box
        ' closes. A Nothing callback adds no handler.
        If callback IsNot Nothing Then AddHandler f.FormClosed, callback
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Like W, but it opens MyOwnMessageBoxScroll, and this is the only overload, so the title and
    ''' callback must be given.
    ''' </summary>
    Public Sub W_Scroll(texto As String, titulo As String, callback As FormClosedEventHandler)
        Dim f As New MyOwnMessageBoxScroll With {._TituloMensagem = titulo, ._ConteudoMensagem = texto}
        If callback IsNot Nothing Then AddHandler f.FormClosed, callback
        f.ShowDialog()
    End Sub

    Public Sub YN(texto As String, sim As Action)
        YN(texto, TITULO_PERGUNTA, sim, Nothing)
    End Sub

    Public Sub YN(texto As String, sim As Action, nao As Action)
        YN(texto, TITULO_PERGUNTA, sim, nao)
    End Sub

    ''' <summary>
    ''' The default title is "Confirmação". Each action is wrapped in a lambda for its button's
    ''' event. When an action is Nothing, no handler is added, so that button runs nothing extra.
    ''' </summary>
    Public Sub YN(texto As String, titulo As String, sim As Action, Optional nao As Action = Nothing)
        Dim f As New MyYesOrNoMessageBox With {._TituloMensagem = titulo, ._ConteudoMensagem = texto}
        If sim IsNot Nothing Then AddHandler f.BotaoSimClicked, Sub() sim()
        If nao IsNot Nothing Then AddHandler f.BotaoNaoClicked, Sub() nao()
        f.ShowDialog()
    End Sub

End Module
