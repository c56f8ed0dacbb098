' Stand-in for Gizmox.WebGUI.Forms components and dialogs: ToolTip, Timer, ContextMenu, MenuItem, OpenFileDialog, MessageBox
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Resources
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

    Public Class ToolTip
        Inherits SWF.ToolTip

        ' also on the native control a Gizmox control shows, where the mouse is
        Public Shadows Sub SetToolTip(c As SWF.Control, caption As String)
            MyBase.SetToolTip(c, caption)
            Dim g = TryCast(c, Control)
            If g IsNot Nothing AndAlso g.Inner IsNot Nothing Then MyBase.SetToolTip(g.Inner, caption)
        End Sub
    End Class

    Public Class Timer
        Inherits SWF.Timer
    End Class

    Public Class ContextMenu
        Inherits SWF.ContextMenu
    End Class

    Public Class MenuItem
        Inherits SWF.MenuItem
    End Class

    Public Class MenuItemEventArgs
        Inherits EventArgs
        Public Sub New(item As MenuItem)
            MenuItem = item
        End Sub
        Public ReadOnly Property MenuItem As MenuItem
    End Class

    ' the native dialog picks a local file; FileOk then gives it as FileName, Files and File
    Public Class OpenFileDialog
        Public Property Title As String
        Public Property FileName As String
        Public ReadOnly Property Files As New List(Of HttpPostedFileHandle)
        Public Event FileOk As CancelEventHandler

        Public ReadOnly Property File As HttpPostedFileHandle
            Get
                Return Files.FirstOrDefault()
            End Get
        End Property

        Public Function ShowDialog() As SWF.DialogResult
            Using d As New SWF.OpenFileDialog With {.Title = Title}
                Dim r = d.ShowDialog()
                If r = SWF.DialogResult.OK Then
                    FileName = d.FileName
                    Files.Clear() : Files.Add(New HttpPostedFileHandle(d.FileName))
                    ' Nothing reads the Cancel that a FileOk handler sets, so ShowDialog still
                    ' returns OK and keeps the file in FileName and Files. In Windows Forms,
                    ' setting Cancel in FileOk keeps the dialog open.
                    RaiseEvent FileOk(Me, New CancelEventArgs())
                End If
                Return r
            End Using
        End Function
    End Class

    Public NotInheritable Class MessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As SWF.DialogResult
            Return SWF.MessageBox.Show(text, caption, CType(buttons, SWF.MessageBoxButtons), CType(icon, SWF.MessageBoxIcon))
        End Function
    End Class

End Namespace
