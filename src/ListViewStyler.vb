' Styles ListView controls with bold Tahoma text, grid lines, non-clickable headers and 26-pixel
' column headers, unless the control opts out. SetItemDefaultStyler is shared and separate:
' callers pass each item with its index to get gray regular text and alternating row shading.
Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class ListViewStyler
    Inherits InovarMais.Core.Web.Style.BaseStyle(Of ListView)
    Implements InovarMais.Core.Web.Style.IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As ListView)

        ' A CustomTemplate of exactly "NoStyler" skips every default below, leaving the control's
        ' own settings as they are.
        If c.CustomTemplate = "NoStyler" Then
            Exit Sub
        End If

        c.ForeColor = Color.Blue
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        c.ColumnHeadersHeight = 26
        c.GridLines = True
        c.HeaderStyle = ColumnHeaderStyle.Nonclickable

    End Sub
    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub
    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Public Shared Sub SetItemDefaultStyler(lvItens As Integer, ByRef c As ListViewItem)

        c.ForeColor = Color.DimGray
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        ' Even indexes are shaded: items 0, 2 and 4 get light gray, while 1 and 3 keep their
        ' existing back color, giving striped rows.
        If lvItens Mod 2 = 0 Then
            c.BackColor = Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        End If

    End Sub

End Class
