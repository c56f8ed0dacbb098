' Bus message with no payload beyond its source string.
Imports InovarMais.Core.Bus

Namespace Msg
Public Class DataConclusao
    Inherits InovarMais.Core.Bus.MessageBase
    Public Sub New(source As String)
        MyBase.New(source)
    End Sub
End Class
End Namespace
