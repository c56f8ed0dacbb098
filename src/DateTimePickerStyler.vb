' Sets the default look for date pickers through BaseStyle with the same values as the combo box
' defaults: 8.25 point regular Tahoma, black border and text, height 21. The IStyle methods
' forward to the base class.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Style
Imports System.Drawing
Imports InovarMais.Core.Web
Public Class DateTimePickerStyler
    Inherits BaseStyle(Of Gizmox.WebGUI.Forms.DateTimePicker)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Gizmox.WebGUI.Forms.DateTimePicker)
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        c.BorderColor = Color.Black
        c.ForeColor = Color.Black
        c.Height = 21
    End Sub


    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Shadows Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

End Class
