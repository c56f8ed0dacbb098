' Form that hosts a MenuContratos docked to fill PA1 and populated with the given idMatricula
' before it is added. btFechar_Click closes the form and then disposes it.
Imports Gizmox.WebGUI.Forms

Public Class JConfigContratos
    Inherits InovarMais.Core.Web.FormBase

    Public Sub PopulateForm(idMatricula As Integer)
        Dim NovoPop As New MenuContratos
        NovoPop.Dock = DockStyle.Fill
        With NovoPop
            .PopulateForm(idMatricula)
        End With
        PA1.Controls.Add(NovoPop)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

End Class
