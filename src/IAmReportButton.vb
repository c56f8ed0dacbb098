''' <summary>
''' Implementers expose two read-only strings and a Print method taking a Boolean.
''' </summary>
Public Interface IAmReportButton
    ReadOnly Property NomeExtensoRelatorio() As String
    ReadOnly Property NomeReduzidoRelatorio() As String
    Sub Print(send As Boolean)
End Interface
