Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style

''' <summary>
''' Styler for UserControlBase. Default styles are empty, so only the named steps below change
''' anything.
''' </summary>
Public Class UserControlStyler
    Inherits BaseStyle(Of UserControlBase)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As UserControlBase)

        '//Não recomendado usar, pois à partir do momento que o Styler acha um UserControlBase, 
        '//ele aplicará sempre essas definições (não leva em consideração as definições nas colunas acima)

    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub
    ''' <summary>
    ''' Style a UserControlBase.
    ''' ForceApply = true
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Header(ByVal c As UserControlBase)
        ' "#047792" parses to RGB(4, 119, 146).
        c.BackColor = ColorTranslator.FromHtml("#047792")
    End Sub

    Private Sub BarraImpressao(ByVal c As UserControlBase)
        c.BackColor = Color.DarkGray
    End Sub

    Private Sub PreImpressao(ByVal c As UserControlBase)
        ' Replaces the control's size with a fixed 328 x 72.
        c.Size = New System.Drawing.Size(328, 72)
    End Sub

End Class
