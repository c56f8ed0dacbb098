' Gives checkbox controls the shared BaseStyle behaviour with one default rule, which turns pure
' blue text black and keeps every other colour. The IStyle methods only forward to the base class.
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports InovarMais.Core.Web
Public Class CheckBoxStyler
    Inherits BaseStyle(Of Gizmox.WebGUI.Forms.CheckBox)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Gizmox.WebGUI.Forms.CheckBox)
        If c.ForeColor = Color.Blue Then
            c.ForeColor = Color.Black
        End If
    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Shadows Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

End Class
