' Stand-in for SubSonic.ActiveList(Of T, TList) and SubSonic.Comparison: the records of T's table that
' match the Where filters (joined by AND), filled by Load.
Namespace SubSonic

    Public Interface IAbstractList
        Sub Load(table As DataTable)
    End Interface

    Public Enum Comparison
        [In]
    End Enum

    Public Class ActiveList(Of T As {ActiveRecord(Of T), New}, TList As {ActiveList(Of T, TList), New})
        Inherits List(Of T)
        Implements IAbstractList

        Private ReadOnly _filtro As New Filtro
        Private _tabela As DataTable

        Public Function Where(columnName As String, value As Object) As TList
            _filtro.Igual(columnName, value)
            Return Me
        End Function

        ' Only Comparison.In occurs. As in SubSonic 2, an empty list adds no condition.
        Public Function Where(columnName As String, comp As Comparison, value As Object) As TList
            If CType(value, IEnumerable).GetEnumerator().MoveNext() Then _filtro.Em(columnName, value)
            Return Me
        End Function

        Public Function Load() As TList
            Dim tb = ActiveRecord(Of T).Tabela
            Load(DataService.Tabela(tb.Provider, "SELECT * FROM `" & tb.Name & "`" & _filtro.Sql(), _filtro.Valores))
            Return Me
        End Function

        Public Sub Load(table As DataTable) Implements IAbstractList.Load
            _tabela = table
            Clear()
            For Each r As DataRow In table.Rows
                Dim e As New T
                e.Load(r)
                Add(e)
            Next
        End Sub

        Public Function GetList() As List(Of T)
            Return New List(Of T)(Me)
        End Function

        Public Function ToDataTable() As DataTable
            Return _tabela
        End Function

    End Class

End Namespace
