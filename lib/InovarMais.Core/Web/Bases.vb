Imports System.IO
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Web.Style

Namespace InovarMais.Core.Web

    ' Base of the program's forms: styled by the Styler on Load; downloads go through the host.
    Public Class FormBase
        Inherits Gizmox.WebGUI.Forms.Form

        ' the web session id, the routing key of the bus
        Public ReadOnly Property SessionId As String
            Get
                ' Read from the session on each call rather than kept on the form.
                Return Session.SessionID
            End Get
        End Property

        Public ReadOnly Property IsInDesignMode As Boolean
            Get
                ' Exposes the protected DesignMode to code outside the form.
                Return DesignMode
            End Get
        End Property

        Protected Overrides Sub OnLoad(e As EventArgs)
            ' Styling runs before the base Load, so handlers of the Load event already see styled
            ' controls; ApplyAll skips controls it styled before, so loading again does not
            ' restyle them.
            Styler.ApplyAll(Me)
            MyBase.OnLoad(e)
        End Sub

        Public Sub SendFile(content As Byte(), fileName As String, format As DownloadContentType)
            ' The whole content goes to the host in one Download call under the given file name.
            Context.Download(fileName, content)
        End Sub

        Public Sub SendFile(filePath As String, fileName As String, format As DownloadContentType)
            ' The file is read fully into memory first; a missing or locked path throws here from
            ' File.ReadAllBytes.
            Context.Download(fileName, File.ReadAllBytes(filePath))
        End Sub
    End Class

    ' Base of the program's user controls: the same services as FormBase.
    Public Class UserControlBase
        Inherits Gizmox.WebGUI.Forms.UserControl

        Public ReadOnly Property SessionId As String
            Get
                Return Session.SessionID
            End Get
        End Property

        Public ReadOnly Property IsInDesignMode As Boolean
            Get
                Return DesignMode
            End Get
        End Property

        Protected Overrides Sub OnLoad(e As EventArgs)
            ' Same order as FormBase.OnLoad: styling first, then the base Load.
            Styler.ApplyAll(Me)
            MyBase.OnLoad(e)
        End Sub

        Public Sub SendFile(content As Byte(), fileName As String, format As DownloadContentType)
            ' The report overload of SendFile also ends here, once the report has been exported
            ' into a byte array.
            Context.Download(fileName, content)
        End Sub

        Public Sub SendFile(filePath As String, fileName As String, format As DownloadContentType)
            Context.Download(fileName, File.ReadAllBytes(filePath))
        End Sub
    End Class

End Namespace
