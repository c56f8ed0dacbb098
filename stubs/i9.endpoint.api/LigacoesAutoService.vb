' Stand-in for the vendor's address directory (i9.endpoint.api): the addresses are the setting EnderecosAplicacoes, "AppId=URL" pairs separated by ";"; Nothing when there are none.
Imports System.Configuration

Namespace i9.endpoint.api

    Public Class LigacoesAutoService
        Public Shared Function GetEnderecos(app As [Enum]) As Enderecos
            Dim pares = If(ConfigurationManager.AppSettings("EnderecosAplicacoes"), "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            If pares.Length = 0 Then Return Nothing
            Return New Enderecos With {.lEnderecos = pares.Select(Function(p) New Endereco With {.AppId = CInt(p.Split("="c)(0)), .URL = p.Substring(p.IndexOf("="c) + 1).Trim()}).ToList()}
        End Function
    End Class

    Public Class Enderecos
        Public Property lEnderecos As List(Of Endereco)
    End Class

    Public Class Endereco
        Public Property AppId As Integer
        Public Property URL As String
    End Class

End Namespace
