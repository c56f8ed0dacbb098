Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Styler for FormBase controls. It sets no default style, so Apply and ForceApply only pass the
''' control to the base class.
''' </summary>
Public Class FormStyler
    Inherits BaseStyle(Of FormBase)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As FormBase)
        '//Não recomendado usar, pois à partir do momento que o Styler acha um FormBase, 
        '//ele aplicará sempre essas definições (não leva em consideração as definições nas colunas acima)

    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)

    End Sub
    ''' <summary>
    ''' Style a FormBase.
    ''' ForceApply = true
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    ''' <summary>
    ''' Gives a form no border and a white background. No other property is touched.
    ''' </summary>
    Private Sub PopUp(ByVal c As FormBase)

        With c
            .BorderStyle = BorderStyle.None
            .BackColor = Color.White
        End With

    End Sub
End Class
