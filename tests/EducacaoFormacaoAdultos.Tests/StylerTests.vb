Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.Style
Imports Xunit
Imports SWF = System.Windows.Forms

Public Class StylerTests

    Public Sub New()
        Styler.EnableWith(GetType(ButtonStyler).Assembly)
    End Sub

    ' The calls WarningOnDirty makes: ButtonStyler's routines named in the template run in order.
    <Fact>
    Public Sub RotinasDoCustomTemplateAplicadasPorOrdem()
        Dim bt As New Button With {.CustomTemplate = "BtGravar_Style AlertGravar", .Text = "Guardar"}
        Styler.ForceApply(bt)
        Assert.Equal(Color.Red, bt.BackColor)
        Assert.Equal("", bt.Text)
        bt.CustomTemplate = "BtGravar_Style"
        Styler.ForceApply(bt)
        Assert.Equal(Color.White, bt.BackColor)
    End Sub

    ' A form is styled when it loads: ButtonStyler's defaults turn the blue Sim/Não text black.
    ' The answer Sim runs the caller's action.
    <Fact>
    Public Sub CaixaSimNaoEstilizadaEResponde()
        Dim respondeu As Boolean
        Dim corSim As Color
        Dim t As New SWF.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim sim = SWF.Application.OpenForms.Cast(Of SWF.Form).Last().Controls.Find("BtSim", True).Single()
                               corSim = sim.ForeColor
                               CType(sim, Button).PerformClick()
                           End Sub
        t.Start()
        MyMsg.YN("Apagar?", Sub() respondeu = True)
        Assert.True(respondeu)
        Assert.Equal(Color.Black, corSim)
    End Sub

End Class
