' Stand-in for the web host of Gizmox.WebGUI: the running program's HttpContext with its session, the Context and Session objects of controls
Imports System.Configuration
Imports System.IO
Imports System.Web
Imports System.Web.SessionState
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Common

    ' Control.Context
    Public Class HostContext
        Friend Sub New(c As System.Web.HttpContext)
            HttpContext = c
        End Sub

        Public ReadOnly Property HttpContext As System.Web.HttpContext

        Public ReadOnly Property Server As HttpServerUtility
            Get
                Return HttpContext.Server
            End Get
        End Property

        ' leaving for url ends every open window of the session; the start code decides what follows
        Public Sub Redirect(url As String)
            Console.WriteLine("Redirect: " & url)
            For Each j In Host.Janelas.ToArray() : j.Close() : Next
        End Sub

        ' the host's download: writes the file to the folder of appSetting PastaDownloads and shows its path
        Public Function Download(fileName As String, content As Byte()) As String
            Dim pasta = If(ConfigurationManager.AppSettings("PastaDownloads"), Path.Combine(Path.GetTempPath(), "downloads"))
            Directory.CreateDirectory(pasta)
            Dim caminho = Path.Combine(pasta, Path.GetFileName(fileName))
            File.WriteAllBytes(caminho, content)
            Dim aviso As New SWF.Form With {.Text = "Download", .Width = 520, .Height = 110, .StartPosition = SWF.FormStartPosition.CenterScreen}
            aviso.Controls.Add(New SWF.TextBox With {.Text = caminho, .ReadOnly = True, .Dock = SWF.DockStyle.Top})
            aviso.Controls.Add(New SWF.Label With {.Text = "Ficheiro guardado em:", .Dock = SWF.DockStyle.Top})
            aviso.Show()
            Return caminho
        End Function
    End Class

    ' Control.Session
    Public Class HostSession
        Private mLogged As Boolean

        ' True ends the logon form (closes its window)
        Public Property IsLoggedOn As Boolean
            Get
                Return mLogged
            End Get
            Set(value As Boolean)
                mLogged = value
                If value Then
                    For Each j In Host.Janelas.ToArray()
                        If j.Controls.OfType(Of Forms.Authentication.LogonForm)().Any() Then j.Close()
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property SessionID As String
            Get
                Return Host.Contexto.HttpContext.Session.SessionID
            End Get
        End Property
    End Class

    Friend Module Host
        Private mContexto As HostContext
        Private ReadOnly mSessao As New HostSession
        ' the native windows showing the session's forms
        Friend ReadOnly Janelas As New List(Of SWF.Form)

        ' a request to "/" whose physical folder is the program's
        Private Class Pedido
            Inherits System.Web.Hosting.SimpleWorkerRequest
            Public Sub New()
                MyBase.New("/", AppDomain.CurrentDomain.BaseDirectory, "", "", New StringWriter())
            End Sub
            Public Overrides Function MapPath(virtualPath As String) As String
                Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, virtualPath.TrimStart("/"c))
            End Function
        End Class

        ' sets up HttpContext.Current with a session, once for the program (and on each new thread that creates controls)
        Friend Sub Iniciar()
            If mContexto Is Nothing Then
                Dim cfg = GetType(ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
                Dim sistema = cfg?.GetValue(Nothing)
                AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
                AppDomain.CurrentDomain.SetData(".appVPath", "/")
                Dim c As New System.Web.HttpContext(New Pedido())
                Dim id = New SessionIDManager().CreateSessionID(c)
                SessionStateUtility.AddHttpSessionStateToContext(c, New HttpSessionStateContainer(id, New SessionStateItemCollection(),
                    New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False))
                mContexto = New HostContext(c)
                ' System.Web has put its own configuration under ConfigurationManager (outside a web server, in a
                ' test runner's domain, that is machine.config only): the program's settings stay its own .config file's
                If sistema IsNot Nothing Then cfg.SetValue(Nothing, sistema)
            End If
            If System.Web.HttpContext.Current Is Nothing Then
                System.Web.HttpContext.Current = mContexto.HttpContext
                ' the requests run in the culture of the configuration's system.web/globalization
                Dim g = TryCast(ConfigurationManager.GetSection("system.web/globalization"), System.Web.Configuration.GlobalizationSection)
                If g IsNot Nothing AndAlso g.Culture <> "" Then
                    Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(g.Culture)
                    Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(g.UICulture)
                End If
            End If
        End Sub

        Friend ReadOnly Property Contexto As HostContext
            Get
                Iniciar()
                Return mContexto
            End Get
        End Property

        Friend ReadOnly Property Sessao As HostSession
            Get
                Iniciar()
                Return mSessao
            End Get
        End Property
    End Module

End Namespace
