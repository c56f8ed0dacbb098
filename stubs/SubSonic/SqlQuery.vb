' Stand-in for SubSonic.Select, SqlQuery and Constraint: a SELECT over one table and its inner joins, with
' conditions joined by AND.
Namespace SubSonic

    Public Class [Select]
        Inherits SqlQuery

        Public Sub New(ParamArray columns As String())
            _colunas = columns
        End Sub
    End Class

    Public Class SqlQuery
        Protected _colunas As String()
        Private _tabela As TableSchema.Table, _joins As String = ""
        Friend ReadOnly _filtro As New Filtro

        Public Function From(table As TableSchema.Table) As SqlQuery
            _tabela = table
            Return Me
        End Function

        Public Function InnerJoin(fromColumn As TableSchema.TableColumn, toColumn As TableSchema.TableColumn) As SqlQuery
            _joins &= " INNER JOIN `" & fromColumn.Table.Name & "` ON " & fromColumn.QualifiedName & " = " & toColumn.QualifiedName
            Return Me
        End Function

        Public Function Where(columnName As String) As Constraint
            Return New Constraint(Me, columnName)
        End Function

        Public Function [And](columnName As String) As Constraint
            Return New Constraint(Me, columnName)
        End Function

        Public Function ExecuteDataSet() As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(Executa())
            Return ds
        End Function

        Public Function ExecuteAsCollection(Of ListType As {IAbstractList, New})() As ListType
            Dim l As New ListType
            l.Load(Executa())
            Return l
        End Function

        ' Nothing when no row matches.
        Public Function ExecuteSingle(Of R As {IActiveRecord, New})() As R
            Dim t = Executa()
            If t.Rows.Count = 0 Then Return Nothing
            Dim e As New R
            e.Load(t.Rows(0))
            Return e
        End Function

        ' Without columns, those of the From table.
        Private Function Executa() As DataTable
            Dim cols = If(_colunas.Length = 0, "`" & _tabela.Name & "`.*", String.Join(", ", _colunas.Select(AddressOf DataService.Nome)))
            Return DataService.Tabela(_tabela.Provider, "SELECT " & cols & " FROM `" & _tabela.Name & "`" & _joins & _filtro.Sql(), _filtro.Valores)
        End Function
    End Class

    Public Class Constraint
        Private ReadOnly _q As SqlQuery, _coluna As String

        Friend Sub New(q As SqlQuery, coluna As String)
            _q = q
            _coluna = coluna
        End Sub

        Public Function IsEqualTo(val As Object) As SqlQuery
            _q._filtro.Igual(_coluna, val)
            Return _q
        End Function

        Public Function IsNotEqualTo(val As Object) As SqlQuery
            _q._filtro.Igual(_coluna, val, " <> ")
            Return _q
        End Function

        Public Function [In](vals As IEnumerable) As SqlQuery
            _q._filtro.Em(_coluna, vals)
            Return _q
        End Function
    End Class

End Namespace
