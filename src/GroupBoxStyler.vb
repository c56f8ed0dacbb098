Imports System.Drawing
Imports MilaLia.Core.Web
Imports System.Web.UI.HtmlControls
Imports MilaLia.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class GroupBoxStyler
    Inherits MilaLia.Core.Web.Style.BaseStyle(Of GroupBox)
    Implements MilaLia.Core.Web.Style.IStyle

    ''' <summary>
    ''' Only a blue fore color is reset to black. Any other color set on the group box is kept as it
    ''' is.
    ''' </summary>
    Protected Overrides Sub ApplyDefaultStyles(ByVal c As GroupBox)
        If c.ForeColor = Color.Blue Then
            c.ForeColor = Color.Black
        End If
    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements MilaLia.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements MilaLia.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

End Class
