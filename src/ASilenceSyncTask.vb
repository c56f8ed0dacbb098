Imports Gizmox.WebGUI.Forms
Imports System.Threading

''' <summary>
''' Runs a delegate on a new background thread and then calls a follow-up with its result on a
''' Gizmox WebGUI timer tick. One instance holds the state of one pending task only, because each
''' Run resets taskFinished, result and followUp.
''' </summary>
Public Class ASilenceSyncTask
    Private taskFinished As Boolean
    Private result As Object
    Private followUp As Action(Of Object)

    Public Sub Run(ByVal longRunningTask As Funct, ByVal args As Object, ByVal followUpAction As Action(Of Object))
        taskFinished = False
        result = Nothing
        followUp = followUpAction
        Dim workerThread As New Thread(AddressOf RunLongTask)
        ' A new timer is created for every Run and ticks every 5000 ms. It is disposed only by
        ' RunAfter once the task has finished.
        Dim pollTimer = New Gizmox.WebGUI.Forms.Timer() With {
            .Interval = 5000,
            .Enabled = True
        }
        ' The delegate and its argument travel to the worker thread packed in one TaskArgs value,
        ' because Thread.Start takes a single object.
        workerThread.Start(New TaskArgs With {.LongRunnigTask = longRunningTask, .Params = args})
        AddHandler pollTimer.Tick, AddressOf RunAfter
    End Sub

    Private Sub RunLongTask(ByVal taskParams As TaskArgs)
        Try
            ' If the delegate throws, the exception is swallowed and the follow-up receives
            ' Nothing. The caller therefore cannot tell a failure from a task that returned
            ' Nothing.
            result = taskParams.LongRunnigTask.Invoke(taskParams.Params)
        Catch ex As Exception
            result = Nothing
        Finally
            ' The flag is set in Finally so that the polling timer sees completion after both
            ' success and failure.
            taskFinished = True
        End Try
    End Sub

    Public Sub Run(ByVal longRunningTask As FunctNoParams, ByVal followUpAction As Action(Of Object))
        taskFinished = False
        result = Nothing
        followUp = followUpAction
        Dim workerThread As New Thread(AddressOf RunLongTaskWithouParams)
        Dim pollTimer = New Gizmox.WebGUI.Forms.Timer() With {
            .Interval = 5000,
            .Enabled = True
        }
        workerThread.Start(longRunningTask)
        AddHandler pollTimer.Tick, AddressOf RunAfter
    End Sub

    Private Sub RunLongTaskWithouParams(ByVal longTask As FunctNoParams)
        ' Wraps the parameterless delegate as a Funct that ignores its argument, so both overloads
        ' share one worker path. Params stays Nothing.
        RunLongTask(New TaskArgs With {.LongRunnigTask = Function(args) longTask.Invoke()})
    End Sub

    Private Sub RunAfter(ByVal sender As Object, ByVal e As EventArgs)
        ' Ticks that come before completion do nothing. The follow-up therefore runs up to one
        ' 5000 ms interval after the task ends.
        If Not taskFinished Then Return
        Dim pollTimer = DirectCast(sender, Gizmox.WebGUI.Forms.Timer)
        ' Unhooking and disposing the timer before the callback means the follow-up is invoked at
        ' most once per Run.
        RemoveHandler pollTimer.Tick, AddressOf RunAfter
        pollTimer.Dispose()
        If followUp Is Nothing Then Return
        followUp.Invoke(result)
    End Sub

    Public Delegate Function Funct(ByVal args As Object) As Object
    Public Delegate Function FunctNoParams() As Object


    Private Structure TaskArgs
        Public Property LongRunnigTask As Funct
        Public Property Params As Object
    End Structure

End Class
