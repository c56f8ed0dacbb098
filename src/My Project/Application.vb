Imports System.Reflection
Imports System.Web

Namespace My

    ' O arranque, a parte do servidor web: a aplicação (Global_asax) e os seus eventos, o ecrã de entrada
    ' até haver sessão e depois o ecrã principal.
    Partial Friend Class MyApplication
        Private Aplicacao As Global_asax

        Private Sub Arranque(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Aplicacao = New Global_asax
            AddHandler UnhandledException, AddressOf ErroNaoTratado
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Evento(AddressOf Aplicacao.Application_End)
            ' O ecrã de entrada é o pedido que abre a sessão (HttpContext.Current), o contexto da aplicação.
            Dim entrada As New frmLogin
            Contexto()
            Aplicacao.Application_Start(Aplicacao, EventArgs.Empty)
            entrada.ShowDialog()
            ' Depois da entrada, o ecrã principal; sem sessão o programa acaba.
            If entrada.Session.IsLoggedOn Then MainForm = New frmInicial Else e.Cancel = True
        End Sub

        Private Sub Contexto()
            GetType(HttpApplication).GetMethod("SetContext", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Aplicacao, {HttpContext.Current})
        End Sub

        Private Sub Evento(accao As Action(Of Object, EventArgs))
            Try
                accao(Aplicacao, EventArgs.Empty)
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ' Um erro que o programa não trata vai para Application_Error (Context.Server.GetLastError()); o programa continua.
        Private Sub ErroNaoTratado(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs)
            Erro(e.Exception)
            e.ExitApplication = False
        End Sub

        Private Sub Erro(ex As Exception)
            Contexto()
            Aplicacao.Context.ClearError()
            Aplicacao.Context.AddError(ex)
            Aplicacao.Application_Error(Aplicacao, EventArgs.Empty)
            Aplicacao.Context.ClearError()
        End Sub

    End Class

End Namespace
