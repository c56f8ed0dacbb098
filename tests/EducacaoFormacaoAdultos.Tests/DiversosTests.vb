Imports System.Web
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports MySqlConnector
Imports Xunit
Imports SWF = System.Windows.Forms

' Diversos through MenuDiversos as the main form makes it, signed in as admin (or a user the test makes).
Public Class DiversosTests
    Implements IDisposable

    ''' <summary>
    ''' Six hex characters from a fresh GUID for each test instance; every login, name and class the
    ''' tests create ends with it, so rows from earlier runs never match and each assertion finds
    ''' only its own rows.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this holds the culture the thread had
    ''' before the switch to pt-PT, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly Cultura As Global.System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ' The program's dates are Portuguese (dd-mm-aaaa).
    Public Sub New()
        ' Date text such as "15-03-2010", and CDate on values read back, are parsed with this
        ' culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Global.System.Globalization.CultureInfo("pt-PT")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the thread's culture so tests that run later on the same thread do not inherit
        ' pt-PT.
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ' The section as frmInicial builds it, for the signed-in login; tab chosen after.
    Private Function Abre(menu As MenuDiversos, Optional login As String = "admin") As SWF.Form
        ' The session login, the Inovar-user flag and the user id are all set before Mostra and
        ' PopulateForm, so the form is built for that user; DoEvents then lets queued handlers
        ' finish before the caller reads controls.
        PreparaBd()
        HttpContext.Current.Session("MyUserName") = login
        UserHelper.TipoUtilizadorProgramaInovar = False
        UserHelper.IDUtilizadorPrograma = CInt(Valor(BdItem.Utilizadores, "SELECT Id FROM Utilizadores WHERE Login = @p0", login))
        Dim janela = Mostra(menu)
        menu.PopulateForm()
        SWF.Application.DoEvents()
        Return janela
    End Function

    ''' <summary>
    ''' DoEvents lets the tab-change handlers fill the chosen page first. In these tests index 1
    ''' holds the users grid, 2 the configuration and grid of times, and 3 the highlights.
    ''' </summary>
    Private Sub Separador(menu As MenuDiversos, i As Integer)
        Acha(Of TabControl)(menu, "TabDiversos").SelectedIndex = i
        SWF.Application.DoEvents()
    End Sub

    ' Closes the program's message (MyMsg.W) that the next action shows; returns its texts.
    Private Function Aviso() As List(Of String)
        ' Callers take this list before the action and read it after, so it is filled only when
        ' the message appears and is closed with BtFechar.
        Return Responde(Sub(f) Clica(f, "BtFechar"))
    End Function

    Private Sub Enter(caixa As TextBox, texto As String)
        caixa.Text = texto
        ' Setting Text alone raises no key event, so Enter is sent to the native control inside
        ' the wrapper (its first child), where the box's Enter handling runs.
        Invoca(CType(caixa, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
        SWF.Application.DoEvents()
    End Sub

    ' Runs the action answering each window it opens; returns how many opened.
    Private Shared Function Janelas(accao As Action, responde As Action(Of SWF.Form)) As Integer
        ' Forms already open are marked as seen, so only windows opened by the action are answered
        ' or counted.
        Dim n = 0, vistas As New HashSet(Of SWF.Form)(SWF.Application.OpenForms.Cast(Of SWF.Form)()), abrindo As New HashSet(Of SWF.Form)
        ' A Windows Forms timer ticks only while a message loop pumps, so in practice the ticks
        ' come from inside the modal loop of a dialog the action opens.
        Dim t As New SWF.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Takes the first visible form not yet answered; if there is none,
                               ' this tick does nothing.
                               Dim nova = SWF.Application.OpenForms.Cast(Of SWF.Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not vistas.Contains(f))
                               If nova Is Nothing Then Return
                               ' answered once its modal loop runs
                               If Not nova.Modal OrElse abrindo.Add(nova) Then Return
                               ' Marked before the answer runs, so a form that stays open is never
                               ' answered twice.
                               vistas.Add(nova)
                               n += 1
                               responde(nova)
                           End Sub
        t.Start()
        ' Runs on the calling thread and returns only when the action does. A dialog that is never
        ' answered keeps the action blocked.
        accao()
        t.Stop()
        Return n
    End Function

    Private Shared Function Linhas(g As DataGridView) As List(Of String)
        ' Each row becomes its cell values joined by "|", with Nothing shown as empty. For
        ' example, cells 5, "Ana" and Nothing give "5|Ana|". Tests split on "|" to pick out a
        ' column.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of SWF.DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    Private Shared Function Tabela(bd As BdItem, sql As String, ParamArray valores As Object()) As DataTable
        Dim t As New DataTable
        ' Each call uses its own connection. The adapter opens and closes it during Fill, and the
        ' returned table is a detached snapshot that later restores use.
        Using cn As New MySqlConnection(InovarMais.Core.SQL.GetConnectionString(bd)), cmd As New MySqlCommand(sql, cn), a As New MySqlDataAdapter(cmd)
            For i = 0 To valores.Length - 1
                ' Values bind in order as @p0, @p1 and so on, matching the names in the SQL text.
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            a.Fill(t)
        End Using
        Return t
    End Function

    ' Puts a row back as it was.
    Private Shared Sub Repoe(bd As BdItem, tabela As String, chave As String, linha As DataRow)
        ' Every column except the key is written back. For columns Pk_Escola, Morada and Nif with
        ' key Pk_Escola, the SQL is "UPDATE Escola SET `Morada` = @p0, `Nif` = @p1 WHERE Pk_Escola
        ' = @p2", and the key value goes last. Only an existing row is changed; the statement
        ' inserts nothing.
        Dim cols = linha.Table.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName <> chave).ToList()
        Exec(bd, "UPDATE " & tabela & " SET " & String.Join(", ", cols.Select(Function(c, i) "`" & c.ColumnName & "` = @p" & i)) & " WHERE " & chave & " = @p" & cols.Count,
             cols.Select(Function(c) linha(c)).Concat({linha(chave)}).ToArray())
    End Sub

    <Fact>
    Public Sub DadosDaEscolaGravadosELidos()
        ' Snapshot of the school row taken before anything changes, so the Finally block can write
        ' it back even when an assertion fails.
        Dim antes = Tabela(BdItem.Ident, "SELECT * FROM Escola WHERE Pk_Escola = 1").Rows(0)
        Try
            Dim menu As New MenuDiversos
            Using Abre(menu)
                ' Taken before the invalid code is entered, so it holds the refusal message.
                Dim vistos = Aviso()
                Enter(Acha(Of TextBox)(menu, "txt1ParteCodigoMISI"), "999999")
                Assert.Contains("Código de Escola Inválido.", vistos)
                ' A valid first part of the school code fills the second box with the school's
                ' name.
                Enter(Acha(Of TextBox)(menu, "txt1ParteCodigoMISI"), "401500")
                Assert.Equal("Escola Básica e Secundária do Vale", Acha(Of TextBox)(menu, "txt2ParteCodigoMISI").Text)
                ' Entering the first part of the postal code fills its second part and the
                ' locality.
                Enter(Acha(Of TextBox)(menu, "txt1ParteCodigoPostalEscola"), "2710")
                Assert.Equal("405", Acha(Of TextBox)(menu, "txt2ParteCodigoPostalEscola").Text)
                Assert.Equal("Sintra", Acha(Of TextBox)(menu, "txtLocalidadeEscola").Text)
                Acha(Of TextBox)(menu, "txtMoradaEscola").Text = "Rua " & Sufixo
                ' DoEvents lets the combo's selection handlers run before the next field is set.
                Acha(Of ComboBox)(menu, "cmbDireccaoRegionalEducacao").SelectedValue = 2
                SWF.Application.DoEvents()
                Acha(Of MaskedTextBox)(menu, "mkbNIB").Text = "0035-000-0000000000000-00"
                ' one date popup per click
                Assert.Equal(1, Janelas(Sub() Clica(menu, "mkbDataPortaria"), Sub(f)
                                                                                   Acha(Of TextBox)(f, "txtData").Text = "15-03-2010"
                                                                                   Clica(f, "cmdOK")
                                                                               End Sub))
                Assert.Equal("15-03-2010", Acha(Of Label)(menu, "mkbDataPortaria").Text)
                vistos = Aviso()
                ' Several tabs each have a button named btGravar, so the search starts at the
                ' school-data control to reach this one.
                Clica(Acha(Of SWF.Control)(menu, "DadosEscola2"), "btGravar")
                Assert.Contains("Dados Alterados com sucesso.", vistos)
            End Using
            Dim r = Tabela(BdItem.Ident, "SELECT * FROM Escola WHERE Pk_Escola = 1").Rows(0)
            ' The NIB is stored without its dashes: 4 + 3 + 13 + 2 digits give the 22-digit
            ' "0035000000000000000000". The date is compared as dd-MM-yyyy text.
            Assert.Equal({"Rua " & Sufixo, "401500", "Escola Básica e Secundária do Vale", "3", "2", "3", "0035000000000000000000", "15-03-2010"},
                         {r("Morada"), r("CodigoEscola"), r("NomeEscola"), r("Fk_CodigoPostal"), r("Fk_Dre"), r("Fk_Cae"), r("Nib"), CDate(r("DataPortaria")).ToString("dd-MM-yyyy")}.Select(Function(x) CStr(x)))
            ' Saving also copies the school name to row 1 of EscolasAgrupamento.
            Assert.Equal("Escola Básica e Secundária do Vale", Valor(BdItem.Ident, "SELECT NomeEscola FROM EscolasAgrupamento WHERE Pk_EscolaAgrupamento = 1"))

            ' read back by a new section
            Dim outro As New MenuDiversos
            ' A fresh section reads from the database, so these checks prove the values were
            ' stored and not just left in the first form. The NIB comes back in its masked form.
            Using Abre(outro)
                Assert.Equal("Rua " & Sufixo, Acha(Of TextBox)(outro, "txtMoradaEscola").Text)
                Assert.Equal("Sintra", Acha(Of TextBox)(outro, "txtLocalidadeEscola").Text)
                Assert.Equal("0035-000-0000000000000-00", Acha(Of MaskedTextBox)(outro, "mkbNIB").Text)
            End Using
        Finally
            Repoe(BdItem.Ident, "Escola", "Pk_Escola", antes)
            ' The Escola restore does not cover EscolasAgrupamento, so the name written there is
            ' put back separately.
            Exec(BdItem.Ident, "UPDATE EscolasAgrupamento SET NomeEscola = @p0 WHERE Pk_EscolaAgrupamento = 1", antes("NomeEscola"))
        End Try
    End Sub

    <Fact>
    Public Sub NifInvalidoNaoGrava()
        Dim menu As New MenuDiversos
        Using Abre(menu)
            ' An empty value, letters and a nine-digit number are each refused by the save with
            ' the same message.
            For Each nif In {"", "abc", "123456780"}
                Acha(Of TextBox)(menu, "txtNIF").Text = nif
                Dim vistos = Aviso()
                Clica(Acha(Of SWF.Control)(menu, "DadosEscola2"), "btGravar")
                Assert.Contains("O Número de Contribuinte é inválido.", vistos)
            Next
        End Using
        ' After three refused saves the row still holds the NIF it had.
        Assert.Equal("500000000", Valor(BdItem.Ident, "SELECT Nif FROM Escola WHERE Pk_Escola = 1"))
    End Sub

    ' A program user as JCriarEditarUtilizador leaves one: membership user, role, name.
    Private Function NovoUtilizador(login As String, nome As String, ParamArray perfis As String()) As Integer
        ' The salt is a new GUID in hex, and the stored hash is SHA-256 of salt followed by
        ' 'senha1', so the user's password is 'senha1'. Exec's result is used as the new row's Id.
        Dim id = CInt(Exec(BdItem.Utilizadores, "INSERT INTO Utilizadores (Login, Senha, Sal) VALUES (@p0, SHA2(CONCAT(@p1, 'senha1'), 256), @p1)", login, Guid.NewGuid().ToString("N")))
        ' Roles are added only when some are given; a user may have none, as Zulmira does in
        ' UtilizadoresPorLetra.
        If perfis.Length > 0 Then Roles.AddUserToRoles(login, perfis)
        Exec(BdItem.Efa, "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) VALUES (@p0, @p1)", id, nome)
        ' Reloads the user cache so the new name is seen by grids and by GetUserFullName.
        UserNameCache.RestartUsers()
        Return id
    End Function

    Private Shared Function Grelha(menu As Control) As DataGridView
        Return Acha(Of DataGridView)(menu, "DGUtilizadores")
    End Function

    <Fact>
    Public Sub UtilizadoresPorLetra()
        ' Three users: two whose names start with Z (one with a role, one without) and one
        ' starting with X, which the filter must leave out.
        NovoUtilizador("zz" & Sufixo, "Zacarias " & Sufixo, "CONSULTA")
        NovoUtilizador("zy" & Sufixo, "Zulmira " & Sufixo)
        NovoUtilizador("xx" & Sufixo, "Xavier " & Sufixo)
        Dim menu As New MenuDiversos
        Using Abre(menu)
            Separador(menu, 1)
            ' The section opens filtered on "A", and column 1 of every row (the name) must start
            ' with it, ignoring case.
            Assert.Equal("A", Acha(Of TextBox)(menu, "txtFiltro").Text)
            Assert.All(Linhas(Grelha(menu)), Sub(l) Assert.StartsWith("A", l.Split("|"c)(1), StringComparison.OrdinalIgnoreCase))
            Enter(Acha(Of TextBox)(menu, "txtFiltro"), "z")
            Dim z = Linhas(Grelha(menu))
            ' Rows are id|name|roles|..., so a user without roles shows an empty roles cell, hence
            ' "||" for Zulmira.
            Assert.Contains(z, Function(x) x.Contains("|Zacarias " & Sufixo & "|CONSULTA|"))
            Assert.Contains(z, Function(x) x.Contains("|Zulmira " & Sufixo & "||"))
            Assert.DoesNotContain(z, Function(x) x.Contains("Xavier " & Sufixo))
            ' a letter nobody starts with shows everyone
            Enter(Acha(Of TextBox)(menu, "txtFiltro"), "9")
            ' The grid must then hold as many rows as the Utilizadores table.
            Assert.Equal(CInt(Valor(BdItem.Utilizadores, "SELECT COUNT(*) FROM Utilizadores")), Grelha(menu).Rows.Count)
        End Using
    End Sub

    ' A user who is not an administrator sees only their own user, on the Utilizadores tab.
    <Fact>
    Public Sub NaoAdministradorVeSoOSeu()
        NovoUtilizador("cc" & Sufixo, "Consulta " & Sufixo, "CONSULTA")
        Dim menu As New MenuDiversos
        ' Abre does not set this flag, so it is cleared before the section is built.
        UserHelper.TipoUtilizadorProgramaAdministrador = False
        Using Abre(menu, "cc" & Sufixo)
            ' The tab pages live on the native tab control inside the wrapper, its first child.
            Dim abas = CType(CType(Acha(Of TabControl)(menu, "TabDiversos"), SWF.Control).Controls(0), SWF.TabControl)
            Assert.Equal({"Utilizadores", "Destaques"}, abas.TabPages.Cast(Of SWF.TabPage)().Select(Function(p) p.Text))
            Assert.Equal("Utilizadores", abas.SelectedTab.Text)
            ' Only columns 1 and 2 (name and roles) are compared, because the id changes from run
            ' to run.
            Assert.Equal({"Consulta " & Sufixo & "|CONSULTA"}, Linhas(Grelha(menu)).Select(Function(x) String.Join("|", x.Split("|"c).Skip(1).Take(2))))
            Assert.False(Acha(Of Button)(menu, "btNovo").Visible)
        End Using
    End Sub

    ' Fills the user dialog (name, login, password twice, roles to tick).
    Private Sub Preenche(f As SWF.Form, nome As String, login As String, senha As String, senha2 As String, ParamArray perfis As String())
        ' Nothing leaves the name as the dialog filled it, which is how an edit keeps the existing
        ' name.
        If nome IsNot Nothing Then Acha(Of TextBox)(f, "txtNomeUtilizador").Text = nome
        Acha(Of TextBox)(f, "txtLogin").Text = login
        Acha(Of TextBox)(f, "txtPassword").Text = senha
        Acha(Of TextBox)(f, "txtPassword1").Text = senha2
        Dim lista = Acha(Of CheckedListBox)(f, "LsBPerfis")
        For Each p In perfis
            ' Each role is ticked by its text, so it must match an item in the list exactly.
            lista.SetItemChecked(lista.Items.IndexOf(p), True)
        Next
    End Sub

    ' Presses G on a dialog that answers with a message; returns its texts.
    Private Function GravaComAviso(f As SWF.Form) As List(Of String)
        ' The message list is taken before the click, as Aviso requires.
        Dim vistos = Aviso()
        Clica(f, "btGravar")
        Return vistos
    End Function

    <Fact>
    Public Sub CriaUtilizadorQueEntraEMudaSenha()
        Dim login = "novo" & Sufixo
        Dim menu As New MenuDiversos
        Using Abre(menu)
            Separador(menu, 1)
            ' The answer is registered first, because the click on btNovo opens the dialog modally
            ' and returns only after it closes.
            Responde(Sub(f)
                         Preenche(f, "Quitéria " & Sufixo, login, "abc123", "abc123", "COORDENADOR EFA")
                         Clica(f, "btGravar")
                     End Sub)
            Clica(menu, "btNovo")
            Dim id = CInt(Valor(BdItem.Utilizadores, "SELECT Id FROM Utilizadores WHERE Login = @p0", login))
            Assert.Equal({"COORDENADOR EFA"}, Roles.GetRolesForUser(login))
            Assert.Equal("Quitéria " & Sufixo, Valor(BdItem.Utilizadores, "SELECT Nome FROM NomesUtilizadores WHERE FK_Utilizador = @p0", id))
            ' "Q" filters to names starting with Q, so the new user is in the grid, and her row
            ' index is found by id, name and role.
            Enter(Acha(Of TextBox)(menu, "txtFiltro"), "Q")
            Dim linha = Linhas(Grelha(menu)).FindIndex(Function(x) x.StartsWith(id & "|Quitéria " & Sufixo & "|COORDENADOR EFA|"))
            Assert.True(linha >= 0)

            ' double-click: a new login, password and role in one save
            Dim nome As String = Nothing
            login = "mudado" & Sufixo
            Responde(Sub(f)
                         nome = Acha(Of TextBox)(f, "txtNomeUtilizador").Text
                         Preenche(f, Nothing, login, "xyz789", "xyz789", "CONSULTA")
                         Clica(f, "btGravar")
                     End Sub)
            ' A double-click on her name cell, raised on the native grid, opens the edit dialog
            ' for that row.
            Invoca(CType(Grelha(menu), SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(1, linha))
            SWF.Application.DoEvents()
            ' The captured name shows the dialog was opened for this user.
            Assert.Equal("Quitéria " & Sufixo, nome)
        End Using
        ' The new password works and the old one no longer does.
        Assert.True(Membership.ValidateUser(login, "xyz789"))
        Assert.False(Membership.ValidateUser(login, "abc123"))
        ' The role ticked in the edit is added to the one she already had.
        Assert.Equal({"CONSULTA", "COORDENADOR EFA"}, Roles.GetRolesForUser(login))

        ' signs in on the logon form
        Responde(Sub(j) Clica(j, "BtFechar"))
        Using janela = Mostra(New frmLogin, 900, 650)
            ' The logon control is hosted inside the window Mostra returns.
            Dim f = janela.Controls.OfType(Of frmLogin)().Single()
            Acha(Of TextBox)(janela, "txtLogin").Text = login
            ' Enter on the password box triggers the logon with the login typed above.
            Enter(Acha(Of TextBox)(janela, "txtSenha"), "xyz789")
            Assert.True(f.Session.IsLoggedOn)
            Assert.Equal(CInt(Valor(BdItem.Utilizadores, "SELECT Id FROM Utilizadores WHERE Login = @p0", login)), UserHelper.IDUtilizadorPrograma)
            ' Signs out so that later tests do not start with a session already logged on.
            f.Session.IsLoggedOn = False
        End Using
    End Sub

    <Fact>
    Public Sub VerificacoesDoUtilizador()
        Dim existente = "ex" & Sufixo
        NovoUtilizador(existente, "Existente " & Sufixo)
        Dim menu As New MenuDiversos
        Using Abre(menu)
            Separador(menu, 1)
            Dim vistos As New List(Of List(Of String))
            Responde(Sub(f)
                         ' The six attempts are, in order: empty login, two different passwords,
                         ' empty password, a login already in use, the signed-in admin's own
                         ' login, and a password of three characters. Each result lines up with
                         ' vistos(0) to vistos(5).
                         For Each c In {({"", "abc123", "abc123"}), ({"ou" & Sufixo, "abc123", "abc124"}), ({"ou" & Sufixo, "", ""}),
                                        ({existente, "abc123", "abc123"}), ({"admin", "abc123", "abc123"}), ({"ou" & Sufixo, "abc", "abc"})}
                             Preenche(f, "Outro", c(0), c(1), c(2))
                             vistos.Add(GravaComAviso(f))
                         Next
                         ' a new user cannot be made a teacher here
                         Preenche(f, "Outro", "ou" & Sufixo, "abc123", "abc123", "PESSOAL DOCENTE")
                         SWF.Application.DoEvents()
                         ' After DoEvents runs the tick handlers, the warning label and the
                         ' disabled save button are recorded as "True" and "False".
                         vistos.Add(New List(Of String) From {Acha(Of Label)(f, "lblAviso").Visible.ToString(), Acha(Of Button)(f, "btGravar").Enabled.ToString()})
                         ' Closing the dialog lets the click on btNovo return.
                         f.Close()
                     End Sub)
            Clica(menu, "btNovo")
            ' Some messages are matched as whole items, including their trailing CrLf; the
            ' short-password check only looks for the text inside an item.
            Assert.Contains("O login não pode ser vazio." & vbCrLf, vistos(0))
            Assert.Contains("As passwords não podem ser diferentes." & vbCrLf, vistos(1))
            Assert.Contains("A password não pode ser vazia.", vistos(2))
            Assert.Contains("Login já em uso." & vbCrLf, vistos(3))
            Assert.Contains("Login já em uso." & vbCrLf, vistos(4)) ' also the signed-in user's own login
            Assert.Contains(vistos(5), Function(t) t.Contains("A password tem de ter pelo menos 6 caracteres."))
            Assert.Equal({"True", "False"}, vistos(6))
        End Using
        ' None of the refused attempts created the user.
        Assert.Null(Valor(BdItem.Utilizadores, "SELECT Id FROM Utilizadores WHERE Login = @p0", "ou" & Sufixo))
    End Sub

    <Fact>
    Public Sub SincronizaProfessoresComUtilizadores()
        ' Random.Next excludes its upper bound, so the NIF is at most 999999997 and nif + 1 is
        ' still nine digits.
        Dim nif = New Random().Next(100000000, 999999998)
        Dim prof = CInt(Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NomeReduzido, NumeroContribuinte) VALUES (@p0, @p1, @p2)", "Teodoro Mendes " & Sufixo, "Teodoro", nif))
        ' GestRec (private) in use: its staff renames that teacher and brings one who is not a teacher yet
        Exec(BdItem.Sys, "INSERT INTO GestRec.Pessoal (Nome, NumeroContribuinte, Docente) VALUES (@p0, @p1, 1), (@p2, @p3, 1)", "Teodoro Mendes Silva " & Sufixo, nif, "Ulisses Costa " & Sufixo, nif + 1)
        Dim menu As New MenuDiversos
        ' Set before Abre; with these flags the admin panel holding the sync link is visible.
        UserHelper.EscolaTemProgramaGestRec = False : UserHelper.EscolaTemProgramaGestRecP = True
        Using Abre(menu)
            Separador(menu, 1)
            Assert.True(Acha(Of Panel)(menu, "PAAdmin").Visible)
            Dim fim As List(Of String) = Nothing
            ' Answers the confirmation with BtSim. Before that it takes Aviso, so the closing
            ' message that the sync shows is captured too.
            Dim pergunta = Responde(Sub(f)
                                        fim = Aviso()
                                        Clica(f, "BtSim")
                                    End Sub)
            Clica(menu, "lblSincronizar")
            ' Set back once the sync has returned.
            UserHelper.EscolaTemProgramaGestRecP = False
            Assert.Contains(pergunta, Function(t) t.StartsWith("Sincronizar Pessoal/Docentes/Utilizadores?"))
            Assert.Contains(fim, Function(t) t.StartsWith("Foram alterados "))
        End Using
        ' The sync linked the existing teacher to a user whose login starts with "teodoro.", gave
        ' that user the teacher role and took the name from GestRec.
        Dim user = CInt(Valor(BdItem.Ident, "SELECT Fk_Utilizador FROM LigacaoUtilizadorProfessor WHERE Fk_Professor = @p0", prof))
        Dim login = CStr(Valor(BdItem.Utilizadores, "SELECT Login FROM Utilizadores WHERE Id = @p0", user))
        Assert.StartsWith("teodoro.", login)
        Assert.Equal({"PESSOAL DOCENTE"}, Roles.GetRolesForUser(login))
        Assert.Equal("Teodoro Mendes Silva " & Sufixo, UserNameCache.GetUserFullName(user))
        ' The second staff member became a teacher linked to a new user, found through the NIF.
        Dim novo = Valor(BdItem.Ident, "SELECT Fk_Utilizador FROM LigacaoUtilizadorProfessor JOIN Professor ON Pk_Professor = Fk_Professor WHERE NumeroContribuinte = @p0", nif + 1)
        Assert.Equal("Ulisses Costa " & Sufixo, UserNameCache.GetUserFullName(CInt(novo)))
    End Sub

    Private Shared Function Nativa(g As DataGridView) As SWF.DataGridView
        ' The native grid inside the wrapper, used where cells must be edited or its events raised
        ' directly.
        Return CType(CType(g, SWF.Control).Controls(0), SWF.DataGridView)
    End Function

    <Fact>
    Public Sub ConfiguracaoEGrelhaGravadasELidas()
        ' Snapshots of the settings row and the whole grid of times, restored in Finally.
        Dim antes = Tabela(BdItem.Efa, "SELECT * FROM ConfiguracaoDiversos ORDER BY Pk_ConfiguracaoDiversos LIMIT 1").Rows(0)
        Dim grelhaAntes = Tabela(BdItem.Efa, "SELECT Ordem, Inicio, Fim FROM ConfiguracaoGrelhaHoraria")
        Try
            Dim menu As New MenuDiversos
            Using Abre(menu)
                Separador(menu, 2)
                Acha(Of RadioButton)(menu, "rbtNumeracaoSim").Checked = True
                Acha(Of RadioButton)(menu, "rbtProcOrdem").Checked = True
                Acha(Of CheckBox)(menu, "ckbGrelha").Checked = True
                Acha(Of TextBox)(menu, "txtMinutos").Text = "50"
                ' Adds a row to the grid of times; the new row is the last one.
                Clica(menu, "btAddTempo")
                Dim g = Nativa(Acha(Of DataGridView)(menu, "DGtempoLectivo"))
                Dim r = g.Rows.Count - 1
                ' The current cell is set before the value, as a user's edit would be, before the
                ' end-edit event is raised.
                g.CurrentCell = g.Rows(r).Cells(1)
                g.Rows(r).Cells(1).Value = "8:30"
                Invoca(g, "OnCellEndEdit", New SWF.DataGridViewCellEventArgs(1, r))
                ' "8:30" is written back as "08:30", and the end is the start plus the 50 minutes
                ' set above: 08:30 + 50 = 09:20.
                Assert.Equal({"08:30", "09:20"}, {g.Rows(r).Cells(1).Value, g.Rows(r).Cells(2).Value})
                Dim vistos = Aviso()
                Clica(Acha(Of SWF.Control)(menu, "DadosConfiguracoes1"), "btGravar")
                Assert.Contains("Dados guardados com sucesso.", vistos)
                ' The session flags change as soon as the save completes, not only on the next
                ' logon.
                Assert.True(UserHelper.UsaNumeracao)
                Assert.False(UserHelper.UsaOrdenacaoAlfabetica)
            End Using
            ' Read through the service, so these checks do not depend on the form.
            Dim c = New InovarServices.EducacaoFormacaoAdultos.DiversosService().DaConfiguracoes()
            Assert.True(c.OrdemTurma)
            Assert.False(c.OrdenarAlfabeticamente)
            Assert.True(c.UsaGrelha)
            Assert.Equal(50, c.NumMinutos)
            Assert.Equal("08:30-09:20", c.Grelha.Grelha.Select(Function(t) t.Inicio & "-" & t.Fim).Last())

            ' read back by a new section and by the session settings
            Dim outro As New MenuDiversos
            Using Abre(outro)
                Separador(outro, 2)
                Assert.True(Acha(Of RadioButton)(outro, "rbtNumeracaoSim").Checked)
                Assert.True(Acha(Of RadioButton)(outro, "rbtProcOrdem").Checked)
                Assert.Equal("50", Acha(Of TextBox)(outro, "txtMinutos").Text)
                Assert.Contains("|08:30|09:20|", Linhas(Acha(Of DataGridView)(outro, "DGtempoLectivo")).Last())
                Assert.False(UserHelper.UsaOrdenacaoAlfabetica)
            End Using
        Finally
            Repoe(BdItem.Efa, "ConfiguracaoDiversos", "Pk_ConfiguracaoDiversos", antes)
            ' The grid table is emptied and refilled from the snapshot, which also removes the row
            ' the test added.
            Exec(BdItem.Efa, "DELETE FROM ConfiguracaoGrelhaHoraria")
            For Each t As DataRow In grelhaAntes.Rows
                Exec(BdItem.Efa, "INSERT INTO ConfiguracaoGrelhaHoraria (Ordem, Inicio, Fim) VALUES (@p0, @p1, @p2)", t(0), t(1), t(2))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub FicheiroJPMComOsAlunosEscolhidos()
        Dim turma = CInt(Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim) VALUES (@p0, @p0, CURDATE(), CURDATE() + INTERVAL 6 MONTH)", "JPM " & Sufixo))
        ' Each string is name, process number and birth date, split on spaces.
        For Each a In {"Ana 901 2000-01-02", "Bruno 902 1999-05-06"}
            Dim p = a.Split(" "c)
            Dim id = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso, Nascimento) VALUES (@p0, @p1, @p2)", p(0) & " JPM " & Sufixo, p(1), p(2))
            Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, CURDATE())", id, turma)
        Next
        Dim ficheiro = Download("ALUNOS.TXT")
        ' The old file is deleted first, so the lines read at the end come only from this export.
        IO.File.Delete(ficheiro)
        Dim menu As New MenuDiversos
        Using Abre(menu)
            Separador(menu, 2)
            Dim vistos As List(Of String) = Nothing, mostradas As List(Of String) = Nothing
            Responde(Sub(f)
                         SWF.Application.DoEvents()
                         Escolhe(Acha(Of ComboBox)(f, "cmbTurma"), turma)
                         SWF.Application.DoEvents()
                         Dim g = Nativa(Acha(Of DataGridView)(f, "DGAlunos"))
                         mostradas = Linhas(Acha(Of DataGridView)(f, "DGAlunos"))
                         ' Every box in column 2 is unticked; the first save must then be refused,
                         ' and its message is captured.
                         For Each r As SWF.DataGridViewRow In g.Rows
                             r.Cells(2).Value = False
                         Next
                         vistos = Aviso()
                         Clica(f, "BtGravar")
                         ' Only the first student, Ana, is ticked for the second save, which
                         ' writes the file.
                         g.Rows(0).Cells(2).Value = True
                         Clica(f, "BtGravar")
                         f.Close()
                     End Sub)
            Clica(menu, "btExpCartoesJPM")
            ' The dialog first lists both students, each ticked.
            Assert.Equal({"901|Ana JPM " & Sufixo & "|True|", "902|Bruno JPM " & Sufixo & "|True|"}, mostradas)
            Assert.Contains("Tem que selecionar pelo menos um aluno para exportar!", vistos)
        End Using
        ' Closes the Download windows the export opened.
        For Each j In SWF.Application.OpenForms.Cast(Of SWF.Form)().Where(Function(x) x.Text = "Download").ToList()
            j.Close()
        Next
        ' One line per exported student: number;name;class;birth date as dd-MM-yyyy, so 2000-01-02
        ' becomes 02-01-2000.
        Assert.Equal({"901;Ana JPM " & Sufixo & ";JPM " & Sufixo & ";02-01-2000"}, IO.File.ReadAllLines(ficheiro))
    End Sub

    <Fact>
    Public Sub SumariosPorDisciplinaPassamParaModulo()
        ' The school NIF is kept, because it is changed below and restored in Finally.
        Dim nif = Valor(BdItem.Ident, "SELECT Nif FROM Escola WHERE Pk_Escola = 1")
        Dim turma = CInt(Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao) VALUES (@p0, @p0)", "Migra " & Sufixo))
        Dim disc = CInt(Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Disciplina " & Sufixo))
        Dim modulo = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao) VALUES (@p0, @p1)", disc, "Módulo " & Sufixo)
        Dim mt = CInt(Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", modulo, turma))
        ' The summary starts with Fk_Modulo 0, tied only to the discipline and the class.
        Dim sumario = CInt(Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Sumario, NomeProfessor, Fk_Disciplina, Fk_Turma) " &
                                "VALUES (0, 'Escolar', '2024-10-01', '09:00', '10:00', @p0, 'Prof', @p1, @p2)", "Aula " & Sufixo, disc, turma))
        Try
            ' With this NIF, Button1 is visible on the settings tab, as the next assertion checks.
            Exec(BdItem.Ident, "UPDATE Escola SET Nif = '600077454' WHERE Pk_Escola = 1")
            Dim menu As New MenuDiversos
            Using Abre(menu)
                Separador(menu, 2)
                Assert.True(Acha(Of Button)(menu, "Button1").Visible)
                Dim mostradas As List(Of String) = Nothing
                Responde(Sub(f)
                             SWF.Application.DoEvents()
                             Escolhe(Acha(Of ComboBox)(f, "cmbTurma"), turma)
                             Acha(Of ComboBox)(f, "cmbDisciplina").SelectedValue = disc
                             SWF.Application.DoEvents()
                             mostradas = Linhas(Acha(Of DataGridView)(f, "DG"))
                             ' The grid's column 4 takes the class module id, and Button2 applies
                             ' it to the summary.
                             Nativa(Acha(Of DataGridView)(f, "DG")).Rows(0).Cells(4).Value = mt
                             Clica(f, "Button2")
                         End Sub)
                Clica(menu, "Button1")
                ' The date separator may be "-" or "/", so every "-" becomes "/" and then " / " is
                ' turned back to " - ". For example, "01-10-2024|09:00 - 10:00" becomes
                ' "01/10/2024|09:00 - 10:00". The trailing 0 is the module the summary had.
                Assert.Equal({"01/10/2024|09:00 - 10:00|Aula " & Sufixo & "|Prof|0"}, mostradas.Select(Function(x) x.Replace("-", "/").Replace(" / ", " - ")))
            End Using
        Finally
            Exec(BdItem.Ident, "UPDATE Escola SET Nif = @p0 WHERE Pk_Escola = 1", nif)
        End Try
        ' The summary's Fk_Modulo now holds the class module id written above.
        Assert.Equal(mt, CInt(Valor(BdItem.Efa, "SELECT Fk_Modulo FROM Sumario WHERE Pk_Sumario = @p0", sumario)))
    End Sub

    <Fact>
    Public Sub DestaqueEditadoApareceNaEntrada()
        ' Snapshot of the 2015 InovarEFA highlights, restored in Finally.
        Dim antes = Tabela(BdItem.Destaques, "SELECT * FROM Destaques WHERE Ano = 2015 AND Aplicacao = 'InovarEFA'")
        Try
            Dim menu As New MenuDiversos
            Using Abre(menu)
                Separador(menu, 3)
                ' Fills the first highlight slot and marks it active.
                Acha(Of CheckBox)(menu, "ckbAtivo1").Checked = True
                Acha(Of TextBox)(menu, "txtTitulo1").Text = "Aviso " & Sufixo
                Acha(Of TextBox)(menu, "txtTexto1").Text = "Reunião geral " & Sufixo
                ' Closes the window that the save shows.
                Responde(Sub(f) f.Close())
                Clica(Acha(Of SWF.Control)(menu, "MenuDestaques1"), "btGravar")
            End Using
            Responde(Sub(j) Clica(j, "BtFechar"))
            Using janela = Mostra(New frmLogin, 900, 650)
                ' The logon form's highlights panel must be visible and show the saved title and
                ' text.
                Dim painel = Acha(Of SWF.Control)(janela, "PnlLoginDestaques")
                Assert.True(painel.Visible)
                Assert.Contains("Aviso " & Sufixo, Textos(painel))
                Assert.Contains("Reunião geral " & Sufixo, Textos(painel))
            End Using
        Finally
            ' Deletes every 2015 InovarEFA highlight and re-inserts the snapshot rows, so slots
            ' the test filled that did not exist before are gone too.
            Exec(BdItem.Destaques, "DELETE FROM Destaques WHERE Ano = 2015 AND Aplicacao = 'InovarEFA'")
            For Each r As DataRow In antes.Rows
                Exec(BdItem.Destaques, "INSERT INTO Destaques (Ano, Aplicacao, Numero, Titulo, Texto, Ativo) VALUES (2015, 'InovarEFA', @p0, @p1, @p2, @p3)", r("Numero"), r("Titulo"), r("Texto"), r("Ativo"))
            Next
        End Try
    End Sub

End Class
