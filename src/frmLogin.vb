' Sign-in form for the adult education and training module. On load it brands the screen and shows
' the application and database versions, the school name, login highlights and the school logo. It
' then says the module is discontinued and, when a redirect address is found, redirects once the
' message closes. Typed credentials go through TryLogin, which tries up to three checks in turn.
' Each success ends in LogonWebUser(login), which fills UserHelper fields, marks the session
' logged on and sets the forms authentication cookie.
Option Strict Off
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports MyMessages
Imports System.Drawing
Imports System.Web
Imports System.Web.Security
Imports System.Security.Principal
Imports System.Web.Security.Roles
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports InovarDestaques
Imports InovarMais.Core.Web

Public Class frmLogin

    ''' <summary>
    ''' Target address for the redirect. It is set during Load and read by RedirectAlunos; empty
    ''' means no redirect is offered.
    ''' </summary>
    Private myURL As String

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The OK button stays hidden: Enter in the password box signs in through it.
        cmdOK.Visible = False

        PersonalizaLogin()

        Dim Major As Integer = My.Application.Info.Version.Major
        Dim Minor As Integer = My.Application.Info.Version.Minor
        ' The minor part is passed through Utils.DaMinorVersion rather than shown as is.
        Dim strVersao As String = Major.ToString & "." & Utils.DaMinorVersion(Minor.ToString)

        Me.Text = Me.Text & " (" & strVersao & ")"

        Dim StrDBVersao As String

        Dim Ut As New Utils
        StrDBVersao = Ut.DaVersaoBaseDados(1)

        ' The label reads the version text, then "r" and the assembly revision, then the database
        ' version in parentheses after "BD:".
        lblRevision.Text = strVersao & " r" & _
                           My.Application.Info.Version.Revision & _
                           " (BD: " & StrDBVersao & ")"

        lblEscola.Text = New InovarDal.DALIDENT.Escola(1).NomeEscola

        ' The default panel starts hidden and is shown below only when neither highlight is
        ' active.
        PnlLoginDefault.Visible = False

        ' This result fills the highlights panel and also supplies the Key used to look up the
        ' school logo.
        Dim destaques = MenuDestaquesVM.MostraMensagemLogin(2015,
                                                            "InovarEFA",
                                                            Color.FromArgb(4, 119, 146),
                                                            Color.FromArgb(2, 86, 106),
                                                            InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.IDENT),
                                                            InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.Destaques))

        PnlLoginDestaques.PopulateForm(destaques)

        ' The default panel gets a second result from the same call, differing only in the second
        ' colour, which here repeats the first.
        PnlLoginDefault.PopulateForm(MenuDestaquesVM.MostraMensagemLogin(2015,
                                                                         "InovarEFA",
                                                                         Color.FromArgb(4, 119, 146),
                                                                         Color.FromArgb(4, 119, 146),
                                                                         InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.IDENT),
                                                                         InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.Destaques)))

        PbLogoEscola.Image = GetImagem(destaques.Key)

        ' With both highlights inactive, the default panel replaces the highlights panel. The two
        ' bottom labels also take the lighter colour instead of the darker one set in
        ' PersonalizaLogin.
        If destaques.destaque1.Ativo = False AndAlso destaques.destaque2.Ativo = False Then
            PnlLoginDestaques.Visible = False
            PnlLoginDefault.Visible = True

            lblmenorFundo.BackColor = ColorTranslator.FromHtml("#047792")
            lbl_bottomFundoLogin.BackColor = ColorTranslator.FromHtml("#047792")

        End If

        ' Reset before the lookup so that a missing or unusable address leaves it empty.
        myURL = ""

        Dim list = i9.endpoint.api.LigacoesAutoService.GetEnderecos(InovarMais.Core.Shared.AppItem.DADOS_ALUNO)
        If list IsNot Nothing Then
            ' Takes the first address whose AppId is 2. A missing list, no match, an empty URL, or
            ' a URL of ten characters or fewer all leave myURL empty.
            Dim endereco = (From x In list.lEnderecos
                            Where x.AppId = 2
                            ).FirstOrDefault
            If endereco IsNot Nothing AndAlso Not String.IsNullOrEmpty(endereco.URL) AndAlso endereco.URL.Length > 10 Then
                myURL = endereco.URL
            End If
        End If
        ' Without an address the notice only asks the user to go to the other module. With one,
        ' RedirectAlunos is attached as the close callback, so pressing OK redirects.
        If String.IsNullOrEmpty(myURL) Then
            MyMsg.W("Este módulo foi descontinuado e está integrado no Inovar Alunos. por favor aceda por lá.")
        Else
            MyMsg.W("Este módulo foi descontinuado e está integrado no Inovar Alunos. para onde será redirecionado ao pressionar 'Ok'.", "Aviso", AddressOf RedirectAlunos)
        End If

    End Sub

    Private Sub RedirectAlunos(obj As Object, e As FormClosedEventArgs)
        Me.Context.Redirect(myURL)
    End Sub

    ''' <summary>
    ''' Load calls this first, so the bottom-label colours it sets can be overridden there
    ''' afterwards.
    ''' </summary>
    Private Sub PersonalizaLogin()

        Me.lbl_bottomFundoLogin.BackColor = System.Drawing.ColorTranslator.FromHtml("#02566A")
        Me.LblMaiorBottom.BackColor = System.Drawing.ColorTranslator.FromHtml("#047792")
        Me.pnl_dadosInovar.BackColor = System.Drawing.ColorTranslator.FromHtml("#047792")
        Me.lblmenorFundo.BackColor = System.Drawing.ColorTranslator.FromHtml("#02566A")

        pb_imagemLogin.BackgroundImage = MyResources.GetImage(MyResourcesImages.ImagemLogin)
        pb_tituloAPP.BackgroundImage = MyResources.GetImage(MyResourcesImages.LoginTituloAPP)

        cmdOK.Image = MyResources.GetIcon(MyResourcesIcons.BTentrarLogin)
        cmdOK.BackgroundImageLayout = ImageLayout.Stretch
        cmdOK.FlatAppearance.BorderSize = 0

        txtLogin.BackgroundImage = MyResources.GetImage(MyResourcesImages.TxtLoginBack)
        txtSenha.BackgroundImage = MyResources.GetImage(MyResourcesImages.TxtSenhaBack)

    End Sub

    ''' <summary>
    ''' Uses a database-backed logo when a stored file exists under the key; otherwise it returns
    ''' the white image.
    ''' </summary>
    Private Function GetImagem(ByVal key As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
        If VerificaSeTemImagemEscola(key) Then
            Return New DBFileResourceHandler(key, InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.IDENT))
        Else
            Return MyResources.GetImage(MyResourcesImages.white)
        End If
    End Function

    Public Function VerificaSeTemImagemEscola(ByVal key As String) As Boolean
        ' Single quotes in the key are doubled so the name stays within the SQL string literal.
        ' Any row with a non-null Ficheiro counts as an image.
        Dim t = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.IDENT, "select * from Ficheiros where Ficheiro is not null and Nome ='" & Replace(key, "'", "''") & "'")
        Return t.Rows.Count > 0
    End Function

    Private Sub TrySingleSignOn()

        Dim userIdentity As IIdentity = HttpContext.Current.User.Identity

        If Not userIdentity.IsAuthenticated Then Exit Sub
        If CType(HttpContext.Current.Session("MyUserLoggedOff"), Boolean) = True Then Exit Sub

        LogonWebUser(userIdentity.Name)

        userIdentity = Nothing

    End Sub

    Private Sub txtLogin_Enter(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles txtLogin.Enter

        ' The background image serves as a hint. It is cleared on focus and restored on leave only
        ' if the box is still empty.
        Me.txtLogin.BackgroundImage = Nothing
        Me.txtLogin.SelectAll()

    End Sub

    Private Sub txtLogin_Leave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles txtLogin.Leave

        If Me.txtLogin.Text = "" Then
            Me.txtLogin.BackgroundImage = MyResources.GetImage(MyResourcesImages.TxtLoginBack)
        End If

    End Sub

    Private Sub txtSenha_Enter(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles txtSenha.Enter

        Me.txtSenha.BackgroundImage = Nothing
        Me.txtSenha.SelectAll()

    End Sub

    Private Sub txtSenha_Leave(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles txtSenha.Leave

        If Me.txtSenha.Text = "" Then
            Me.txtSenha.BackgroundImage = MyResources.GetImage(MyResourcesImages.TxtSenhaBack)
        End If

    End Sub

    ''' <summary>
    ''' Enter in the password box clicks the hidden OK button, the only way sign-in starts here.
    ''' </summary>
    Private Sub txtSenha_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtSenha.EnterKeyDown
        cmdOK.PerformClick()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        TryLogin(txtLogin.Text, txtSenha.Text)
    End Sub

    ''' <summary>
    ''' Tries three checks in order and stops at the first success: InovarLoginManager.Validate,
    ''' then AcessoInovar.Get returning a staff name, then the membership provider. The first two
    ''' set the program and administrator flags. The program flag is cleared before each check.
    ''' </summary>
    Private Sub TryLogin(ByVal user As String, ByVal pass As String)


        Dim ValidationStatus = InovarLoginManager.Validate(user, pass, InovarMais.Core.Shared.AppItem.INOVARNET)

        UserHelper.TipoUtilizadorProgramaInovar = False

        If ValidationStatus.Valid Then
            UserHelper.TipoUtilizadorProgramaInovar = True
            UserHelper.TipoUtilizadorProgramaAdministrador = True
            LogonWebUser(ValidationStatus.UserName)
            Exit Sub
        End If

        Dim nomeFuncionario As String = InovarMais.Core.Ext.AcessoInovar.Get(user, pass)

        UserHelper.TipoUtilizadorProgramaInovar = False

        If nomeFuncionario <> "" Then
            LogonWebUser(nomeFuncionario)
            UserHelper.TipoUtilizadorProgramaInovar = True
            UserHelper.TipoUtilizadorProgramaAdministrador = True
            Return
        End If

        ' This last attempt reads the text boxes directly and shows its own failure message.
        LogonWebUser(txtLogin.Text, txtSenha.Text)

    End Sub

    ''' <summary>
    ''' Returns False with the invalid-login message when the provider rejects the pair or the user
    ''' has no roles. Only a user with at least one role reaches the session logon.
    ''' </summary>
    Private Function LogonWebUser(ByVal userName As String, _
                                  ByVal password As String) _
    As Boolean
        If InovarMembership.ValidateUser(userName, password) = False Then

            InovarMais.Recaptcha.Validation.LogInManager.RegisterLoginFailure(userName)

            LoginNaoValido()

            Return False

        ElseIf GetRolesForUser(userName).Length = 0 Then

            InovarMais.Recaptcha.Validation.LogInManager.RegisterLoginSuccess(userName)

            LoginNaoValido()

            Return False

        Else
            LogonWebUser(userName)
            Return True
        End If
    End Function

    ''' <summary>
    ''' Completes logon for a name already accepted elsewhere; it checks no password itself.
    ''' </summary>
    Private Sub LogonWebUser(ByVal login As String)

        Dim EFAService As New InovarServices.EducacaoFormacaoAdultos.EFAService

        Dim u As MembershipUser = InovarMembership.GetUser(login)

        ' If the membership store has no such user, the program user ID and teacher key keep their
        ' earlier values, yet the session is still marked logged on.
        If u IsNot Nothing Then

            UserHelper.IDUtilizadorPrograma = CType(u.ProviderUserKey, Integer)
            ' The same provider key, cast to Integer, finds the teacher key through the EFA
            ' service.
            UserHelper.UtilizadorProgramaPKProfessor = EFAService.DaFkProfessorIDENT(CType(u.ProviderUserKey, Integer))

        End If

        Me.Session.IsLoggedOn = True

        HttpContext.Current.Session("MyUserName") = login
        ' Clearing MyUserLoggedOff keeps a single sign-on check that reads it from treating this
        ' user as logged off.
        HttpContext.Current.Session("MyUserLoggedOff") = False

        ' False makes the cookie non-persistent, so it does not outlive the browser session.
        FormsAuthentication.SetAuthCookie(login, False)

        InovarMais.Recaptcha.Validation.LogInManager.RegisterLoginSuccess(login)

    End Sub

    Private Sub LoginNaoValido()

        MyMsg.W("Login/Senha inválidos.")

        txtLogin.Focus()
        ' Only the password is cleared; the login name stays and gets focus for another try.
        Me.txtSenha.Text = ""

    End Sub

    ''' <summary>
    ''' Redirects to the authorization address from AgireOauthFlow, built from the current session
    ''' ID.
    ''' </summary>
    Private Sub lnkLoginAgire_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLoginAgire.LinkClicked
        Me.Context.Redirect(AgireOauthFlow.Auther.GetAuthUrl(Me.Session.SessionID))
    End Sub
End Class
