Imports System.Runtime.CompilerServices

Namespace InovarMais.Core.Web.Extensions.UI

    Public Module General
        ' the address of the client the control is shown to
        <Extension> Public Function GetCallerIP(control As Gizmox.WebGUI.Forms.Control) As String
            Return GetCallerIP(control.Context.HttpContext.Request)
        End Function

        Public Function GetCallerIP(request As System.Web.HttpRequest) As String
            Return request.UserHostAddress
        End Function
    End Module

End Namespace
