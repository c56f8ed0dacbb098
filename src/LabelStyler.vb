' Styles Label controls: Apply and ForceApply hand the control to BaseStyle, ApplyDefaultStyles
' turns Blue text to Black, and two private routines hold other looks, one of them a bordered,
' bold, centered header on a light gray background.
Imports System.Drawing
Imports InovarMais.Core.Web
Imports System.Web.UI.HtmlControls
Imports InovarMais.Core.Web.Style
Imports Gizmox.WebGUI.Forms

Public Class LabelStyler
    Inherits BaseStyle(Of Label)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Label)
        ' Normal and DataGridViewHeader both set Blue, the one color this check reverts, so
        ' defaults run after them undo their text color.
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

    Private Sub Normal(ByVal c As Label)
        c.ForeColor = Color.Blue
    End Sub
    Private Sub DataGridViewHeader(ByVal c As Label)
        With c
            .TextAlign = ContentAlignment.MiddleCenter
            .ForeColor = Color.Blue
            .Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            ' 240 on all three channels gives the same light gray used for alternate rows in
            ' ListViewStyler.
            .BackColor = Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
            .BorderStyle = BorderStyle.FixedSingle
        End With
    End Sub
End Class
