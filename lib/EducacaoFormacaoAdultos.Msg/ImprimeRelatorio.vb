Imports InovarMais.Core.Bus
Imports InovarMais.Core.Shared

Namespace EducacaoFormacaoAdultos.Msg

    ' Um relatório pronto, publicado por ButtonTelerik(_v2) quando não o envia ele próprio (ninguém o subscreve no programa).
    Public Class ImprimeRelatorio
        Inherits MessageBase
        Public ReadOnly Conteudo As Byte(), Nome, Extensao As String, Formato As DownloadContentType

        Public Sub New(source As String, conteudo As Byte(), nome As String, extensao As String, formato As DownloadContentType)
            MyBase.New(source)
            Me.Conteudo = conteudo : Me.Nome = nome : Me.Extensao = extensao : Me.Formato = formato
        End Sub
    End Class

End Namespace
