Imports System.Globalization

Namespace InovarMais.Core.Analise

    ' Operação de filtragem de uma coluna (Nenhuma: sem filtro; N_Igual: sem valor, a coluna vazia).
    Public Enum FilterOperator
        ''' <summary>
        ''' Values match the row indexes from GetOperacoes: 0 "", 1 Igual, up to 6 Vazio for
        ''' N_Igual, so a chosen index casts straight to the operator.
        ''' </summary>
        Nenhuma = 0
        Igual
        Diferente
        Contem
        Maior
        Menor
        N_Igual
    End Enum

    ''' <summary>
    ''' Values match GetOrdenacoes: 0 "", 1 Ascendente, 2 Descendente.
    ''' </summary>
    Public Enum OrderDirection
        Nenhuma = 0
        Ascendente
        Descendente
    End Enum

    ' Uma tabela de dados com filtro, ordenação, posição e visibilidade por coluna.
    Public Class Cube

        ''' <summary>
        ''' One per column; SetColumnFilter replaces any earlier one for the same column.
        ''' </summary>
        Private Class Filtro
            Public Coluna As String, Operador As FilterOperator, Valor As String, Posicao As Integer, Ordem As OrderDirection, Visivel As Boolean
        End Class

        Private _dados As DataTable
        Private ReadOnly _filtros As New List(Of Filtro)

        ' Com visibilidade, esta decide que colunas saem e a posição só ordena; sem ela, posição 0 omite a coluna.
        Public Property UsaVisibilidadeColunas As Boolean
        ' Colunas que saem sempre.
        Public Property FixedColumns As New List(Of String)

        ''' <summary>
        ''' Keeps the table itself, without copying; the filters already set stay and apply to it.
        ''' </summary>
        Public Sub LoadData(data As DataTable)
            _dados = data
        End Sub

        Public ReadOnly Property Colunas As IEnumerable(Of String)
            Get
                If _dados Is Nothing Then Return New List(Of String)
                Return _dados.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList()
            End Get
        End Property

        Public Function GetOperacoes(valueMember As String, displayMember As String) As DataTable
            Return Lista(valueMember, displayMember, {"", "Igual", "Diferente", "Contém", "Maior", "Menor", "Vazio"})
        End Function

        Public Function GetOrdenacoes(valueMember As String, displayMember As String) As DataTable
            Return Lista(valueMember, displayMember, {"", "Ascendente", "Descendente"})
        End Function

        ''' <summary>
        ''' The value column holds each text's index, e.g. "Maior" gets 4.
        ''' </summary>
        Private Shared Function Lista(valueMember As String, displayMember As String, textos As String()) As DataTable
            Dim t As New DataTable
            t.Columns.Add(valueMember, GetType(Integer))
            t.Columns.Add(displayMember, GetType(String))
            For i = 0 To textos.Length - 1
                t.Rows.Add(i, textos(i))
            Next
            Return t
        End Function

        Public Sub ClearFilters()
            _filtros.Clear()
        End Sub

        Public Sub SetColumnFilter(column As String, op As FilterOperator, value As String, position As Integer, order As OrderDirection, visible As Boolean)
            ' Removing first keeps at most one filter per column; a Nothing value is stored as "".
            _filtros.RemoveAll(Function(f) f.Coluna = column)
            _filtros.Add(New Filtro With {.Coluna = column, .Operador = op, .Valor = If(value, ""), .Posicao = position, .Ordem = order, .Visivel = visible})
        End Sub

        Public Function GetFilteredData() As DataTable
            If _dados Is Nothing Then Return New DataTable
            ' Filters for columns the data lacks are ignored for rows, ordering and output.
            Dim ativos = _filtros.Where(Function(f) _dados.Columns.Contains(f.Coluna)).ToList()
            ' A row stays only if every filter passes; with no filters All is true, so every row
            ' stays.
            Dim linhas = _dados.Rows.Cast(Of DataRow).Where(Function(r) ativos.All(Function(f) Passa(r(f.Coluna), f, _dados.Columns(f.Coluna).DataType)))

            ' Colunas pela posição (0 no fim, pela ordem dos dados); a ordenação segue a mesma prioridade.
            Dim porPosicao = ativos.OrderBy(Function(f) If(f.Posicao > 0, f.Posicao, Integer.MaxValue)).ToList()
            Dim ordenado As IOrderedEnumerable(Of DataRow) = Nothing
            For Each f In porPosicao.Where(Function(x) x.Ordem <> OrderDirection.Nenhuma)
                Dim c = f.Coluna
                ' DBNull keys become Nothing, which Compara puts before every value.
                Dim chave As Func(Of DataRow, Object) = Function(r) If(r.IsNull(c), Nothing, r(c))
                If ordenado Is Nothing Then
                    ' The first sorted column sets the main order and each later one, in position
                    ' order, only breaks ties.
                    ordenado = If(f.Ordem = OrderDirection.Ascendente, linhas.OrderBy(chave, Comparador), linhas.OrderByDescending(chave, Comparador))
                Else
                    ordenado = If(f.Ordem = OrderDirection.Ascendente, ordenado.ThenBy(chave, Comparador), ordenado.ThenByDescending(chave, Comparador))
                End If
            Next

            ' Example, without visibility: filters A at 2, B at 1 and C at 0 give B, A; C appears
            ' only if it is in FixedColumns. With visibility, Visivel decides and position only
            ' orders.
            Dim colunas = porPosicao.Where(Function(f) FixedColumns.Contains(f.Coluna) OrElse If(UsaVisibilidadeColunas, f.Visivel, f.Posicao > 0)).Select(Function(f) f.Coluna).ToList()
            ' Fixed columns with no filter of their own go at the end, and only when the data has
            ' them.
            colunas.AddRange(FixedColumns.Where(Function(c) _dados.Columns.Contains(c) AndAlso Not colunas.Contains(c)))
            If Not _filtros.Any() Then colunas = Colunas.ToList()

            ' Clone copies the columns without rows; ImportRow then adds the kept rows in sorted
            ' order.
            Dim resultado = _dados.Clone()
            For Each r In If(ordenado, linhas)
                resultado.ImportRow(r)
            Next
            ' Keeps only the listed columns, in the list's order, without removing duplicate rows.
            Return New DataView(resultado).ToTable(False, colunas.ToArray())
        End Function

        Private Shared ReadOnly Comparador As IComparer(Of Object) = Comparer(Of Object).Create(AddressOf Compara)

        Private Shared Function Compara(a As Object, b As Object) As Integer
            ' Nothing sorts before any value; two Nothings are equal.
            If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, If(b Is Nothing, 0, -1), 1)
            ' Strings and values of different types compare as text, case-insensitive: Compara(10,
            ' "9") compares "10" with "9" and returns a negative number.
            If TypeOf a Is String OrElse a.GetType() IsNot b.GetType() Then Return String.Compare(CStr(a), CStr(b), True, CultureInfo.CurrentCulture)
            Return Comparer.Default.Compare(a, b)
        End Function

        ' O valor escrito no tipo da coluna: datas #aaaa-mm-dd#, booleanos Sim/Não; o que não converte fica texto.
        Private Shared Function Converte(s As String, tipo As Type) As Object
            Try
                ' Any text other than "sim" or "true", in any case, becomes False.
                If tipo Is GetType(Boolean) Then Return s.ToLower() = "sim" OrElse s.ToLower() = "true"
                ' The # around a date is trimmed before parsing with the invariant culture.
                If tipo Is GetType(Date) Then Return Date.Parse(s.Trim("#"c), CultureInfo.InvariantCulture)
                ' A value that does not convert falls to the Catch and stays text, which Compara
                ' then compares as text.
                If tipo IsNot GetType(String) Then Return Convert.ChangeType(s, tipo, CultureInfo.InvariantCulture)
            Catch
            End Try
            Return s
        End Function

        Private Shared Function Passa(v As Object, f As Filtro, tipo As Type) As Boolean
            Dim valor = If(v Is DBNull.Value, Nothing, v)
            If f.Operador = FilterOperator.Nenhuma Then Return True
            ' Vazio matches a null or empty cell and ignores the filter text.
            If f.Operador = FilterOperator.N_Igual Then Return valor Is Nothing OrElse CStr(valor) = ""
            ' Any other operator with an empty filter text lets every row through.
            If f.Valor = "" Then Return True
            ' Commas give several values: "1, 3" on an Integer column gives 1 and 3.
            Dim valores = f.Valor.Split(","c).Select(Function(s) Converte(s.Trim(), tipo)).ToList()
            Select Case f.Operador
                ' Igual passes when any value matches; Diferente only when none does.
                Case FilterOperator.Igual : Return valores.Any(Function(x) Compara(valor, x) = 0)
                Case FilterOperator.Diferente : Return valores.All(Function(x) Compara(valor, x) <> 0)
                ' Case-insensitive substring test on the cell's text; null cells fail.
                Case FilterOperator.Contem : Return valor IsNot Nothing AndAlso valores.Any(Function(x) CStr(valor).IndexOf(CStr(x), StringComparison.CurrentCultureIgnoreCase) >= 0)
                ' Maior and Menor use only the first value and never pass null cells.
                Case FilterOperator.Maior : Return valor IsNot Nothing AndAlso Compara(valor, valores(0)) > 0
                Case FilterOperator.Menor : Return valor IsNot Nothing AndAlso Compara(valor, valores(0)) < 0
            End Select
            Return True
        End Function

    End Class

End Namespace
