' Stand-in for Gizmox.WebGUI.Forms.Form and UserControl: a form is a Gizmox control shown in a native window
Imports Gizmox.WebGUI.Common
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class UserControl
        Inherits Control
    End Class

    Public Delegate Sub FormClosingEventHandler(sender As Object, e As FormClosingEventArgs)
    Public Delegate Sub FormClosedEventHandler(sender As Object, e As FormClosedEventArgs)

    Public Class FormClosingEventArgs
        Inherits System.ComponentModel.CancelEventArgs
    End Class

    Public Class FormClosedEventArgs
        Inherits EventArgs
    End Class

    Public Class Form
        Inherits Control

        ' the native window while the form is shown
        Private Janela As SWF.Form
        Private Fechando As Boolean, FechoPendente As Boolean

        Public Property FormStyle As FormStyle
        Public Property FormBorderStyle As FormBorderStyle = FormBorderStyle.Sizable
        Public Property StartPosition As FormStartPosition = FormStartPosition.CenterScreen
        Public Property MaximizeBox As Boolean = True
        Public Property MinimizeBox As Boolean = True

        Public Event FormClosing As FormClosingEventHandler
        Public Event FormClosed As FormClosedEventHandler
        Public Event Closed As EventHandler

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If Janela IsNot Nothing Then Janela.Text = value
            End Set
        End Property

        ' the native window hosting this form (made once)
        Private Function CriarJanela() As SWF.Form
            If Janela IsNot Nothing Then Return Janela
            Dim b As SWF.FormBorderStyle
            Select Case FormBorderStyle
                Case FormBorderStyle.Fixed, FormBorderStyle.Single : b = SWF.FormBorderStyle.FixedSingle
                Case Else : b = CType(FormBorderStyle, SWF.FormBorderStyle)
            End Select
            Dim j As New SWF.Form With {.Text = Text, .ClientSize = Size, .FormBorderStyle = b, .MaximizeBox = MaximizeBox,
                .MinimizeBox = MinimizeBox, .StartPosition = CType(StartPosition, SWF.FormStartPosition), .Font = Font}
            MyBase.Dock = SWF.DockStyle.Fill
            j.Controls.Add(Me)
            AddHandler j.FormClosing, Sub(s, e)
                                          Fechando = True
                                          Dim a As New FormClosingEventArgs With {.Cancel = e.Cancel}
                                          RaiseEvent FormClosing(Me, a)
                                          e.Cancel = a.Cancel
                                          Fechando = a.Cancel = False
                                      End Sub
            AddHandler j.FormClosed, Sub(s, e)
                                         Host.Janelas.Remove(j)
                                         Janela = Nothing
                                         RaiseEvent FormClosed(Me, New FormClosedEventArgs())
                                         RaiseEvent Closed(Me, EventArgs.Empty)
                                     End Sub
            Janela = j
            Host.Janelas.Add(j)
            Return j
        End Function

        ' modal: returns once the window is closed; the form is then disposed
        Public Function ShowDialog() As SWF.DialogResult
            Dim j = CriarJanela()
            Try
                Return j.ShowDialog()
            Finally
                j.Dispose()
            End Try
        End Function

        Public Sub Close()
            If Janela Is Nothing OrElse Fechando OrElse FechoPendente Then Return
            ' a window under a modal dialog is disabled and ignores Close (Windows Forms), unlike the framework's: it
            ' closes once that dialog has ended
            If Not Janela.Enabled Then
                FechoPendente = True
                Dim j = Janela
                Dim reativada As EventHandler = Nothing
                reativada = Sub()
                                If Not j.Enabled Then Return
                                RemoveHandler j.EnabledChanged, reativada
                                FechoPendente = False
                                Close()
                            End Sub
                AddHandler j.EnabledChanged, reativada
                Return
            End If
            Janela.Close()
        End Sub

        ' disposing a shown form closes its window, whose end disposes the form
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Janela IsNot Nothing AndAlso Not Janela.Disposing AndAlso Not Janela.IsDisposed Then
                Close()
                Return
            End If
            MyBase.Dispose(disposing)
        End Sub

        ' My.Application's main form: a native window hosting the form, filling the screen's working area as the page fills the browser
        Public Shared Widening Operator CType(f As Form) As SWF.Form
            If f Is Nothing Then Return Nothing
            Dim j = f.CriarJanela()
            j.StartPosition = SWF.FormStartPosition.Manual
            j.Bounds = SWF.Screen.PrimaryScreen.WorkingArea
            Return j
        End Operator
    End Class

End Namespace
