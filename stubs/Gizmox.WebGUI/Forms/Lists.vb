' Stand-in for Gizmox.WebGUI.Forms ComboBox, ListBox, CheckedListBox, ListView, ListViewItem: each hosts its native control
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class ComboBox
        Inherits Control
        Private ReadOnly c As New SWF.ComboBox
        Public Event SelectedValueChanged As EventHandler

        Public Sub New()
            Hospedar(c)
            AddHandler c.SelectedValueChanged, Sub(s, e) RaiseEvent SelectedValueChanged(Me, e)
        End Sub

        Public Property DataSource As Object
            Get
                Return c.DataSource
            End Get
            Set(value As Object)
                c.DataSource = value
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return c.DisplayMember
            End Get
            Set(value As String)
                c.DisplayMember = value
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return c.ValueMember
            End Get
            Set(value As String)
                c.ValueMember = value
            End Set
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return CType(c.DropDownStyle, ComboBoxStyle)
            End Get
            Set(value As ComboBoxStyle)
                c.DropDownStyle = CType(value, SWF.ComboBoxStyle)
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return c.DropDownWidth
            End Get
            Set(value As Integer)
                c.DropDownWidth = value
            End Set
        End Property

        Public Property FormattingEnabled As Boolean
            Get
                Return c.FormattingEnabled
            End Get
            Set(value As Boolean)
                c.FormattingEnabled = value
            End Set
        End Property

        Public ReadOnly Property Items As SWF.ComboBox.ObjectCollection
            Get
                Return c.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return c.SelectedIndex
            End Get
            Set(value As Integer)
                c.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return c.SelectedItem
            End Get
            Set(value As Object)
                c.SelectedItem = value
            End Set
        End Property

        Public Property SelectedValue As Object
            Get
                Return c.SelectedValue
            End Get
            Set(value As Object)
                If value Is Nothing Then c.SelectedIndex = -1 Else c.SelectedValue = value
            End Set
        End Property

        Public Function GetItemText(item As Object) As String
            Return c.GetItemText(item)
        End Function
    End Class

    Public Class ListBox
        Inherits Control
        Protected ReadOnly l As SWF.ListBox

        Public Sub New()
            Me.New(New SWF.ListBox)
        End Sub

        Protected Sub New(l As SWF.ListBox)
            Me.l = l
            Hospedar(l)
        End Sub

        Public ReadOnly Property Items As SWF.ListBox.ObjectCollection
            Get
                Return l.Items
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return l.SelectedIndex
            End Get
            Set(value As Integer)
                l.SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property SelectedItem As Object
            Get
                Return l.SelectedItem
            End Get
        End Property

        Public Property SelectionMode As SelectionMode
            Get
                Return CType(l.SelectionMode, SelectionMode)
            End Get
            Set(value As SelectionMode)
                l.SelectionMode = CType(value, SWF.SelectionMode)
            End Set
        End Property

        Public Function GetItemText(item As Object) As String
            Return l.GetItemText(item)
        End Function

        Public Sub ClearSelected()
            l.ClearSelected()
        End Sub
    End Class

    Public Delegate Sub ItemCheckEventHandler(sender As Object, e As ItemCheckEventArgs)

    Public Class ItemCheckEventArgs
        Inherits SWF.ItemCheckEventArgs
        Public Sub New(e As SWF.ItemCheckEventArgs)
            MyBase.New(e.Index, e.NewValue, e.CurrentValue)
        End Sub
    End Class

    Public Class CheckedListBox
        Inherits ListBox
        Public Event ItemCheck As ItemCheckEventHandler

        Private pendente As SWF.ItemCheckEventArgs

        ' as the web framework does, ItemCheck comes with the tick already counted in CheckedItems
        Public Sub New()
            MyBase.New(New SWF.CheckedListBox With {.CheckOnClick = True})
            AddHandler Nativo.ItemCheck, Sub(s, e)
                                             pendente = e
                                             RaiseEvent ItemCheck(Me, New ItemCheckEventArgs(e))
                                             pendente = Nothing
                                         End Sub
        End Sub

        Private ReadOnly Property Nativo As SWF.CheckedListBox
            Get
                Return CType(l, SWF.CheckedListBox)
            End Get
        End Property

        Public Shadows ReadOnly Property Items As SWF.CheckedListBox.ObjectCollection
            Get
                Return Nativo.Items
            End Get
        End Property

        Public ReadOnly Property CheckedItems As List(Of Object)
            Get
                Return Enumerable.Range(0, Nativo.Items.Count).Where(Function(i) If(pendente IsNot Nothing AndAlso pendente.Index = i, pendente.NewValue = SWF.CheckState.Checked, Nativo.GetItemChecked(i))).Select(Function(i) Nativo.Items(i)).ToList()
            End Get
        End Property

        ' the native check list selects one item at a time (ticks are not selection)
        Public Shadows Property SelectionMode As SelectionMode

        Public Function GetItemChecked(index As Integer) As Boolean
            Return Nativo.GetItemChecked(index)
        End Function

        Public Sub SetItemChecked(index As Integer, value As Boolean)
            Nativo.SetItemChecked(index, value)
        End Sub
    End Class

    Public Class ListView
        Inherits Control
        Private ReadOnly v As New SWF.ListView With {.View = SWF.View.Details}

        Public Sub New()
            Hospedar(v)
        End Sub

        ' header row height; appearance only
        Public Property ColumnHeadersHeight As Integer

        Public Property GridLines As Boolean
            Get
                Return v.GridLines
            End Get
            Set(value As Boolean)
                v.GridLines = value
            End Set
        End Property

        Public Property HeaderStyle As ColumnHeaderStyle
            Get
                Return CType(v.HeaderStyle, ColumnHeaderStyle)
            End Get
            Set(value As ColumnHeaderStyle)
                v.HeaderStyle = CType(value, SWF.ColumnHeaderStyle)
            End Set
        End Property
    End Class

    Public Class ListViewItem
        Inherits SWF.ListViewItem
    End Class

End Namespace
