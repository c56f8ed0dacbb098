Imports System.Runtime.CompilerServices

Namespace InovarMais.Core.Extensions.Collections

    Public Module Colecoes

        <Extension> Public Function IsIn(Of T)(valor As T, ParamArray valores() As T) As Boolean
            Return valores.Contains(valor)
        End Function

        ' the distinct values of one property of the items
        <Extension> Public Function Distinct(Of T)(itens As IEnumerable, propriedade As String) As IEnumerable(Of T)
            Return itens.Cast(Of Object)().Select(Function(i) CType(Convert.ChangeType(CallByName(i, propriedade, CallType.Get), GetType(T)), T)).Distinct().ToList()
        End Function

        ' without a type: the distinct integer keys (e.g. "Fk_Modulo")
        <Extension> Public Function Distinct(itens As IEnumerable, propriedade As String) As IEnumerable(Of Integer)
            Return Distinct(Of Integer)(itens, propriedade)
        End Function

    End Module

End Namespace
