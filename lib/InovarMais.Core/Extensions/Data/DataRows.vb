Imports System.Data
Imports System.Runtime.CompilerServices

Namespace InovarMais.Core.Extensions.Data

    Public Module DataRows

        ' the column's value, or Nothing when the column is missing or DBNull
        <Extension> Public Function [Try](row As DataRow, coluna As String) As Object
            ' A missing column and a DBNull cell both give Nothing, so callers cannot tell them
            ' apart; checking Contains first keeps row.IsNull from throwing on an unknown column
            ' name.
            If Not row.Table.Columns.Contains(coluna) OrElse row.IsNull(coluna) Then Return Nothing
            Return row(coluna)
        End Function

        <Extension> Public Function [Try](Of T)(row As DataRow, coluna As String, omissao As T) As T
            Dim v = [Try](row, coluna)
            If v Is Nothing Then Return omissao
            ' Any other value goes through Convert.ChangeType, so a text cell "12" with T Integer
            ' gives 12, while a value that cannot convert throws rather than falling back to
            ' omissao.
            Return CType(Convert.ChangeType(v, GetType(T)), T)
        End Function

    End Module

    Public Module DataTables

        ' one T per row, its writable properties filled from the columns of the same name
        <Extension> Public Function ToTypedList(Of T As New)(table As DataTable) As List(Of T)
            Dim lista As New List(Of T)
            ' The matching properties are found once, before the rows, and only those that are
            ' settable and have a column of the same name are ever filled.
            Dim props = GetType(T).GetProperties().Where(Function(p) p.CanWrite AndAlso table.Columns.Contains(p.Name)).ToList()
            For Each row As DataRow In table.Rows
                Dim item As New T
                For Each p In props
                    ' A DBNull cell leaves the property at the value New T gave it.
                    If Not row.IsNull(p.Name) Then
                        ' For a Nullable property the value is converted to the underlying type,
                        ' e.g. Integer for Integer?, since Convert.ChangeType cannot target
                        ' Nullable itself.
                        Dim tipo = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                        p.SetValue(item, Convert.ChangeType(row(p.Name), tipo), Nothing)
                    End If
                Next
                lista.Add(item)
            Next
            Return lista
        End Function

        <Extension> Public Function ColumnNames(table As DataTable) As IEnumerable(Of String)
            Return table.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToList()
        End Function

        ' the distinct non-null values of a column
        <Extension> Public Function Distinct(Of T)(table As DataTable, coluna As String) As IEnumerable(Of T)
            ' Null cells are dropped before conversion, duplicates are removed by T's default
            ' equality, and ToList fixes the result so later table changes do not alter it.
            Return table.Rows.Cast(Of DataRow)().Where(Function(r) Not r.IsNull(coluna)).Select(Function(r) CType(Convert.ChangeType(r(coluna), GetType(T)), T)).Distinct().ToList()
        End Function

    End Module

End Namespace
