' Styles TextBox controls: ApplyDefaultStyles sets the font, a single-line border and both colors
' with no condition, while Apply and ForceApply pass the control to BaseStyle. A private txtBoleto
' routine holds a variant with a smaller font and a transparent background.
Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class TextBoxStyler
    Inherits InovarMais.Core.Web.Style.BaseStyle(Of TextBox)
    Implements InovarMais.Core.Web.Style.IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As TextBox)

        'Default aplicado a TODOS os textBox
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        c.BorderStyle = BorderStyle.FixedSingle
        ' The border is RGB 102,102,102, a mid gray, and the text below is RGB 51,102,153, a muted
        ' blue.
        c.BorderColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        c.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer))

    End Sub

    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.Apply
        MyBase.Apply(c)
    End Sub

    Public Overloads Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements InovarMais.Core.Web.Style.IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub txtBoleto(ByVal c As TextBox)

        ' 8.0 points against the 8.25 default, and the Transparent back color lets the parent show
        ' through.
        c.Font = New Font("Tahoma", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        c.BorderStyle = BorderStyle.FixedSingle
        c.BackColor = Color.Transparent

    End Sub
   
End Class
