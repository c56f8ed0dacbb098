' Sets the default look and behaviour of data grids through BaseStyle. Three cell styles, built
' fresh on each call, give white alternating rows, bold centred headers and regular body rows, and
' all of them format values with the pt-PT culture. The user cannot add, delete or resize rows or
' columns. Each private routine changes one part of that default, such as scroll bars, row
' editing, borders or the header style. The IStyle methods forward to the base class.
Imports InovarMais.Core.Web.Style
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports System.Globalization
Imports InovarMais.Core.Web
Public Class DataGridViewStyler
    Inherits BaseStyle(Of Gizmox.WebGUI.Forms.DataGridView)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        'Definição da Cultura
        Dim Cultura As New System.Globalization.CultureInfo("pt-PT")
        ' New style objects are created on every call, so grids styled in separate calls never
        ' receive the same DataGridViewCellStyle instance from this method.
        Dim Dfltstyle1 As New DataGridViewCellStyle()
        Dim Dfltstyle2 As New DataGridViewCellStyle()
        With Dfltstyle1
            .BackColor = System.Drawing.Color.White
            ' The pt-PT FormatProvider makes numbers and dates in these cells follow Portuguese
            ' conventions, for example a decimal comma as in 1,5.
            .FormatProvider = Cultura
        End With
        With Dfltstyle2
            .Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.Control
            .Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            .ForeColor = Color.Black
            .FormatProvider = Cultura
            .SelectionBackColor = SystemColors.Highlight
            .SelectionForeColor = SystemColors.HighlightText
            ' WrapMode True lets long header captions wrap onto further lines instead of being cut
            ' off.
            .WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        End With

        'Aplica o estilo da Dataview
        Dim Dfltstyle3 As New DataGridViewCellStyle()
        Dfltstyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' Body text uses RGB 51, 102, 153 and keeps that colour when a row is selected, while the
        ' selection background turns light grey (237, 237, 237). Only the background therefore
        ' marks the selected row.
        Dfltstyle3.ForeColor = Color.FromArgb(51, 102, 153)
        Dfltstyle3.FormatProvider = Cultura
        Dfltstyle3.SelectionBackColor = Color.FromArgb(237, 237, 237)
        Dfltstyle3.SelectionForeColor = Color.FromArgb(51, 102, 153)
        Dfltstyle3.NullValue = "" 'Texto a aparecer quando o valor é nulo
        c.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        c.AllowUserToAddRows = False
        c.AllowUserToDeleteRows = False
        c.AllowUserToResizeColumns = False
        c.AllowUserToResizeRows = False
        c.AlternatingRowsDefaultCellStyle = Dfltstyle1 'zebra style!
        c.BackgroundColor = System.Drawing.Color.White
        c.BorderColor = Color.LightSteelBlue
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        c.BorderWidth = 1
        c.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        c.ColumnHeadersDefaultCellStyle = Dfltstyle2
        ' EnableResizing with a height of 26 sets the starting header height but still lets the
        ' user drag it.
        c.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        c.ColumnHeadersHeight = 26
        c.RowHeadersVisible = False
        c.RowHeadersWidth = 50
        c.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.Single
        c.RowsDefaultCellStyle = Dfltstyle3
        c.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Shadows Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub FullRowSelect(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        c.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub BothScrolls(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        ' Replaces the default of vertical scroll bars only with scroll bars in both directions.
        c.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
    End Sub

    Private Sub AllowUserToInsertAndDelete(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        c.AllowUserToAddRows = True
        c.AllowUserToDeleteRows = True
    End Sub

    Private Sub NoAlternatingRows(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        ' An empty cell style in place of the white alternating one turns off the zebra rows.
        ' Silver grid lines and single cell borders separate the rows instead.
        c.AlternatingRowsDefaultCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        c.GridColor = Color.Silver
        c.BorderWidth = 1
        c.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.Single
        c.RowHeadersVisible = False
    End Sub

    Private Sub BorderPopUp(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        c.BorderColor = Color.LightSteelBlue
        c.BorderWidth = 1
        ' Keeps the default border colour and width but swaps the Fixed3D edge for a flat single
        ' line.
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    End Sub

    Private Sub BlackTextHeader(ByVal c As Gizmox.WebGUI.Forms.DataGridView)
        Dim CustomColumnStyleBold As New DataGridViewCellStyle()
        CustomColumnStyleBold.Alignment = DataGridViewContentAlignment.MiddleCenter
        CustomColumnStyleBold.BackColor = SystemColors.Control
        ' Same as the default header style except that it uses Arial instead of Tahoma and sets no
        ' pt-PT FormatProvider.
        CustomColumnStyleBold.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CustomColumnStyleBold.ForeColor = Color.Black
        CustomColumnStyleBold.SelectionBackColor = SystemColors.Highlight
        CustomColumnStyleBold.SelectionForeColor = SystemColors.HighlightText
        CustomColumnStyleBold.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        c.ColumnHeadersDefaultCellStyle = CustomColumnStyleBold
    End Sub
End Class
