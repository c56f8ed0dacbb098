Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports MembershipRolesProfiles.RGPD

Namespace RGPD_UI

    ' O registo a gravar quando se revela um painel; os rótulos do painel revelado vão para os seus detalhes.
    Public Class LogConfig
        Friend Log As RGPD_Log

        Public Shared Function ComDetalhesAutomaticos(log As RGPD_Log) As LogConfig
            Return New LogConfig With {.Log = log}
        End Function
    End Class

    ' O botão que revela: grande e encostado à direita do grupo, ou pequeno e à esquerda; x e y a partir do painel escondido.
    Public Class ButtonConfig
        Friend Largura, Altura, X, Y As Integer, Direita As Boolean

        Public Shared Function LargeRightAligned(x As Integer, y As Integer) As ButtonConfig
            Return New ButtonConfig With {.Largura = 180, .Altura = 30, .X = x, .Y = y, .Direita = True}
        End Function

        Public Shared Function SmallLeftAligned(x As Integer, y As Integer) As ButtonConfig
            Return New ButtonConfig With {.Largura = 170, .Altura = 24, .X = x, .Y = y}
        End Function
    End Class

    ' Esconde painéis de dados pessoais atrás de um botão; revelar mostra o painel, devolve ao grupo a sua altura e
    ' grava o acesso (RGPD_Log) na base de dados da ligação dada.
    Public Class ControlsHidder
        Implements IDisposable

        Private Class Escondido
            Public Painel, Grupo As Control, Altura As Integer, Botao As Button
        End Class

        Private ReadOnly _ligacao As String
        Private ReadOnly _escondidos As New List(Of Escondido)

        Public Sub New(connectionString As String)
            _ligacao = connectionString
        End Sub

        ' Com ocultar, o painel some e o grupo fica com a altura dada, com o botão; sem, o painel fica à vista.
        Public Sub HideContent(ocultar As Boolean, painel As Control, grupo As Control, altura As Integer, log As LogConfig, Optional botao As ButtonConfig = Nothing)
            Mostra(_escondidos.FirstOrDefault(Function(x) x.Painel Is painel))
            If Not ocultar Then Return
            Dim cfg = If(botao, ButtonConfig.LargeRightAligned(0, 0))
            Dim e As New Escondido With {.Painel = painel, .Grupo = grupo, .Altura = grupo.Height,
                .Botao = New Button With {.Name = "btRGPD" & painel.Name, .Text = "Mostrar dados pessoais", .Size = New Size(cfg.Largura, cfg.Altura)}}
            e.Botao.Location = New Point(If(cfg.Direita, grupo.Width - cfg.Largura - cfg.X, painel.Left + cfg.X), painel.Top + cfg.Y)
            AddHandler e.Botao.Click, Sub() Revela(e, log)
            painel.Visible = False
            grupo.Height = altura
            grupo.Controls.Add(e.Botao)
            e.Botao.BringToFront()
            _escondidos.Add(e)
        End Sub

        Private Sub Revela(e As Escondido, log As LogConfig)
            Mostra(e)
            Dim registo = log.Log.Clone(log.Log.Vista)
            registo.Detalhes.AddRange(Rotulos(e.Painel))
            registo.Grava(_ligacao)
        End Sub

        Private Shared Function Rotulos(c As Control) As IEnumerable(Of String)
            Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is Label, {x.Text.Trim(" "c, ":"c)}, Rotulos(x))).Where(Function(t) t <> "")
        End Function

        ' Volta a mostrar o que escondeu.
        Public Sub Reset()
            For Each e In _escondidos.ToList()
                Mostra(e)
            Next
        End Sub

        Private Sub Mostra(e As Escondido)
            If e Is Nothing Then Return
            e.Botao.Dispose()
            e.Grupo.Height = e.Altura
            e.Painel.Visible = True
            _escondidos.Remove(e)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reset()
        End Sub
    End Class

End Namespace
