''' <summary>
''' Pairs a value with its description, and ToString returns the description so list controls
''' display it.
''' </summary>
Public Class MeuItemData
    Public Valor As Object
    Public Descricao As String

    Public Sub New(ByVal NovoValor As Object, ByVal NovaDescricao As String)
        Descricao = NovaDescricao
        Valor = NovoValor
    End Sub

    Public Overrides Function ToString() As String
        Return Descricao
    End Function
End Class
