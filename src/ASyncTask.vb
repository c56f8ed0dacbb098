Imports InovarMais.Core.Web
Imports System.Threading

''' <summary>
''' Adapts the base task runner to this application. Timeout and warning get defaults, and a missing
''' culture becomes the calling thread's UI culture. Base messages go to MyMsg.W.
''' </summary>
Public Class ASyncTask
    Inherits InovarMais.Core.Web.ASyncTask

    Private Const TIME_OUT As Integer = 300

    ''' <summary>
    ''' Executa o Longrunnigtask
    ''' A msg de alerta inicial pode ser personalizada ssim como o timtout(default 300 s)
    ''' </summary>
    Public Sub New(Optional ByVal timeOutSeconds As Integer = TIME_OUT, Optional ByVal warning As String = "", Optional ByVal uiCulture As Globalization.CultureInfo = Nothing)
        ' The culture is read when the object is constructed, on the constructing thread, not when
        ' the task later runs.
        MyBase.New(timeOutSeconds, warning, If(uiCulture Is Nothing, System.Threading.Thread.CurrentThread.CurrentUICulture, uiCulture))
    End Sub

    Public Sub New(ByVal warning As String)
        ' Passing only a warning keeps the 300-second timeout and the current UI culture.
        MyBase.New(TIME_OUT, warning, System.Threading.Thread.CurrentThread.CurrentUICulture)
    End Sub

    Public Sub New(ByVal uiCulture As Globalization.CultureInfo)
        MyBase.New(TIME_OUT, "", uiCulture)
    End Sub

    Public Sub New(ByVal timeOutSeconds As Integer, ByVal uiCulture As Globalization.CultureInfo)
        ' Overloads given a culture pass an empty warning.
        MyBase.New(timeOutSeconds, "", uiCulture)
    End Sub


    Public Overrides Sub ShowMessage(ByVal msg As String)
        ' Every message the base class shows is routed through MyMsg.W.
        MyMsg.W(msg)
    End Sub

End Class
