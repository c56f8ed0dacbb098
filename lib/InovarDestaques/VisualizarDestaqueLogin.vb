Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Namespace InovarDestaques

    ' Os avisos ativos do ecrã de entrada, um por baixo do outro, cada um na sua cor (o primeiro Cor1, o segundo Cor2).
    Public Class VisualizarDestaqueLogin
        Inherits UserControl

        Public Sub PopulateForm(d As DestaquesLogin)
            Controls.Clear()
            ' o último painel acrescentado fica em cima
            Mostra(d.destaque2, d.Cor2)
            Mostra(d.destaque1, d.Cor1)
        End Sub

        Private Sub Mostra(d As Destaque, cor As Color)
            If Not d.Ativo Then Return
            Dim p As New Panel With {.Dock = DockStyle.Top, .Height = Height \ 2, .BackColor = cor, .ForeColor = Color.White}
            p.Controls.Add(New Label With {.Text = d.Texto, .Dock = DockStyle.Fill})
            p.Controls.Add(New Label With {.Text = d.Titulo, .Dock = DockStyle.Top, .Height = 28, .Font = New Font(Font, FontStyle.Bold)})
            Controls.Add(p)
        End Sub

    End Class

    ' O painel do ecrã de entrada quando não há avisos: a cor da aplicação (Cor1), com uma faixa de Cor2 em baixo.
    Public Class VisualizarLoginDefault
        Inherits UserControl

        Public Sub PopulateForm(d As DestaquesLogin)
            BackColor = d.Cor1
            Controls.Clear()
            Controls.Add(New Panel With {.Dock = DockStyle.Bottom, .Height = 8, .BackColor = d.Cor2})
        End Sub

    End Class

End Namespace
