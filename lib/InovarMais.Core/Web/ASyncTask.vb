Imports System.Globalization
Imports System.Threading

Namespace InovarMais.Core.Web

    ' Runs a long task off the UI thread, then its follow-up back on the thread that called Run;
    ' shows the warning first and a notice when the task outlasts the timeout.
    Public MustInherit Class ASyncTask
        Private ReadOnly _timeOut As Integer
        Private ReadOnly _aviso As String
        Private ReadOnly _cultura As CultureInfo

        Public Sub New(timeOutSeconds As Integer, warning As String, uiCulture As CultureInfo)
            _timeOut = timeOutSeconds
            _aviso = warning
            _cultura = uiCulture
        End Sub

        Public MustOverride Sub ShowMessage(msg As String)

        Public Sub Run(work As Action, followUp As Action)
            If Not String.IsNullOrEmpty(_aviso) Then ShowMessage(_aviso)
            Dim contexto = If(SynchronizationContext.Current, New SynchronizationContext)
            Dim pedido = System.Web.HttpContext.Current ' o pedido (e a sessão) do utilizador volta com o follow-up
            Dim tarefa = Task.Run(Sub()
                                      If _cultura IsNot Nothing Then Thread.CurrentThread.CurrentUICulture = _cultura
                                      work()
                                  End Sub)
            Task.WhenAny(tarefa, Task.Delay(_timeOut * 1000)).ContinueWith(
                Sub(t) contexto.Post(Sub()
                                         If System.Web.HttpContext.Current Is Nothing Then System.Web.HttpContext.Current = pedido
                                         If t.Result IsNot tarefa Then
                                             ShowMessage("A operação excedeu o tempo limite de " & _timeOut & " segundos.")
                                         ElseIf tarefa.IsFaulted Then
                                             ShowMessage(tarefa.Exception.GetBaseException().Message)
                                         ElseIf followUp IsNot Nothing Then
                                             followUp()
                                         End If
                                     End Sub, Nothing))
        End Sub
    End Class

End Namespace
