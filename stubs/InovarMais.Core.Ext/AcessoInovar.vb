' Stand-in for the maker's staff sign-in (InovarMais.Core.Ext.AcessoInovar): the maker's staff directory can't be had, so it always refuses (no staff name).
Namespace InovarMais.Core.Ext

    Public Class AcessoInovar
        Public Shared Function [Get](user As String, pass As String) As String
            Return ""
        End Function
    End Class

End Namespace
