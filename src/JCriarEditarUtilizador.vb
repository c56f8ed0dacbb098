' Creates a new login or edits an existing one, covering display name, password and role
' membership. PopulateForm must run before the form is shown: it fills the role list and, when
' Utilizador is set, loads that user's data with the unsaved-changes warning switched off. Saving
' first passes DataValid and the password policy. With the Inovar provider it then either creates
' the user plus a name row, or changes password and login. After that it syncs the ticked roles,
' raises GravouDados, closes the form and ends the session if the edited account is the one logged
' in.
Imports System.Web.Security
Imports EducacaoFormacaoAdultos.MyMsg
Imports System.Web.UI
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core
Imports InovarMais.Core.Ext.Web
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.EnsinoBasico

Public Class JCriarEditarUtilizador
    Inherits FormBase

    ''' <summary>
    ''' Trim turns this mask into an empty string on save, so an untouched mask skips the password
    ''' change for an existing user.
    ''' </summary>
    Private Const PasswordMask As String = "        "
    Public Event GravouDados()
    Public Property Utilizador As MembershipUser
    ''' <summary>
    ''' The form has no e-mail field, so this fixed address is passed when a user is created.
    ''' </summary>
    Private Const NO_EMAIL As String = "no.email@nowhere.com"
    ''' <summary>
    ''' Latched to True while loading when the edited user already holds the "pessoal docente" role,
    ''' compared case-insensitively; once set, the ItemCheck handler no longer checks eligibility.
    ''' </summary>
    Private pessoaldocente As Boolean

    Private dirtyWarning As WarningOnDirty = New WarningOnDirty 'Aviso quando existe alterações não guardadas

    ''' <summary>
    ''' LoadRoles must run before PopulateFormToEdit, which walks the list items to tick them.
    ''' Warnings are disabled meanwhile so that filling the form is not flagged as an unsaved
    ''' change.
    ''' </summary>
    Public Sub PopulateForm()
        LoadRoles()

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        If Utilizador IsNot Nothing Then
            PopulateFormToEdit()
        End If

        LsBPerfis.Enabled = UserHelper.TipoUtilizadorProgramaAdministrador 'so o administrador pode addicionar roles

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PopulateFormToEdit()
        Dim nome = UserNameCache.GetUserFullName(Utilizador.ProviderUserKey)
        txtNomeUtilizador.Enabled = False

        LsBPerfis.ClearSelected()

        txtNomeUtilizador.Text = nome
        txtLogin.Text = Utilizador.UserName

        ' Login and password are only written through Inovar membership on save, so for other
        ' providers they are shown read-only.
        If InovarMembership.IsProviderInovar() Then
            'Se apresentar a mascara, a ppassword não é gravada
            txtPassword.Text = PasswordMask
            txtPassword1.Text = PasswordMask
        Else
            txtPassword.Enabled = False
            txtPassword1.Enabled = False
            txtLogin.Enabled = False
        End If

        ' Each listed role is ticked exactly when the user belongs to it, so the checklist mirrors
        ' current membership before editing.
        For i = 0 To LsBPerfis.Items.Count - 1
            Dim perfil As String = LsBPerfis.Items(i)
            Dim userIsInRole = Roles.IsUserInRole(Utilizador.UserName, perfil)
            If Not pessoaldocente Then
                pessoaldocente = userIsInRole And perfil.ToLower = "pessoal docente"
            End If

            LsBPerfis.SetItemChecked(i, userIsInRole)
        Next
    End Sub

    Private Sub LoadRoles()
        Dim roles = System.Web.Security.Roles.GetAllRoles()
        For Each r In roles
            LsBPerfis.Items.Add(r)
        Next
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If Not DataValid() Then
            Return
        End If

        Dim strPass As String = Trim(txtPassword.Text)
        Dim strLogin As String = Trim(txtLogin.Text)
        Dim cs As String = SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.EFA)
        Dim strSql As String

        Dim ValidationResult = PasswordService.ValidatePassword(strPass)
        If (ValidationResult.ErrorList.Any) Then
            W(ValidationResult.GetErrorsToString())
            Return
        End If


        If InovarMembership.IsProviderInovar() Then
            If Utilizador Is Nothing Then
                Utilizador = InovarMembership.CreateUser(strLogin, strPass, NO_EMAIL)
                'para colocar o nome na tabela NomesUtilizadores, ver como ligar nomes de utilizador do membership e da tabela de nomes
                strSql = "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) VALUES ({0}, '{1}')".FormatWith(Utilizador.ProviderUserKey, Trim(txtNomeUtilizador.Text).Replace("'", "''"))
                SQL.X(InovarMais.Core.Shared.BdItem.EFA, strSql)
                UserNameCache.AddItem(Utilizador.ProviderUserKey, Trim(txtNomeUtilizador.Text))
            Else
                Dim ua As New MembershipRolesProfiles.UserAdministration(cs, Membership.ApplicationName, 1)
                ' The password is changed only when one was typed and it differs from the current
                ' one; ValidateUser succeeds when the same password is entered again.
                If Not String.IsNullOrEmpty(strPass) AndAlso Not Membership.ValidateUser(Utilizador.UserName, strPass) Then
                    ua.ChangePassword(Utilizador.UserName, Trim(txtPassword.Text))
                End If

                If Utilizador.UserName <> strLogin Then
                    ua.ChangeLogin(Utilizador.UserName, strLogin)
                End If
            End If
        End If
        ' Runs for new and existing users alike, after any login rename above.
        RefreshRoles()
        RaiseEvent GravouDados()
        Me.Close()
        Dispose()
        ' When the edited account is the logged-in one, the session is ended and the browser sent
        ' to the default page.
        If UserHelper.IDUtilizadorPrograma = CInt(Utilizador.ProviderUserKey) Then
            Session.IsLoggedOn = False
            FormsAuthentication.SignOut()
            System.Web.HttpContext.Current.Session.Abandon()
            System.Web.HttpContext.Current.Session("MyUserLoggedOff") = True
            Context.Redirect(FormsAuthentication.DefaultUrl)
        End If

    End Sub

    Private Sub RefreshRoles()
        ' The name is reread by key, so a login renamed in the save handler is used instead of the
        ' old Utilizador.UserName.
        Dim strUser As String = Membership.GetUser(Utilizador.ProviderUserKey).UserName
        Dim strRole As String
        ' Every listed role is either added or removed, so unticked roles are taken away as well.
        For i = 0 To LsBPerfis.Items.Count - 1
            strRole = LsBPerfis.Items(i)
            If LsBPerfis.GetItemChecked(i) Then
                System.Web.Security.Roles.AddUserToRole(strUser, strRole)
            Else
                System.Web.Security.Roles.RemoveUserFromRole(strUser, strRole)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Accumulates all problems into one message rather than stopping at the first. Example: a new
    ''' user with an empty login and mismatched passwords gets two lines. Non-Inovar providers skip
    ''' validation entirely.
    ''' </summary>
    Private Function DataValid() As Boolean
        Dim msg As String

        If Not InovarMembership.IsProviderInovar() Then
            Return True
        End If

        msg = ""

        If Trim(txtLogin.Text) = "" Then
            msg = msg & "O login não pode ser vazio." & vbCrLf
        ElseIf Utilizador Is Nothing Then
            msg = msg & ValidaUtilizador()
        ElseIf Trim(txtLogin.Text) <> Utilizador.UserName Then
            msg = msg & ValidaUtilizador()
        End If

        ' Compared untrimmed, so a trailing space in only one box counts as a mismatch.
        If txtPassword.Text <> txtPassword1.Text Then
            msg = msg & "As passwords não podem ser diferentes." & vbCrLf
        End If
        ' An empty password is accepted when editing, meaning the current one is kept.
        If Trim(txtPassword.Text) = "" And Utilizador Is Nothing Then
            msg = msg & "A password não pode ser vazia."
        End If

        If msg = "" Then
            Return True
        Else
            W(msg, "ERRO")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns an empty string when the login is free, otherwise one error line ending in a line
    ''' break.
    ''' </summary>
    Private Function ValidaUtilizador() As String
        Dim user As MembershipUser
        user = InovarMembership.GetUser(Trim(txtLogin.Text))
        ' An existing login is reported as taken unless it belongs to the user being edited.
        If user IsNot Nothing AndAlso (Utilizador Is Nothing OrElse CInt(user.ProviderUserKey) <> CInt(Utilizador.ProviderUserKey)) Then
            'Mostra mensagem de erro, e não valida
            Return "Login já em uso." & vbCrLf
        End If
        Return ""
    End Function

    Private Sub LsBPerfis_ItemCheck(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.ItemCheckEventArgs) Handles LsBPerfis.ItemCheck

        If pessoaldocente Then
            Return
        End If
        'Observa se vai colocar perfil para criar pessoal docente.
        Dim bNovoPerfilPHD As Boolean = False
        For Each o In LsBPerfis.CheckedItems
            ' Stops after the first "pessoal docente" match.
            If bNovoPerfilPHD Then
                Exit For
            End If
            bNovoPerfilPHD = LsBPerfis.GetItemText(o).ToLower = "pessoal docente"
        Next

        'O perfil existe ou esta a ser mudado
        'Verifica se o utilizador pode receber o perfil docente
        If bNovoPerfilPHD AndAlso Utilizador IsNot Nothing Then
            bNovoPerfilPHD = Not (New DocenteService).VerificaSeUtilizadorPodeSerDocente(CInt(Utilizador.ProviderUserKey))
        End If

        btGravar.Enabled = Not bNovoPerfilPHD
        lblAviso.Visible = bNovoPerfilPHD
    End Sub

    ''' <summary>
    ''' Links the dirty tracking to the save button and to every control on the form.
    ''' </summary>
    Private Sub JCriarEditarUtilizador_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
