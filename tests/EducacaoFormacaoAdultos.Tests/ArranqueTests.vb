Imports System.Configuration
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Security
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports GW = Gizmox.WebGUI.Forms
Imports SWF = System.Windows.Forms

' The start and the logon page: frmLogin as the start shows it, the notice answered.
Public Class ArranqueTests

    Private Const AVISO_SEM = "Este módulo foi descontinuado e está integrado no Inovar Alunos. por favor aceda por lá."
    Private Const AVISO_COM = "Este módulo foi descontinuado e está integrado no Inovar Alunos. para onde será redirecionado ao pressionar 'Ok'."

    Public Sub New()
        PreparaBd()
    End Sub

    ' Runs accao, closing the message box (MyMsg.W) it opens with its button; returns that box's texts, if any.
    Private Shared Function FechaMensagem(accao As Action) As List(Of String)
        Dim vistos As New List(Of String)
        Dim t As New SWF.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim m = SWF.Application.OpenForms.Cast(Of SWF.Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Controls.Find("BtFechar", True).Any())
                               If m Is Nothing Then Return
                               t.Stop()
                               vistos.AddRange(Textos(m))
                               Clica(m, "BtFechar")
                           End Sub
        t.Start()
        Try
            accao()
            SWF.Application.DoEvents()
        Finally
            t.Stop()
        End Try
        Return vistos
    End Function

    ' Opens the logon page; the notice it shows on loading is closed with its button and its texts kept.
    Private Function AbreEntrada(aviso As List(Of String)) As SWF.Form
        Dim janela As SWF.Form = Nothing
        aviso.AddRange(FechaMensagem(Sub() janela = Mostra(New frmLogin, 900, 650)))
        Return janela
    End Function

    ' Types login and password and presses Enter in the password box; returns the message shown, if any.
    Private Function Entra(janela As SWF.Form, login As String, senha As String) As List(Of String)
        Acha(Of GW.TextBox)(janela, "txtLogin").Text = login
        Dim caixa = Acha(Of GW.TextBox)(janela, "txtSenha")
        caixa.Text = senha
        Return FechaMensagem(Sub() Invoca(CType(caixa, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter)))
    End Function

    ' A user as the membership provider stores one (the password hashed with its salt), without roles.
    Private Shared Function NovoUtilizador(login As String, senha As String) As Integer
        Return CInt(Exec(BdItem.Utilizadores, "INSERT INTO Utilizadores (Login, Senha, Sal) VALUES (@p0, SHA2(CONCAT(@p1, @p2), 256), @p1)", login, Guid.NewGuid().ToString("N"), senha))
    End Function

    Private Shared Function Entrada(janela As SWF.Form) As frmLogin
        Return janela.Controls.OfType(Of frmLogin)().Single()
    End Function

    <Fact>
    Public Sub EntradaMostraEscolaVersoesEAviso()
        Dim aviso As New List(Of String)
        Dim janela = AbreEntrada(aviso)
        Try
            Dim f = Entrada(janela)
            Dim v = GetType(frmLogin).Assembly.GetName().Version ' My.Application.Info's, with no entry assembly
            Assert.EndsWith(" (" & v.Major & "." & Utils.DaMinorVersion(v.Minor) & ")", f.Text)
            Assert.Equal("Escola Secundária de Exemplo", Acha(Of GW.Label)(janela, "lblEscola").Text)
            Assert.Equal(v.Major & "." & Utils.DaMinorVersion(v.Minor) & " r" & v.Revision & " (BD: " & New Utils().DaVersaoBaseDados(1) & ")", Acha(Of GW.Label)(janela, "lblRevision").Text)
            Assert.Contains(AVISO_SEM, aviso)
            Assert.False(Acha(Of GW.Button)(janela, "cmdOK").Visible)
            Assert.NotNull(Acha(Of GW.PictureBox)(janela, "PbLogoEscola").Image)
        Finally
            janela.Close()
        End Try
    End Sub

    ' The school logo, file "LogotipoInovarEFA" of IDENT's Ficheiros, shown while it exists.
    <Fact>
    Public Sub EntradaMostraLogotipoDaEscola()
        Dim png As New MemoryStream
        Using b As New Drawing.Bitmap(23, 11)
            b.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Exec(BdItem.Ident, "INSERT INTO Ficheiros (Nome, Ficheiro) VALUES ('LogotipoInovarEFA', @p0)", png.ToArray())
        Dim janela As SWF.Form = Nothing
        Try
            janela = AbreEntrada(New List(Of String))
            Dim logo = Acha(Of GW.PictureBox)(janela, "PbLogoEscola")
            Assert.IsType(Of InovarMais.Core.Web.DBFileResourceHandler)(logo.Image)
            Assert.Equal(23, CType(CType(logo, SWF.Control).Controls(0), SWF.PictureBox).Image.Width)
        Finally
            janela?.Close()
            Exec(BdItem.Ident, "DELETE FROM Ficheiros WHERE Nome = 'LogotipoInovarEFA'")
        End Try
    End Sub

    ' The setting of the address directory's stand-in, changed for a test in the settings ConfigurationManager holds.
    Private Shared Sub Enderecos(valor As String)
        ' a read loads the settings where nothing has read them yet, so there is a copy to change
        ConfigurationManager.AppSettings.Get("EnderecosAplicacoes")
        Dim sistema = GetType(ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim cfg = CType(sistema.GetType().GetField("cfg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sistema), Configuration)
        cfg.AppSettings.Settings("EnderecosAplicacoes").Value = valor
    End Sub

    ' With the student application's address, closing the notice leaves for it; 10 characters or fewer count as none.
    <Fact>
    Public Sub AvisoComEnderecoRedirecionaAoFechar()
        Dim saida = Console.Out, escrito As New StringWriter
        Try
            Enderecos("1=http://127.0.0.1/outra;2=http://127.0.0.1/alunos")
            Console.SetOut(escrito)
            Dim aviso As New List(Of String)
            AbreEntrada(aviso).Close()
            Assert.Contains(AVISO_COM, aviso)
            Assert.Contains("Redirect: http://127.0.0.1/alunos", escrito.ToString())

            Enderecos("2=http://a")
            aviso.Clear()
            AbreEntrada(aviso).Close()
            Assert.Contains(AVISO_SEM, aviso)
        Finally
            Console.SetOut(saida)
            Enderecos("")
        End Try
    End Sub

    ' A wrong password, and a right one for a user with no roles, are refused alike: the message, the password cleared.
    <Fact>
    Public Sub EntradaRecusaSenhaErradaEUtilizadorSemPerfis()
        Dim login = "t_semperfil_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        NovoUtilizador(login, "certa")
        Dim janela = AbreEntrada(New List(Of String))
        Try
            Dim f = Entrada(janela)
            For Each tentativa In {({"admin", "errada"}), ({login, "certa"})}
                Dim msg = Entra(janela, tentativa(0), tentativa(1))
                Assert.Contains("Login/Senha inválidos.", msg)
                Assert.Equal("", Acha(Of GW.TextBox)(janela, "txtSenha").Text)
                Assert.Equal(tentativa(0), Acha(Of GW.TextBox)(janela, "txtLogin").Text)
                Assert.False(f.Session.IsLoggedOn)
            Next
        Finally
            janela.Close()
            Exec(BdItem.Utilizadores, "DELETE FROM Utilizadores WHERE Login = @p0", login)
        End Try
    End Sub

    ' admin/admin signs in; the main form then reads the roles through Vars.Variaveis into UserHelper.
    <Fact>
    Public Sub EntradaAceitaAdminEPerfisDoUtilizador()
        Dim janela = AbreEntrada(New List(Of String))
        Dim f = Entrada(janela)
        Try
            UserHelper.TipoTipoUtilizadorPrograma = ""
            Assert.Empty(Entra(janela, "admin", "admin"))
            Assert.True(f.Session.IsLoggedOn)
            Assert.Equal(CInt(Valor(BdItem.Utilizadores, "SELECT Id FROM Utilizadores WHERE Login = 'admin'")), UserHelper.IDUtilizadorPrograma)
            Assert.Equal(0, UserHelper.UtilizadorProgramaPKProfessor)
            Assert.False(UserHelper.TipoUtilizadorProgramaInovar)
            Assert.Equal("admin", HttpContext.Current.Session("MyUserName"))
            Assert.Equal(False, HttpContext.Current.Session("MyUserLoggedOff"))
            Dim cookies = HttpContext.Current.Response.Cookies ' the session's one response holds the cookies of earlier logons too
            Dim cookie = Enumerable.Range(0, cookies.Count).Select(Function(i) cookies(i)).Last(Function(c) c.Name = FormsAuthentication.FormsCookieName)
            Assert.Equal("admin", FormsAuthentication.Decrypt(cookie.Value).Name)

            Vars.Variaveis.CarregaVariaveisGlobais()
            Assert.True(UserHelper.TipoUtilizadorProgramaAdministrador)
            Assert.False(UserHelper.TipoUtilizadorProgramaProfessor)
            Assert.Equal("Supervisor", UserHelper.TipoTipoUtilizadorPrograma)
            Assert.Equal("admin", UserHelper.NomeUtilizador)
            Assert.Equal("Escola Secundária de Exemplo", UserHelper.EscolaNomeEscola)
        Finally
            f.Session.IsLoggedOn = False
            janela.Close()
        End Try
    End Sub

    ' A teacher user: the teacher key from the link to the IDENT teacher, at logon and through the roles.
    <Fact>
    Public Sub EntradaDeDocenteDaChaveDoProfessor()
        Dim login = "t_docente_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = NovoUtilizador(login, "senha")
        Exec(BdItem.Utilizadores, "INSERT INTO UtilizadoresPerfis (FK_Utilizador, FK_Perfil) SELECT @p0, Id FROM Perfis WHERE Nome = 'PESSOAL DOCENTE'", id)
        Dim prof = CInt(Exec(BdItem.Ident, "INSERT INTO Professor (Nome) VALUES (@p0)", "Professor " & login))
        Exec(BdItem.Ident, "INSERT INTO LigacaoUtilizadorProfessor (Fk_Utilizador, Fk_Professor) VALUES (@p0, @p1)", id, prof)
        Dim janela = AbreEntrada(New List(Of String))
        Dim f = Entrada(janela)
        Try
            UserHelper.TipoTipoUtilizadorPrograma = ""
            Assert.Empty(Entra(janela, login, "senha"))
            Assert.True(f.Session.IsLoggedOn)
            Assert.Equal(prof, UserHelper.UtilizadorProgramaPKProfessor)
            UserHelper.UtilizadorProgramaPKProfessor = 0
            Vars.Variaveis.CarregaVariaveisGlobais()
            Assert.True(UserHelper.TipoUtilizadorProgramaProfessor)
            Assert.False(UserHelper.TipoUtilizadorProgramaAdministrador)
            Assert.Equal(prof, UserHelper.UtilizadorProgramaPKProfessor)
            Assert.Equal("Docente", UserHelper.TipoTipoUtilizadorPrograma)
        Finally
            f.Session.IsLoggedOn = False
            UserHelper.TipoUtilizadorProgramaProfessor = False
            janela.Close()
            Exec(BdItem.Ident, "DELETE FROM LigacaoUtilizadorProfessor WHERE Fk_Utilizador = @p0", id)
            Exec(BdItem.Ident, "DELETE FROM Professor WHERE Pk_Professor = @p0", prof)
            Exec(BdItem.Utilizadores, "DELETE FROM UtilizadoresPerfis WHERE FK_Utilizador = @p0", id)
            Exec(BdItem.Utilizadores, "DELETE FROM Utilizadores WHERE Id = @p0", id)
        End Try
    End Sub

    ' The start on a server without the program's databases (throwaway names, in an application domain of its own
    ' whose settings name them): Application_Start creates each database of db/ with its scripts and records
    ' the version; started again, it sends school 1 to telemetry.
    <Fact>
    Public Sub ApplicationStartCriaAsBasesDoNadaERegistaAVersao()
        Dim prefixo = "t" & Guid.NewGuid().ToString("N").Substring(0, 8) & "_"
        Dim config = Path.Combine(Path.GetTempPath(), prefixo & ".config")
        File.WriteAllText(config, Regex.Replace(File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile), "Database=(\w+)", "Database=" & prefixo & "$1"))
        Dim d = AppDomain.CreateDomain(prefixo, Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config})
        Try
            Assert.Equal(0L, CLng(Valor(BdItem.Sys, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.SCHEMATA WHERE SCHEMA_NAME LIKE @p0", prefixo & "%")))
            d.DoCallBack(AddressOf Arranca)
            For Each pasta In Directory.GetDirectories(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db"))
                Dim bd = (prefixo & Path.GetFileName(pasta)).ToLower()
                Assert.Equal(CLng(Directory.GetFiles(pasta, "*.sql").Length), CLng(Valor(BdItem.Sys, "SELECT COUNT(*) FROM `" & bd & "`.D_Scripts")))
            Next
            Dim v = GetType(Global_asax).Assembly.GetName().Version
            Assert.Equal(Utils.ConstroiVersaoDoPrograma(v.Major, v.Minor, True), Valor(BdItem.Sys, "SELECT GROUP_CONCAT(Versao) FROM `" & prefixo & "efa`.D_Versao WHERE FK_Escola = 1"))
            Assert.Equal("Escola Secundária de Exemplo", Valor(BdItem.Sys, "SELECT NomeEscola FROM `" & prefixo & "ident`.Escola WHERE Pk_Escola = 1"))

            d.DoCallBack(AddressOf Arranca)
            Dim ultima = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("TelemetriaFicheiro"))).Last(Function(l) l.Contains("""AppStart"""))
            Assert.Contains("""NIF"":""500000000""", ultima)
        Finally
            AppDomain.Unload(d)
            File.Delete(config)
            For Each bd In Directory.GetDirectories(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db")).Select(Function(p) prefixo & Path.GetFileName(p))
                Exec(BdItem.Sys, "DROP DATABASE IF EXISTS `" & bd & "`")
            Next
        End Try
    End Sub

    Private Shared Sub Arranca()
        Dim app As New Global_asax
        app.Application_Start(app, EventArgs.Empty)
    End Sub

End Class
