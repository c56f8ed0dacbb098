' Styles Gizmox WebGUI buttons on top of the generic BaseStyle, and the IStyle entry points Apply
' and ForceApply pass the control straight to the base class. The only default rule turns pure
' blue text black. Each private routine gives the button it receives a fixed look. Most clear the
' caption and centre a resource icon, and some also set the size, caption or colours. They share
' no state and leave alone any property they don't set.
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Web.Style
Imports InovarMais.Core.Web
Public Class ButtonStyler
    Inherits BaseStyle(Of Gizmox.WebGUI.Forms.Button)
    Implements IStyle

    Protected Overrides Sub ApplyDefaultStyles(ByVal c As Gizmox.WebGUI.Forms.Button)
        ' The test matches Color.Blue itself. Color.FromArgb(0, 0, 255) has the same channels but
        ' is not equal, because Color equality also compares whether it is a named known colour,
        ' so that colour stays unchanged.
        If c.ForeColor = Color.Blue Then
            c.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Overloads adds an IStyle entry that accepts any Control next to the base members. It adds no
    ''' logic of its own and passes the control on to the base Apply.
    ''' </summary>
    Public Overloads Sub Apply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.Apply
        MyBase.Apply(c)
    End Sub

    ''' <summary>
    ''' Called through this class, Shadows hides any base ForceApply of the same name, while MyBase
    ''' still reaches the base version.
    ''' </summary>
    Public Shadows Sub ForceApply(ByVal c As Gizmox.WebGUI.Forms.Control) Implements IStyle.ForceApply
        MyBase.ForceApply(c)
    End Sub

    Private Sub Apagar(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = "X"
    End Sub

    Private Sub BtGravar_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveicon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.BackColor = Color.White
    End Sub

    Private Sub BtGravarComTexto_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = "Guardar"
        ' With ImageLayout.None the icon is neither centred nor stretched, and right-aligning the
        ' caption keeps the text apart from it.
        c.TextAlign = ContentAlignment.MiddleRight
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveicon)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        c.BackColor = Color.White
        ' Blue is exactly the value the default rule turns black, so the final text colour depends
        ' on which of the two runs last.
        c.ForeColor = Color.Blue
    End Sub

    Private Sub BtGravarComIconMini_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = "Guardar"
        c.TextAlign = ContentAlignment.MiddleRight
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.savemini)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        c.BackColor = Color.White
        c.ForeColor = Color.Blue
    End Sub

    Private Sub BtAdicionar_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.add)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtApagar_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.delete)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtActualizarSige_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.sige)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtImprime_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.printer)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub BtAnexar_Style(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.attach)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
    End Sub

    Private Sub Print(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.printer)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        ' Unlike the icon-only styles above, this one also fixes the button to a 25 by 25 square.
        c.Size = New Size(25, 25)
    End Sub

    Private Sub AdicionarImagem(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.AdicionarImagem)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Size(25, 25)
    End Sub

    Private Sub PreVisualizar(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.PreVisualizar)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Size(25, 25)
    End Sub
    Private Sub btExcel(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.excel)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Size(25, 25)
    End Sub
    Private Sub btLimpar(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Text = ""
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.limpar)
        c.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.Center
        c.Size = New Size(25, 25)
    End Sub
    Private Sub Report(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        c.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        ' Sets a flat, borderless look with a hand cursor, black text and a wider 42 by 25 size.
        c.CustomStyle = "F"
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        c.ForeColor = Color.Black
        c.Size = New System.Drawing.Size(42, 25)
    End Sub
    Private Sub Standard(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.BackColor = Color.White
        c.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        c.ForeColor = Color.Blue
        c.Size = New System.Drawing.Size(23, 25)
        c.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        ' Emptying CustomStyle and returning FlatStyle to Standard undo what Report sets. Report's
        ' hand cursor and missing border are left in place.
        c.CustomStyle = ""

    End Sub
    Private Sub AlertGravar(ByVal c As Gizmox.WebGUI.Forms.Button)
        c.BackColor = Color.Red
        ' Only the colours and icon change, and the caption, layout and size from an earlier style
        ' are kept. The result is a red version of whatever save style was applied before.
        c.BackgroundImage = MyResources.GetIcon(MyResourcesIcons.saveiconRed)
        c.ForeColor = Color.Red
    End Sub
    Private Sub AlertGravarComTexto(ByVal c As Gizmox.WebGUI.Forms.Button)
        ' Unlike AlertGravar, this keeps the current icon and turns the text white so it stays
        ' readable on the red background.
        c.BackColor = Color.Red
        c.ForeColor = Color.White
    End Sub

End Class
