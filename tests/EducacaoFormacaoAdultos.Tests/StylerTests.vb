Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Style
Imports Xunit

Public Class StylerTests

    Public Sub New()
        ' xUnit builds a new instance for every test, so each test starts with the styler enabled
        ' from the assembly that contains ButtonStyler.
        Styler.EnableWith(GetType(ButtonStyler).Assembly)
    End Sub

    ' The calls WarningOnDirty makes: ButtonStyler's routines named in the template run in order.
    <Fact>
    Public Sub RotinasDoCustomTemplateAplicadasPorOrdem()
        Dim bt As New Button With {.CustomTemplate = "BtGravar_Style AlertGravar", .Text = "Guardar"}
        Styler.ForceApply(bt)
        Assert.Equal(Color.Red, bt.BackColor)
        Assert.Equal("", bt.Text)
        ' With AlertGravar dropped, only BtGravar_Style runs on the next apply, and it alone
        ' leaves the back colour white instead of red.
        bt.CustomTemplate = "BtGravar_Style"
        Styler.ForceApply(bt)
        Assert.Equal(Color.White, bt.BackColor)
    End Sub

End Class
