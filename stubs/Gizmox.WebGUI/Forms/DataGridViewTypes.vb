' Stand-in for the grid enumerations and event arguments of Gizmox.WebGUI.Forms (enum values as in System.Windows.Forms)
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    ''' <summary>
    ''' Each enumeration here names only a few members; the Gizmox ones have more, such as NotSet in
    ''' DataGridViewTriState and the top and bottom alignments.
    ''' </summary>
    Public Enum DataGridViewTriState
        [True] = 1 : [False] = 2
    End Enum

    Public Enum DataGridViewContentAlignment
        MiddleLeft = 16 : MiddleCenter = 32 : MiddleRight = 64
    End Enum

    Public Enum DataGridViewAutoSizeColumnMode
        None = 1 : AllCells = 6 : Fill = 16
    End Enum

    ' RowSunken: the native SunkenHorizontal
    Public Enum DataGridViewCellBorderStyle
        [Single] = 1 : None = 4 : RowSunken = 10
    End Enum

    Public Enum DataGridViewColumnHeadersHeightSizeMode
        EnableResizing = 0 : DisableResizing = 1 : AutoSize = 2
    End Enum

    Public Enum DataGridViewColumnSortMode
        NotSortable = 0 : Automatic = 1
    End Enum

    Public Enum DataGridViewImageCellLayout
        Stretch = 2
    End Enum

    Public Enum DataGridViewSelectionMode
        FullRowSelect = 1 : FullColumnSelect = 2
    End Enum

    Public Class DataGridViewCellEventArgs
        Inherits SWF.DataGridViewCellEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    Public Class DataGridViewCellCancelEventArgs
        Inherits SWF.DataGridViewCellCancelEventArgs
        Public Sub New(columnIndex As Integer, rowIndex As Integer)
            MyBase.New(columnIndex, rowIndex)
        End Sub
    End Class

    ' the native one has no accessible constructor; only its row is read
    Public Class DataGridViewCellValidatingEventArgs
        Inherits EventArgs
        Public Property RowIndex As Integer
    End Class

End Namespace
