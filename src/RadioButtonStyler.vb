' Styles RadioButton controls like the other stylers: Apply and ForceApply delegate to BaseStyle,
' and the ApplyDefaultStyles override resets Blue text to Black.
Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class RadioButtonStyler
    Inherits InovarMais.Core.Web.Style.BaseStyle(Of Gizmox.WebGUI.Forms.RadioButton)
    Implements InovarMais.Core.Web.Style.IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As RadioButton)
        ' Normal below sets Blue, the one color this check replaces; any other fore color is kept.
        If c.ForeColor = Color.Blue Then
            c.ForeColor = Color.Black
        End If

    End Sub

  

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Normal(ByVal c As RadioButton)

        c.ForeColor = Color.Blue

    End Sub

End Class
