' Styles GroupBox controls: the IStyle Apply and ForceApply entry points hand the control to
' BaseStyle, and the ApplyDefaultStyles override holds the GroupBox defaults.
Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class GroupBoxStyler
    Inherits InovarMais.Core.Web.Style.BaseStyle(Of GroupBox)
    Implements InovarMais.Core.Web.Style.IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As GroupBox)
        ' Only a Blue fore color is reset to Black; any other color already set is kept.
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

End Class
