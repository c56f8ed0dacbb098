' Sets the default look for combo boxes through BaseStyle: height 21, black border and text, and
' 8.25 point regular Tahoma with character set 0 (the ! suffix makes 8.25 a Single literal). The
' IStyle methods forward to the base class.
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports InovarMais.Core.Web
Public Class ComboBoxStyler
    Inherits BaseStyle(Of Gizmox.WebGUI.Forms.ComboBox)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Gizmox.WebGUI.Forms.ComboBox)
        c.Height = 21
        c.BorderColor = Color.Black
        c.ForeColor = Color.Black
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Shadows Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub
End Class
