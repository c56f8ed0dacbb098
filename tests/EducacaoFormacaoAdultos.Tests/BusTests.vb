Imports System.Reflection
Imports InovarMais.Core.Bus
Imports Xunit
Imports SWF = System.Windows.Forms

''' <summary>
''' Ouvinte records every MenuItem it is handed, and its Identity is whatever session string the
''' constructor gets, so the test can register one listener per session and compare what each one
''' received.
''' </summary>
Public Class BusTests

    Private Class Ouvinte
        Implements IHandle(Of Msg.MenuClicado)

        Public ReadOnly Recebidos As New List(Of MenuItem)

        Public Sub New(sessao As String)
            Identity = sessao
        End Sub

        Public ReadOnly Property Identity As String Implements IHandle(Of Msg.MenuClicado).Identity

        Public Sub React(message As Msg.MenuClicado) Implements IHandle(Of Msg.MenuClicado).React
            Recebidos.Add(message.Item)
        End Sub
    End Class

    ' A click on the menu bar publishes MenuClicado with the bar's session id.
    <Fact>
    Public Sub MensagemSoChegaAosDaSessaoQuePublica()
        ' The bar is hosted in a shown form and pending window messages are pumped before its
        ' SessionId is read.
        Using janela As New SWF.Form, barra As New BarraMenu
            janela.Controls.Add(barra)
            janela.Show()
            SWF.Application.DoEvents()
            Dim daSessao As New Ouvinte(barra.SessionId), deOutra As New Ouvinte("outra-sessao")
            Bus.Register(daSessao)
            Bus.Register(deOutra)

            ' Find with searchAll True also walks nested children, and Single fails the test if
            ' the label is missing or found twice.
            Dim turmas = CType(barra, SWF.Control).Controls.Find("lblTurmas", True).Single()
            ' OnClick is protected, so it is reached through reflection to raise the label's Click
            ' the way a real click would.
            GetType(SWF.Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(turmas, {EventArgs.Empty})

            Assert.Equal(MenuItem.Turmas, daSessao.Recebidos.Single())
            Assert.Empty(deOutra.Recebidos)
        End Using
    End Sub

End Class
