' Stand-in for Gizmox.WebGUI.Forms.DataGridView: a Gizmox control hosting one native System.Windows.Forms.DataGridView
Imports System.ComponentModel
Imports System.Drawing
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class DataGridView
        Inherits Control
        Implements ISupportInitialize

        ' rows and row collection are the Gizmox ones; a value that doesn't fit a cell is not shown as a dialog
        Private Class GrelhaNativa
            Inherits SWF.DataGridView

            Protected Overrides Function CreateRowsInstance() As SWF.DataGridViewRowCollection
                Return New DataGridViewRowCollection(Me)
            End Function

            Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As SWF.DataGridViewDataErrorEventArgs)
                MyBase.OnDataError(False, e)
            End Sub
        End Class

        Private ReadOnly Grelha As GrelhaNativa
        Private mAEditar As Boolean ' the user's choice in a check box or combo cell is being committed
        Private mNoEvento As Boolean
        Private mValorAntes As Object ' the edited cell's value when its edit began

        Public Event CellClick(sender As Object, e As DataGridViewCellEventArgs)
        Public Event CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Public Event CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Public Event CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Public Event CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
        ' raised for the user's changes only, as the framework did (handlers set cell values themselves)
        Public Event CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        ' an item of the grid's ContextMenu was chosen
        Public Event MenuClick(sender As Object, e As MenuItemEventArgs)

        Public Sub New()
            Grelha = New GrelhaNativa()
            Grelha.RowTemplate = New DataGridViewRow()
            Hospedar(Grelha)
            AddHandler Grelha.CellClick, Sub(s, e) RaiseEvent CellClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler Grelha.CellDoubleClick, Sub(s, e) RaiseEvent CellDoubleClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler Grelha.CellContentClick, AddressOf Grelha_CellContentClick
            AddHandler Grelha.CellEndEdit, Sub(s, e) RaiseEvent CellEndEdit(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            AddHandler Grelha.CellBeginEdit, AddressOf Grelha_CellBeginEdit
            AddHandler Grelha.CellValueChanged, AddressOf Grelha_CellValueChanged
            AddHandler Grelha.EditingControlShowing, AddressOf Grelha_EditingControlShowing
        End Sub

        Private Sub Grelha_CellBeginEdit(sender As Object, e As SWF.DataGridViewCellCancelEventArgs)
            Dim a As New DataGridViewCellCancelEventArgs(e.ColumnIndex, e.RowIndex)
            mValorAntes = Grelha(e.ColumnIndex, e.RowIndex).Value
            RaiseEvent CellBeginEdit(Me, a)
            e.Cancel = a.Cancel
        End Sub

        ' a click on a check box commits it at once, so CellValueChanged comes with the click
        Private Sub Grelha_CellContentClick(sender As Object, e As SWF.DataGridViewCellEventArgs)
            If TypeOf Grelha.CurrentCell Is SWF.DataGridViewCheckBoxCell AndAlso Grelha.IsCurrentCellInEditMode Then Confirmar()
            RaiseEvent CellContentClick(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
        End Sub

        ' so is an item chosen in a combo cell
        Private Sub Grelha_EditingControlShowing(sender As Object, e As SWF.DataGridViewEditingControlShowingEventArgs)
            Dim cb = TryCast(e.Control, SWF.ComboBox)
            If cb Is Nothing Then Return
            RemoveHandler cb.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
            AddHandler cb.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
        End Sub

        Private Sub Combo_SelectionChangeCommitted(sender As Object, e As EventArgs)
            Grelha.BeginInvoke(New Action(AddressOf Confirmar))
        End Sub

        Private Sub Confirmar()
            mAEditar = True
            Try
                Grelha.EndEdit()
            Finally
                mAEditar = False
            End Try
        End Sub

        Public Shadows Property ContextMenu As ContextMenu
            Get
                Return CType(Grelha.ContextMenu, ContextMenu)
            End Get
            Set(value As ContextMenu)
                If Grelha.ContextMenu IsNot Nothing Then RemoveHandler Grelha.ContextMenu.Popup, AddressOf Menu_Popup
                Grelha.ContextMenu = value
                If value IsNot Nothing Then AddHandler value.Popup, AddressOf Menu_Popup
            End Set
        End Property

        Private Sub Menu_Popup(sender As Object, e As EventArgs)
            For Each i As SWF.MenuItem In CType(sender, SWF.ContextMenu).MenuItems
                RemoveHandler i.Click, AddressOf Menu_Click
                AddHandler i.Click, AddressOf Menu_Click
            Next
        End Sub

        Private Sub Menu_Click(sender As Object, e As EventArgs)
            RaiseEvent MenuClick(Me, New MenuItemEventArgs(TryCast(sender, MenuItem)))
        End Sub

        Private Sub Grelha_CellValueChanged(sender As Object, e As SWF.DataGridViewCellEventArgs)
            Dim c = Grelha.CurrentCell
            If mNoEvento OrElse c Is Nothing OrElse c.RowIndex <> e.RowIndex OrElse c.ColumnIndex <> e.ColumnIndex Then Return
            If Not (mAEditar OrElse Grelha.IsCurrentCellInEditMode) OrElse Object.Equals(c.Value, mValorAntes) Then Return
            mValorAntes = c.Value
            mNoEvento = True
            Try
                RaiseEvent CellValueChanged(Me, New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            Finally
                mNoEvento = False
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            CType(Grelha, ISupportInitialize).BeginInit()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            CType(Grelha, ISupportInitialize).EndInit()
        End Sub

#Region "Rows, columns, cells"
        Public ReadOnly Property Rows As DataGridViewRowCollection
            Get
                Return CType(Grelha.Rows, DataGridViewRowCollection)
            End Get
        End Property

        Public ReadOnly Property RowTemplate As DataGridViewRow
            Get
                Return CType(Grelha.RowTemplate, DataGridViewRow)
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataGridViewRow
            Get
                Return CType(Grelha.CurrentRow, DataGridViewRow)
            End Get
        End Property

        Public ReadOnly Property Columns As SWF.DataGridViewColumnCollection
            Get
                Return Grelha.Columns
            End Get
        End Property

        Public Property CurrentCell As SWF.DataGridViewCell
            Get
                Return Grelha.CurrentCell
            End Get
            Set(value As SWF.DataGridViewCell)
                Grelha.CurrentCell = value
            End Set
        End Property

        Default Public ReadOnly Property Item(columnIndex As Integer, rowIndex As Integer) As DataGridViewCell
            Get
                Return CType(CObj(Grelha(columnIndex, rowIndex)), DataGridViewCell)
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return Grelha.DataSource
            End Get
            Set(value As Object)
                Grelha.DataSource = value
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean
            Get
                Return Grelha.AutoGenerateColumns
            End Get
            Set(value As Boolean)
                Grelha.AutoGenerateColumns = value
            End Set
        End Property

        Public Sub Sort(column As SWF.DataGridViewColumn, direction As ListSortDirection)
            Grelha.Sort(column, direction)
        End Sub

        Public Sub AutoResizeRows()
            Grelha.AutoResizeRows()
        End Sub
#End Region

#Region "Behaviour"
        Public Property [ReadOnly] As Boolean
            Get
                Return Grelha.ReadOnly
            End Get
            Set(value As Boolean)
                Grelha.ReadOnly = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return Grelha.MultiSelect
            End Get
            Set(value As Boolean)
                Grelha.MultiSelect = value
            End Set
        End Property

        ' the native grid refuses FullColumnSelect while a column sorts on a header click
        Public Property SelectionMode As DataGridViewSelectionMode
            Get
                Return CType(Grelha.SelectionMode, DataGridViewSelectionMode)
            End Get
            Set(value As DataGridViewSelectionMode)
                If value = DataGridViewSelectionMode.FullColumnSelect Then
                    For Each c As SWF.DataGridViewColumn In Grelha.Columns
                        If c.SortMode = SWF.DataGridViewColumnSortMode.Automatic Then c.SortMode = SWF.DataGridViewColumnSortMode.Programmatic
                    Next
                End If
                Grelha.SelectionMode = CType(value, SWF.DataGridViewSelectionMode)
            End Set
        End Property

        Public Property AllowUserToAddRows As Boolean
            Get
                Return Grelha.AllowUserToAddRows
            End Get
            Set(value As Boolean)
                Grelha.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowUserToDeleteRows As Boolean
            Get
                Return Grelha.AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                Grelha.AllowUserToDeleteRows = value
            End Set
        End Property

        Public Property AllowUserToOrderColumns As Boolean
            Get
                Return Grelha.AllowUserToOrderColumns
            End Get
            Set(value As Boolean)
                Grelha.AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property AllowUserToResizeColumns As Boolean
            Get
                Return Grelha.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                Grelha.AllowUserToResizeColumns = value
            End Set
        End Property

        Public Property AllowUserToResizeRows As Boolean
            Get
                Return Grelha.AllowUserToResizeRows
            End Get
            Set(value As Boolean)
                Grelha.AllowUserToResizeRows = value
            End Set
        End Property

        ' the framework's paging and dragging: kept only, all rows show with a scroll bar
        Public Property AllowDragTargetsPropagation As Boolean
        ''' <summary>
        ''' Setting UseInternalPaging, ItemsPerPage or CurrentPage here only stores the value. No
        ''' page count limits CurrentPage, and no rows are hidden or brought into view. The
        ''' framework's grid, with internal paging on, shows only the rows of its current page,
        ''' ItemsPerPage at a time.
        ''' </summary>
        Public Property UseInternalPaging As Boolean
        Public Property ItemsPerPage As Integer
        Public Property CurrentPage As Integer
        Public Property DisableNavigation As Boolean
#End Region

#Region "Appearance"
        Public Property AlternatingRowsDefaultCellStyle As SWF.DataGridViewCellStyle
            Get
                Return Grelha.AlternatingRowsDefaultCellStyle
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Grelha.AlternatingRowsDefaultCellStyle = value
            End Set
        End Property

        Public Property ColumnHeadersDefaultCellStyle As SWF.DataGridViewCellStyle
            Get
                Return Grelha.ColumnHeadersDefaultCellStyle
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Grelha.ColumnHeadersDefaultCellStyle = value
            End Set
        End Property

        Public Property DefaultCellStyle As SWF.DataGridViewCellStyle
            Get
                Return Grelha.DefaultCellStyle
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Grelha.DefaultCellStyle = value
            End Set
        End Property

        Public Property RowHeadersDefaultCellStyle As SWF.DataGridViewCellStyle
            Get
                Return Grelha.RowHeadersDefaultCellStyle
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Grelha.RowHeadersDefaultCellStyle = value
            End Set
        End Property

        Public Property RowsDefaultCellStyle As SWF.DataGridViewCellStyle
            Get
                Return Grelha.RowsDefaultCellStyle
            End Get
            Set(value As SWF.DataGridViewCellStyle)
                Grelha.RowsDefaultCellStyle = value
            End Set
        End Property

        Public Property BackgroundColor As Color
            Get
                Return Grelha.BackgroundColor
            End Get
            Set(value As Color)
                Grelha.BackgroundColor = value
            End Set
        End Property

        Public Property GridColor As Color
            Get
                Return Grelha.GridColor
            End Get
            Set(value As Color)
                Grelha.GridColor = value
            End Set
        End Property

        Public Property CellBorderStyle As DataGridViewCellBorderStyle
            Get
                Return CType(Grelha.CellBorderStyle, DataGridViewCellBorderStyle)
            End Get
            Set(value As DataGridViewCellBorderStyle)
                Grelha.CellBorderStyle = CType(value, SWF.DataGridViewCellBorderStyle)
            End Set
        End Property

        Public Property ColumnHeadersHeight As Integer
            Get
                Return Grelha.ColumnHeadersHeight
            End Get
            Set(value As Integer)
                Grelha.ColumnHeadersHeight = value
            End Set
        End Property

        Public Property ColumnHeadersHeightSizeMode As DataGridViewColumnHeadersHeightSizeMode
            Get
                Return CType(Grelha.ColumnHeadersHeightSizeMode, DataGridViewColumnHeadersHeightSizeMode)
            End Get
            Set(value As DataGridViewColumnHeadersHeightSizeMode)
                Grelha.ColumnHeadersHeightSizeMode = CType(value, SWF.DataGridViewColumnHeadersHeightSizeMode)
            End Set
        End Property

        Public Property RowHeadersVisible As Boolean
            Get
                Return Grelha.RowHeadersVisible
            End Get
            Set(value As Boolean)
                Grelha.RowHeadersVisible = value
            End Set
        End Property

        Public Property RowHeadersWidth As Integer
            Get
                Return Grelha.RowHeadersWidth
            End Get
            Set(value As Integer)
                Grelha.RowHeadersWidth = value
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return CType(Grelha.ScrollBars, ScrollBars)
            End Get
            Set(value As ScrollBars)
                Grelha.ScrollBars = CType(value, SWF.ScrollBars)
            End Set
        End Property
#End Region

    End Class

End Namespace
