Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Styler for Panel controls. It sets no default style, so a panel keeps its own settings unless a
''' named step changes them.
''' </summary>
Public Class PanelStyler
    Inherits InovarMais.Core.Web.Style.BaseStyle(Of Panel)
    Implements InovarMais.Core.Web.Style.IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Panel)
        '//Não recomendado usar, pois à partir do momento que o Styler acha uma Panel, 
        '//ele aplicará sempre essas definições (não leva em consideração as definições nas colunas acima)
    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub


    ''' <summary>
    ''' Stretch scales the background image to fill the panel. The image is distorted when the
    ''' aspect ratios differ.
    ''' </summary>
    Private Sub PanelPopUp(ByVal c As Panel)

        c.BackgroundImageLayout = ImageLayout.Stretch

    End Sub
  
End Class
