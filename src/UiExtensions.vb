Imports Gizmox.WebGUI.Forms
Imports System.Linq
Imports ManageExcel

Public Module UiExtensions
    ''' <summary>
    ''' Adds a value to a DataGridView. 
    ''' You identify the row and column indexes.
    ''' </summary>
    ''' <param name="dg"></param>
    ''' <param name="row"></param>
    ''' <param name="column"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension> _
    Public Sub AddValue(ByRef dg As DataGridView, ByVal row As Integer, ByVal column As Integer, ByVal value As Object)

        ' DataGridView.Item takes the column first and then the row, the reverse of this method's
        ' parameter order.
        dg.Item(column, row).Value = value

    End Sub

    <Runtime.CompilerServices.Extension> _
    Public Sub SetValue(ByRef dg As DataGridView, ByVal column As Integer, ByVal value As Object)

        ' Writes the same value into the given column of every row in dg.Rows.
        For Each r As DataGridViewRow In dg.Rows
            r.Cells(column).Value = value
        Next

    End Sub

    ''' <summary>
    ''' Builds a one-sheet workbook: a header row of column names, then one row per DataRow. Every
    ''' value goes in as text, and DBNull becomes an empty string.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> Public Function ExportToNewByteArrayExcel(dt As DataTable) As Byte()
        Dim ex As New PretyXLS
        Dim s = ex.CreatSingleShet("Shet1")
        Dim var As New List(Of PretyXLS.Cell)
        For Each col As DataColumn In dt.Columns
            var.Add(New PretyXLS.Cell(col.ColumnName, 1, 64, ))
        Next
        ex.AddRow(var.ToArray, 12)


        For Each r As DataRow In dt.Rows
            Dim var2 As New List(Of PretyXLS.Cell)
            For Each col As DataColumn In dt.Columns
                Dim valorCampo As String = ""
                If r.Item(col.ColumnName) IsNot DBNull.Value Then
                    ' The value is converted to String here, so numbers and dates reach Excel as
                    ' text.
                    valorCampo = r.Item(col.ColumnName)
                End If
                var2.Add(New PretyXLS.Cell(valorCampo, 1, 64, 1))
            Next
            ex.AddRow(var2.ToArray, 12)
        Next

        Return ex.AsByteArray

    End Function

    ''' <summary>
    ''' Crystal's SQL Commands do NOT support 2 types of quotes (single and double).
    ''' So a query on a column of type: text, ntext, varchar, char, nvarchar, ... content must be escaped_
    ''' replacing chars that are not not supported by those columns to a correpondent value.
    ''' (objective: The SQL might not return an exception due to escape strings).
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToCrystal(ByVal text As String) As String

        ' Null or empty input becomes the empty SQL literal ''.
        If String.IsNullOrEmpty(text) Then Return "''"

        ' Single quotes must be replaced first, because the later replacements insert single
        ' quotes of their own. Example: It's "ok" becomes 'It' + chr(39) + 's ' + chr(34) + 'ok' +
        ' chr(34) + '' once the outer quotes are added.
        Dim result As String = text.Replace("'", "' + chr(39) + '").Replace("""", "' + chr(34) + '").Replace(vbCr, "' + chr(13) + '").Replace(vbLf, "' + chr(10) + '")
        result = "'" & result & "'"

        Return result

    End Function

    ''' <summary>
    ''' Checks for all the specified values 
    ''' </summary>
    ''' <param name="list">A list of items to check</param>
    ''' <param name="values">A params array of items that should be present in <paramref name="list"/></param>
    ''' <returns>True if all values are present in the original list; otherwise false</returns>
    <Runtime.CompilerServices.Extension()> _
    Public Function ContainsAll(Of T)(ByVal list As IEnumerable(Of T), ByVal ParamArray values() As T) As Boolean
        ' Intersect drops duplicates, so it is compared with the distinct values: list {1, 2} with
        ' values (1, 1) gives 1 versus 1. An empty values array gives True.
        Return (list.Intersect(values).Count = values.Distinct().Count)
    End Function

    <Runtime.CompilerServices.Extension()> Public Sub Clear(grid As DataGridView)
        grid.Rows.Clear()
        grid.Update()
    End Sub

    ''' <summary>
    ''' Returns True when the handler should do nothing: the combo is disabled, nothing is selected,
    ''' the value is not of type T, or the value matches the one stored in Tag.
    ''' </summary>
    <Runtime.CompilerServices.Extension> _
    Public Function SkipSelectedValueChanged(Of T)(ByRef combo As ComboBox, Optional canRepeatEvent As Boolean = False) As Boolean

        If Not combo.Enabled Then
            Return True
        End If

        If combo.SelectedItem Is Nothing Then
            Return True
        End If

        If TypeOf combo.SelectedValue IsNot T Then
            Return True
        End If

        Dim tag = combo.Tag


        ' With no stored Tag, or when repeats are allowed, the comparison is made against "-100"
        ' instead of the last value.
        If tag Is Nothing OrElse canRepeatEvent Then tag = "-100"
        Dim result As Boolean = System.Object.Equals(combo.SelectedValue, tag)

        ' Tag keeps the current value so the next call can detect a repeat. It is updated on every
        ' call that gets this far.
        combo.Tag = combo.SelectedValue

        Return result

    End Function

    <Runtime.CompilerServices.Extension()> _
    Public Function Sort(dt As DataTable, column As String, Optional orderByAsc As Boolean = True) As DataView

        Sort = New DataView(dt)
        ' Example: Sort(dt, "Nome", False) sets "Nome DESC". The column name goes in as given, so
        ' a name with spaces needs brackets.
        Sort.Sort = column & If(orderByAsc, " ASC", " DESC")

    End Function

    <Runtime.CompilerServices.Extension()> _
    Public Function LastRow(grid As DataGridView) As DataGridViewRow
        ' An empty grid gives index -1, and the call throws.
        Return grid.Rows.Item(grid.Rows.Count - 1)
    End Function

    ''' <summary>
    ''' Move a Linha sem gerar excecao no grid com paginação
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="Origem"></param>
    ''' <param name="Destino"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub MoveRow(ByVal DGV As DataGridView, ByVal Origem As Integer, ByVal Destino As Integer)
        Dim linha As DataGridViewRow

        Dim pos As Integer

        DGV.CurrentCell = Nothing

        linha = DGV.Rows.Item(Origem)

        pos = Origem
        DGV.Rows.RemoveAt(pos)

        ' Destino is an index taken after the removal. Moving row 2 to 5 in a 6-row grid puts it
        ' last.
        pos = Destino

        DGV.Rows.Insert(pos, linha)
    End Sub

    ''' <summary>
    ''' Move e seleciona a linha sem gerar excecao no grid com paginação
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="Origem"></param>
    ''' <param name="Destino"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub MoveRowAndSelect(ByVal DGV As DataGridView, ByVal Origem As Integer, ByVal Destino As Integer)
        DGV.MoveRow(Origem, Destino)

        ' Selects column 1, so the grid needs at least two columns.
        DGV.CurrentCell = DGV.Rows.Item(Destino).Cells(1)
        DGV.CurrentRow.Selected = True

    End Sub

    <Runtime.CompilerServices.Extension()> _
    Public Sub MoveRowAndSelectWithPagging(ByVal DGV As DataGridView, ByVal Origem As Integer, ByVal Destino As Integer)
        DGV.MoveRowAndSelect(Origem, Destino)
        ' After the move the view goes back to page 1, whatever page holds Destino.
        DGV.CurrentPage = 1

    End Sub

    ''' <summary>
    ''' Faz uma busca (recursiva) de todos os GRIDs de um FormBase e ajusta os itens por página de acordo com o tamanho do GRID...
    ''' </summary>
    ''' <param name="control"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub ResizeGridsInsideMe(control As Gizmox.WebGUI.Forms.Control)
        FindGridsAndAdjustPagingInside(control)
    End Sub

    Private Sub FindGridsAndAdjustPagingInside(container As Control)

        ' Children are searched before the type check, so grids nested at any container depth are
        ' found.
        For Each control As Control In container.Controls
            If control.HasChildren Then
                FindGridsAndAdjustPagingInside(control)

            End If

            If TypeOf control IsNot DataGridView Then Continue For
            AdjustGridPaging(control)
        Next
    End Sub

    Private Sub AdjustGridPaging(grid As DataGridView)
        ' Rows are taken as 22 px high. Example: a 300 px grid with 26 px headers gives (300 - 47)
        ' / 22 = 11.5, so 11 items per page.
        Dim remaining As Integer = grid.Height - (grid.ColumnHeadersHeight + VerticalPaddingAndHeight)
        Dim rowHeight As Double = remaining / 22
        grid.ItemsPerPage = Math.Floor(rowHeight)
    End Sub

    Const VerticalPaddingAndHeight As Byte = 21

    <Runtime.CompilerServices.Extension()> Public Function SkipCellClick(ByVal dg As DataGridView, ByVal e As DataGridViewCellEventArgs) As Boolean

        ' A header click has RowIndex -1, which falls outside 0..Count-1, so it is skipped.
        Dim cellOutOfRange = Not (IsBetween(e.RowIndex, 0, dg.Rows.Count - 1))
        Dim rowNotClickable = (dg.CurrentRow Is Nothing)
        Dim listEmpty = (dg.Rows.Count = 0)

        If cellOutOfRange OrElse rowNotClickable OrElse listEmpty Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Both ends are inclusive: IsBetween(5, 0, 5) is True.
    ''' </summary>
    Public Function IsBetween(ByVal [int] As Integer, ByVal min As Integer, ByVal max As Integer) As Boolean
        If ([int] < min OrElse [int] > max) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Disposes all Controls within the given Control
    ''' </summary>
    ''' <param name="control">The control whose children should be disposed</param>
    ''' <remarks>This method disposes the child controls from inner-most to outer-most in order to correctly free resources without causing exceptions.</remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub DisposeChildren(ByVal control As Control)

        ' Each child's descendants are disposed before the child itself. Setting child to Nothing
        ' only clears the loop variable.
        For Each child As Control In control.Controls.Cast(Of Control)().ToArray()

            If child.HasChildren Then
                DisposeChildren(child)
            End If

            child.Dispose()

            child = Nothing

        Next

    End Sub

End Module
