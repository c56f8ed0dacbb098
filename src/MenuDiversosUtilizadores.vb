' Shows membership users in a grid, filtered by the first letter of each user's full name, and
' lets users be created, edited and synchronised. Administrators load every user and start with
' the filter "A"; other users load only their own account. PopulateForm runs the whole setup
' (panel visibility, FillListaUsers, then Filtro) and skips itself until needRefresh is set again.
' Filtro fills lUsersFiltrada from lUsers, and LoadUserCollectionToGrid draws the rows. The
' create/edit dialog and the sync path both end by reloading the list.
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALGESTREC
Imports Galmelio.MOD.Mensagens
Imports InovarMais.Core.Web

Public Class MenuDiversosUtilizadores

#Region "Variaveis globais"

    ''' <summary>
    ''' Starts True so the first PopulateForm loads. It is reset to False after loading and set back
    ''' through _NeedRefresh or after a sync.
    ''' </summary>
    Private needRefresh As Boolean = True

    Private Const NO_EMAIL = "no.email@nowhere.com"
    ''' <summary>
    ''' Stays True only while PopulateForm runs, so ckbComPerfil_Click ignores clicks raised during
    ''' setup.
    ''' </summary>
    Private inicio As Boolean
    ''' <summary>
    ''' lUsers is the full source list. lUsersFiltrada holds its subset matching the letter filter,
    ''' and cUtilizador is the user of the last clicked row.
    ''' </summary>
    Private lUsers As New MembershipUserCollection
    Private lUsersFiltrada As New MembershipUserCollection
    Private cUtilizador As MembershipUser

#End Region
#Region "Propriedades"

    <ComponentModel.Browsable(False)> _
    Public WriteOnly Property _NeedRefresh() As Boolean
        Set(ByVal Value As Boolean)
            needRefresh = Value
        End Set
    End Property

#End Region
#Region "Formulário"

    ''' <summary>
    ''' Non-administrators lose both panels and return here. Administrators see FlowLayoutPanel1,
    ''' and they see PAAdmin unless the school has GestRec or GestRecP and neither database can be
    ''' opened.
    ''' </summary>
    Private Sub DecideSeDeixaSincronizar()
        Dim euser As Boolean = UserHelper.TipoUtilizadorProgramaAdministrador
        PAAdmin.Visible = euser
        FlowLayoutPanel1.Visible = euser
        If euser = False Then Return

        'se for administrador verificamos se tem o GestRec ou GestRecP
        Dim temGestRec = UserHelper.EscolaTemProgramaGestRec OrElse UserHelper.EscolaTemProgramaGestRecP

        Dim temBDGestRec As Boolean = True
        Dim temBDPessoal As Boolean = True

        If temGestRec Then
            'verificamos se existe uma base de dados gestrec ou inovarpessoal 
            Try
                ' Building a Pessoal from each DAL serves as a probe: an exception marks that
                ' database as absent.
                Dim pessoal As New InovarDal.DALGESTREC.Pessoal(1)
            Catch ex As Exception
                'não há base de dados gestrec
                temBDGestRec = False
            End Try
            Try
                Dim pessoal As New InovarDal.DALPESSOAL.Pessoal(1)
            Catch ex As Exception
                'não há base de dados inovarpessoal
                temBDPessoal = False
            End Try
        End If


        ' Without GestRec, PAAdmin is always shown to administrators. With GestRec, it is hidden
        ' only when both probes failed.
        euser = True
        If temGestRec Then
            If temBDGestRec = False AndAlso temBDPessoal = False Then
                euser = False
            Else
                euser = True
            End If
        End If

        PAAdmin.Visible = euser
    End Sub

    Public Sub PopulateForm()

        If Not needRefresh Then Return

        inicio = True

        DecideSeDeixaSincronizar()

        ' Administrators start filtered to "A" so the full list isn't drawn at once.
        ' Non-administrators get an empty filter and see their single account.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            btNovo.Visible = True
            txtFiltro.Text = "A"
        Else
            btNovo.Visible = False
            txtFiltro.Text = ""
        End If

        'Povoa os utilizadores
        FillListaUsers()
        'filtra
        Filtro()


        inicio = False

        needRefresh = False

    End Sub

    ''' <summary>
    ''' For administrators the list reference is replaced by the GetAllUsers result. Otherwise the
    ''' cleared list receives only the current user.
    ''' </summary>
    Private Sub FillListaUsers()
        lUsers.Clear()
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            lUsers = InovarServices.InovarMembership.GetAllUsers()
        Else
            lUsers.Add(InovarServices.InovarMembership.GetUser(UserHelper.IDUtilizadorPrograma))
        End If
    End Sub

    ''' <summary>
    ''' Recarrega lista de utilizadores
    ''' </summary>  
    ''' <remarks></remarks>
    Private Sub UpdateUsers()
        FillListaUsers()
        Filtro()
    End Sub

    ''' <summary>
    ''' Rebuilds all rows from scratch each time, then sorts them by name.
    ''' </summary>
    Private Sub LoadUserCollectionToGrid()
        'Limpa as linhas
        DGUtilizadores.Clear()

        'Escolhe a coleção filtrada por defeito
        Dim actualCollection As MembershipUserCollection = lUsersFiltrada

        ' lista ficou vazia
        If actualCollection.Count = 0 Then
            ' Falls back to the full list when the filter is empty or matches nobody. For example,
            ' the filter "Z" with no names starting with Z shows every user instead of an empty
            ' grid.
            actualCollection = lUsers
        End If

        ' as vars
        Dim nomeUtil As String
        Dim uRows As DataGridViewRowCollection = DGUtilizadores.Rows

        Dim aux As String
        For Each uu As MembershipUser In actualCollection
            nomeUtil = UserNameCache.GetUserFullName(uu.ProviderUserKey)
            aux = String.Join(", ", Roles.GetRolesForUser(uu.UserName))
            ' The name column shows the cached full name. When that name is empty, it shows the
            ' login name instead, unless the login is "admin" in any case, which then stays blank.
            ' The row Tag keeps the MembershipUser for the click handlers.
            uRows.Add({uu.ProviderUserKey, If(nomeUtil = "" AndAlso uu.UserName.ToLower <> "admin", uu.UserName, nomeUtil), aux})
            DGUtilizadores.LastRow.Tag = uu
        Next

        ' Sort em nome utilizador
        DGUtilizadores.Sort(dgtNomeUtilizador, System.ComponentModel.ListSortDirection.Ascending)
        
    End Sub

    Private Sub ckbComPerfil_Click(sender As Object, e As EventArgs) Handles ckbComPerfil.Click

        If inicio = True Then Return

        ' Ticking the box clears the filter, so the fallback shows all users. Unticking it
        ' restores "A".
        txtFiltro.Text = If(ckbComPerfil.Checked, "", "A")

        Filtro()
    End Sub

    Private Sub txtFiltro_EnterKeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltro.EnterKeyDown
        Filtro()
    End Sub

    Private Sub Filtro()
        Me.Cursor = Cursors.WaitCursor

        lUsersFiltrada.Clear()

        ' A non-empty filter unticks ckbComPerfil. The comparison takes the whole filter text
        ' against only the first character of the name, so only one-letter filters can match. "Ab"
        ' matches nobody and therefore shows everyone.
        If Trim(txtFiltro.Text) <> "" Then  '##FILTRO DO NOME
            ckbComPerfil.Checked = False

            Dim nomeUtil As String
            ' Filtra os users que obedecem ao filtro
            For Each uu As MembershipUser In lUsers
                nomeUtil = UserNameCache.GetUserFullName(uu.ProviderUserKey)
                If UCase(Mid(nomeUtil, 1, 1)) = UCase(txtFiltro.Text) Then
                    lUsersFiltrada.Add(uu)
                End If
            Next
        End If

        LoadUserCollectionToGrid()

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Records the clicked row's user in cUtilizador; SkipCellClick decides which clicks are
    ''' ignored.
    ''' </summary>
    Private Sub DGUtilizadores_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGUtilizadores.CellClick
        If DGUtilizadores.SkipCellClick(e) Then Exit Sub

        Dim row = DGUtilizadores.Rows(e.RowIndex)
        cUtilizador = CType(row.Tag, MembershipUser)

    End Sub

    Private Sub DGUtilizadores_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGUtilizadores.CellDoubleClick
        ' RowIndex is -1 for header double-clicks, which are ignored.
        If e.RowIndex < 0 Then Exit Sub

        Dim row = DGUtilizadores.Rows(e.RowIndex)
        cUtilizador = CType(row.Tag, MembershipUser)

        Dim jt As New JCriarEditarUtilizador
        jt.Utilizador = cUtilizador
        jt.PopulateForm()
        ' GravouDados reloads users and reapplies the current filter after the dialog saves.
        AddHandler jt.GravouDados, AddressOf UpdateUsers
        jt.ShowDialog()

    End Sub

    ''' <summary>
    ''' The prompt mentions Pessoal only when the school has GestRec or GestRecP. MyMsg.YN receives
    ''' SomeChanges as the callback to run.
    ''' </summary>
    Private Sub lblSincronizar_Click(sender As Object, e As System.EventArgs) Handles lblSincronizar.Click

        Dim txt As String = ""

        Dim temGestRec = UserHelper.EscolaTemProgramaGestRec OrElse UserHelper.EscolaTemProgramaGestRecP

        If temGestRec Then
            txt = "Sincronizar Pessoal/Docentes/Utilizadores?"
        Else
            txt = "Sincronizar Docentes/Utilizadores?"
        End If
        txt += vbCrLf + vbCrLf + "(Esta operação pode ser demorada consoante o número de docentes existentes)"

        MyMsg.YN(txt, AddressOf SomeChanges)

    End Sub

    ''' <summary>
    ''' Picks one sync source. With GestRec, Pessoal(0) probes InovarPessoal: if the probe throws,
    ''' data comes from GestRec with False as the second argument; otherwise it comes from
    ''' InovarPessoal. With only GestRecP, GestRec is used with True. With neither, teachers and
    ''' users are synchronised. nTotal holds the count returned by the chosen call.
    ''' </summary>
    Private Sub SomeChanges()
        'rato todo picado
        Me.Cursor = Cursors.WaitCursor

        Dim nTotal As Integer = 0
        Dim gService As New InovarServices.GLOBAL_.UtilizadorService

        'primeiro sincronizamos o inovarpessoal se for o caso
        If UserHelper.EscolaTemProgramaGestRec Then

            Dim temBDPessoal As Boolean = False
            Try
                Dim p As New InovarDal.DALPESSOAL.Pessoal(0)
                temBDPessoal = True
            Catch ex As Exception
                'se não tem o inovarpessoal.
                'recupera gestrec antes de tentar com inovarpessoal
                'sincroniza docentes e utilizadores
                nTotal = gService.RecuperaActualizaDadosGestRec(UserHelper.IDDaEscola, False, UserHelper.NomeTipoUtilizadorPrograma, InovarMais.Core.Web.Extensions.UI.General.GetCallerIP(Me), False, True)
            End Try

            If temBDPessoal = True Then   'se tiver
                'recupera inovarpessoal
                nTotal = gService.RecuperaActualizaDadosGalmelioPessoal(UserHelper.IDDaEscola, UserHelper.NomeTipoUtilizadorPrograma, InovarMais.Core.Web.Extensions.UI.General.GetCallerIP(Me), False, True)
            End If
        Else

            'sincroniza gestrec se for caso disso
            If UserHelper.EscolaTemProgramaGestRecP Then
                nTotal = gService.RecuperaActualizaDadosGestRec(UserHelper.IDDaEscola, True, UserHelper.NomeTipoUtilizadorPrograma, InovarMais.Core.Web.Extensions.UI.General.GetCallerIP(Me), False, True)
            Else
                nTotal = gService.SincronizaProfessoresUtilizadores(UserHelper.IDDaEscola, UserHelper.NomeTipoUtilizadorPrograma, InovarMais.Core.Web.Extensions.UI.General.GetCallerIP(Me), False)
            End If

        End If


        ' The name cache is restarted before reloading so the grid shows synchronised names.
        ' needRefresh must be True, or PopulateForm would return at once.
        UserNameCache.RestartUsers()

        'força reload
        needRefresh = True
        PopulateForm()

        Dim txt As String = ""
        ' The count picks the wording: 0 gives "already synchronised", 1 the singular, and 7 gives
        ' "Foram alterados 7 registos com sucesso."
        If nTotal = 0 Then
            txt = "Todos os registos já estão sincronizados."
        ElseIf nTotal = 1 Then
            txt = "Foi alterado 1 registo com sucesso."
        Else
            txt = "Foram alterados " & nTotal & " registos com sucesso."
        End If
        MyMsg.W(txt)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        ' cria um novo utilizador
        Dim jt As New JCriarEditarUtilizador
        ' Nothing as Utilizador makes the dialog create a user. Here the reload handler is
        ' attached before PopulateForm.
        jt.Utilizador = Nothing
        AddHandler jt.GravouDados, AddressOf UpdateUsers
        jt.PopulateForm()
        jt.ShowDialog()
    End Sub


#End Region

  
End Class
