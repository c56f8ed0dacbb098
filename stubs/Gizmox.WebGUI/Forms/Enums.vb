' Stand-in for the enumerations of Gizmox.WebGUI.Forms (values as in System.Windows.Forms where it has the member)
Namespace Gizmox.WebGUI.Forms

    <Flags> Public Enum AnchorStyles
        None = 0 : Top = 1 : Bottom = 2 : Left = 4 : Right = 8
    End Enum

    Public Enum AutoValidate
        EnablePreventFocusChange = 1 : EnablePreventFocusChangeDesigned = 3 : EnableAllowNextUserControlFocus = 4
    End Enum

    Public Enum BorderStyle
        None = 0 : FixedSingle = 1 : Fixed3D = 2
        Clear = 3 : Dotted = 4 : FixedSingle3D = 5 : Inset = 6 : Outset = 7 : [Single] = 8 : Solid = 9 : Underlined = 10
    End Enum

    Public Enum CharacterCasing
        Upper = 1
    End Enum

    Public Enum ColumnHeaderStyle
        Nonclickable = 1
    End Enum

    Public Enum ComboBoxStyle
        DropDownList = 2
    End Enum

    Public Enum DataSourceUpdateMode
        OnPropertyChanged = 1
    End Enum

    Public Enum DateTimePickerFormat
        Custom = 8
    End Enum

    Public Enum Day
        Monday = 0 : [Default] = 7
    End Enum

    Public Enum DockStyle
        None = 0 : Top = 1 : Bottom = 2 : Left = 3 : Right = 4 : Fill = 5
    End Enum

    Public Enum FlatStyle
        Flat = 0 : Standard = 2
    End Enum

    Public Enum FlowDirection
        RightToLeft = 2
    End Enum

    Public Enum FormBorderStyle
        None = 0 : FixedSingle = 1 : Sizable = 4 : FixedToolWindow = 5 : Fixed = 21 : [Single] = 22
    End Enum

    Public Enum FormStartPosition
        CenterScreen = 1 : CenterParent = 4
    End Enum

    Public Enum FormStyle
        Dialog = 1 : MdiChild = 2 : Modal = 3
    End Enum

    Public Enum HorizontalAlignment
        Center = 2
    End Enum

    Public Enum ImageLayout
        None = 0 : Center = 2 : Stretch = 3
    End Enum

    ''' <summary>
    ''' Only three names here, with Enter and Return sharing 13; the Gizmox Keys enumeration names
    ''' every key.
    ''' </summary>
    Public Enum Keys
        Enter = 13 : [Return] = 13 : Escape = 27
    End Enum

    ''' <summary>
    ''' Only OK here; the Gizmox enumeration also has sets such as OKCancel and YesNo.
    ''' </summary>
    Public Enum MessageBoxButtons
        OK = 0
    End Enum

    Public Enum MessageBoxIcon
        Information = 64
    End Enum

    Public Enum PictureBoxSizeMode
        StretchImage = 1
    End Enum

    Public Enum ScrollBars
        Vertical = 2 : Both = 3
    End Enum

    Public Enum SelectionMode
        MultiExtended = 3
    End Enum

    Public Enum SizeType
        Absolute = 1 : Percent = 2
    End Enum

    Public Enum TabAlignment
        Top = 0
    End Enum

End Namespace
