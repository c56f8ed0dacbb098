Imports System.IO
Imports System.Text
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Atas on a class each test inserts: teachers Ana and Rui (with e-mail) teach its module; one meeting on
' 10-12-2024 14:30 (nº 3, room S<sufixo>, Ana presides, Rui writes) with one agenda item and one other member.
Public Class AtasTests
    Implements IDisposable

    ''' <summary>
    ''' Six hex characters of a new GUID, appended to the course, class, room, teacher names and
    ''' e-mails, so each test's rows differ from those of other tests sharing the same databases;
    ''' for example, the room becomes "S" plus these characters.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Set only in the constructor from the ids returned by Exec, which are Long and narrowed here;
    ''' every later query and assert uses them as keys.
    ''' </summary>
    Private ReadOnly IdTurma, IdSala, IdActa As Integer
    ''' <summary>
    ''' Keys of the two teachers in insertion order. Index 0 is the president and index 1 the
    ''' secretary, both in the inserted meeting and in Preenche, and the asserts depend on that
    ''' order.
    ''' </summary>
    Private ReadOnly Profs As New List(Of Integer)
    ''' <summary>
    ''' Set by Abre and read by Lista, Conv, NovoPonto and Imprime, so each test must call Abre
    ''' before using them.
    ''' </summary>
    Private Menu As MenuActas

    ' The program runs for Portuguese users: dates are typed dd-mm-yyyy.
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>
    ''' xUnit disposes the instance after each test. The culture saved by the field initialiser,
    ''' read before the constructor switched to pt-PT, is put back here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Public Sub New()
        ' Switched before anything is shown, so the grids and masked boxes format dates as
        ' dd-mm-yyyy; the stored '2024-12-10' then reads 10-12-2024. SQL literals stay in ISO form
        ' either way.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-PT")
        Dim curso = Exec(BdItem.Efa, "INSERT INTO Curso (Designacao) VALUES (@p0)", "Curso " & Sufixo)
        ' @p0 fills both Nome and Designacao. This name is the text the mail and report tests look
        ' for.
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim, Fk_Curso) VALUES (@p0, @p0, '2024-09-16', '2025-06-30', @p1)", "Atas " & Sufixo, curso)
        IdSala = Exec(BdItem.Efa, "INSERT INTO Sala (Abreviatura) VALUES (@p0)", "S" & Sufixo)
        ' The inner Exec runs first as an argument, so the new module's key becomes Fk_Modulo of
        ' the link between the class and its module.
        Dim mt = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", Exec(BdItem.Efa, "INSERT INTO Modulo (Designacao) VALUES ('UC Atas')"), IdTurma)
        For Each n In {"Ana", "Rui"}
            ' Each teacher is created in IDENT with an address from Endereco, then linked to the
            ' class's module in EFA. That link makes them the class's teachers for the president
            ' combo (two rows at 544) and for the mail.
            Profs.Add(Exec(BdItem.Ident, "INSERT INTO Professor (Nome, Email) VALUES (@p0, @p1)", n & " " & Sufixo, Endereco(n)))
            Exec(BdItem.Efa, "INSERT INTO ProfessorModulo (Fk_ModuloTurma, Fk_Professor) VALUES (@p0, @p1)", mt, Profs.Last)
        Next
        ' The meeting every test starts from. It is the only one for this class, so it is row 0 of
        ' the listing until a test adds another.
        IdActa = Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActas (Fk_Turma, Fk_Sala, Data, Hora, NumAta, Fk_Presidente, Fk_Secretario, Acta) VALUES (@p0, @p1, '2024-12-10', '14:30', 3, @p2, @p3, 'Texto da acta')",
                      IdTurma, IdSala, Profs(0), Profs(1))
        ' Exactly one agenda item and one other member, as asserted by the listing test and
        ' removed by the deletion test.
        Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActasOrdemTrabalhos (Fk_EquipaPedagogicaActas, OrdemTrabalhos) VALUES (@p0, 'Avaliação intercalar')", IdActa)
        Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActasOutrosElementos (Fk_EquipaPedagogicaActas, Disciplina, Professor) VALUES (@p0, 'Psicologia', 'Marta')", IdActa)
    End Sub

    ''' <summary>
    ''' Deriving the address from the name and suffix lets the send test find each teacher's message
    ''' by its recipient header alone.
    ''' </summary>
    Private Function Endereco(nome As String) As String
        Return nome.ToLower & Sufixo & "@escola.example"
    End Function

    ' The section as the main form makes it, for an administrator, with the test's class picked.
    Private Function Abre() As SWF.Form
        ' A new section for each call, so no selection or row is carried over from an earlier
        ' test.
        Menu = New MenuActas
        Dim janela = Mostra(Menu)
        ' The role flags are set before PopulateForm runs. The professor flag is cleared
        ' explicitly, since these are shared static fields.
        UserHelper.TipoUtilizadorProgramaAdministrador = True
        UserHelper.TipoUtilizadorProgramaProfessor = False
        Menu.PopulateForm()
        ' Picking the class, then letting DoEvents run the change handling, fills the listing with
        ' this class's meetings.
        Acha(Of ComboBox)(Menu, "cmbTurma").SelectedValue = IdTurma
        SWF.Application.DoEvents()
        Return janela
    End Function

    Private Function Lista() As DataGridView
        Return Acha(Of DataGridView)(Menu, "DGListagemActas")
    End Function

    ''' <summary>
    ''' Searches only inside Convocatoria1, because names such as BtNovo and BtApagar exist in
    ''' ListagemActas3 too, and Acha returns the first match.
    ''' </summary>
    Private Function Conv(Of T As SWF.Control)(nome As String) As T
        Return Acha(Of T)(Acha(Of SWF.Control)(Menu, "Convocatoria1"), nome)
    End Function

    ''' <summary>
    ''' Joins the first `colunas` cells of each row with "|"; Convert.ToString turns Nothing and
    ''' DBNull into "". For example, the fixture row with 2 columns gives "10-12-2024|14:30".
    ''' </summary>
    Private Function Linhas(g As DataGridView, colunas As Integer) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", Enumerable.Range(0, colunas).Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToList()
    End Function

    ''' <summary>
    ''' CInt narrows the scalar. Besides counts, it also reads a key (see 523).
    ''' </summary>
    Private Function Conta(sql As String, ParamArray valores As Object()) As Integer
        Return CInt(Valor(BdItem.Efa, sql, valores))
    End Function

    ' Fills the notice form: date, time, number, president, secretary, room.
    Private Sub Preenche(data As String, hora As String, numero As String)
        ' The date and time go in as typed text, while the combos take the keys made by the
        ' constructor.
        Conv(Of MaskedTextBox)("txtData").Text = data
        Conv(Of MaskedTextBox)("txtHora").Text = hora
        Conv(Of TextBox)("txtNumAta").Text = numero
        Conv(Of ComboBox)("cmbPresidente").SelectedValue = Profs(0)
        Conv(Of ComboBox)("cmbSecretario").SelectedValue = Profs(1)
        Conv(Of ComboBox)("cmbSala").SelectedValue = IdSala
    End Sub

    ' Adds an agenda item with the text, as typed in the new row.
    Private Sub NovoPonto(texto As String)
        ' btNovoTrabalho appends a row, and the text goes into cell 0 of that last row.
        Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "btNovoTrabalho")
        Dim g = Conv(Of DataGridView)("DGOrdemTrabalhos")
        g.Rows(g.Rows.Count - 1).Cells(0).Value = texto
    End Sub

    ' Clicks a report button of the print bar; returns the downloaded file's text (Latin-1), deleted first.
    Private Function Imprime(botao As String, ficheiro As String, Optional dialogo As Action(Of SWF.Form) = Nothing) As String
        ' Deleting first ensures the file read below was written by this click. If nothing is
        ' written, ReadAllBytes throws instead of reading an older report.
        File.Delete(Download(ficheiro))
        ' The answer must be set up before the click, because the dialog is modal and PerformClick
        ' returns only after it closes.
        If dialogo IsNot Nothing Then Responde(dialogo)
        ' Several print-bar buttons share the name btEFA01, so the report is chosen by the
        ' button's text.
        CType(Menu, SWF.Control).Controls.Find("btEFA01", True).OfType(Of Button).Single(Function(b) b.Text = botao).PerformClick()
        SWF.Application.DoEvents()
        ' Code page 28591 maps each byte to one character, so any file decodes and plain text
        ' inside a PDF can be found with Contains.
        Return Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(Download(ficheiro)))
    End Function

    <Fact>
    Public Sub ListaEAbreAReuniao()
        Using Abre()
            Assert.Equal({"10-12-2024|14:30"}, Linhas(Lista, 2))
            ' Clicking column 0 of row 0 loads the meeting into the notice form and sets the
            ' reporting key checked next.
            ClicaCelula(Lista, 0, 0)
            Assert.Equal(IdActa, ReportHelper.Reporting_PK_EquipaPedagogicaActa)
            Assert.Equal({"10-12-2024", "14:30", "3", "Texto da acta"}, {Conv(Of MaskedTextBox)("txtData").Text, Conv(Of MaskedTextBox)("txtHora").Text,
                         Conv(Of TextBox)("txtNumAta").Text, Conv(Of TextBox)("TxtTextoActa").Text})
            Assert.Equal({Profs(0), Profs(1), IdSala}, {CInt(Conv(Of ComboBox)("cmbPresidente").SelectedValue), CInt(Conv(Of ComboBox)("cmbSecretario").SelectedValue), CInt(Conv(Of ComboBox)("cmbSala").SelectedValue)})
            Assert.Equal({"Psicologia|Marta"}, Linhas(Conv(Of DataGridView)("DGOutrosElemtosActa"), 2))
            Assert.Equal({"Avaliação intercalar"}, Linhas(Conv(Of DataGridView)("DGOrdemTrabalhos"), 1))
        End Using
    End Sub

    ' A new notice with a member and an agenda item, then edited, then closed (read-only when opened again).
    <Fact>
    Public Sub CriaEditaEEncerra()
        Using Abre()
            ' The listing's BtNovo starts an empty notice, while Convocatoria1's BtNovo (515) adds
            ' an other-member row, filled next as row 0.
            Clica(Acha(Of SWF.Control)(Menu, "ListagemActas3"), "BtNovo")
            Preenche("15-01-2025", "10:00", "4")
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtNovo")
            Dim el = Conv(Of DataGridView)("DGOutrosElemtosActa")
            el.Rows(0).Cells(0).Value = "Inglês"
            el.Rows(0).Cells(1).Value = "Joana"
            NovoPonto("Ponto um")
            Conv(Of TextBox)("TxtTextoActa").Text = "Primeiro texto"
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtGravar")

            ' The date 2025-01-15 occurs only for this new notice of this class, so Conta reads
            ' its key.
            Dim nova = Conta("SELECT Pk_EquipaPedagogicaActas FROM EquipaPedagogicaActas WHERE Fk_Turma = @p0 AND Data = '2025-01-15'", IdTurma)
            ' CONCAT_WS joins the columns with '|'. The final 0 shows ActaBloqueada unset after
            ' this first save.
            Assert.Equal("10:00|4|" & Profs(0) & "|" & Profs(1) & "|" & IdSala & "|Primeiro texto|0", Valor(BdItem.Efa, "SELECT CONCAT_WS('|', Hora, NumAta, Fk_Presidente, Fk_Secretario, Fk_Sala, Acta, ActaBloqueada) FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", nova))
            Assert.Equal("Inglês|Joana", Valor(BdItem.Efa, "SELECT CONCAT(Disciplina, '|', Professor) FROM EquipaPedagogicaActasOutrosElementos WHERE Fk_EquipaPedagogicaActas = @p0", nova))
            ' The new notice is listed after the fixture, so it is row 1 in the clicks below.
            Assert.Equal({"10-12-2024|14:30", "15-01-2025|10:00"}, Linhas(Lista, 2))

            ClicaCelula(Lista, 0, 1)
            Assert.Equal({"Ponto um"}, Linhas(Conv(Of DataGridView)("DGOrdemTrabalhos"), 1))
            NovoPonto("Ponto dois")
            Conv(Of TextBox)("TxtTextoActa").Text = "Texto editado"
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtGravar")
            Assert.Equal("Texto editado", Valor(BdItem.Efa, "SELECT Acta FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", nova))
            Assert.Equal("Ponto um|Ponto dois", Valor(BdItem.Efa, "SELECT GROUP_CONCAT(OrdemTrabalhos ORDER BY Pk_EquipaPedagogicaActasOrdemTrabalhos SEPARATOR '|') FROM EquipaPedagogicaActasOrdemTrabalhos WHERE Fk_EquipaPedagogicaActas = @p0", nova))

            ' The notice is reopened before ticking, so the check box belongs to the loaded notice
            ' and the save updates it.
            ClicaCelula(Lista, 0, 1)
            Conv(Of CheckBox)("ckbEncerrada").Checked = True
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtGravar")
            Assert.True(Valor(BdItem.Efa, "SELECT ActaBloqueada FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", nova))
            ClicaCelula(Lista, 0, 1)
            Assert.False(Conv(Of MaskedTextBox)("txtData").Enabled)
            Assert.False(Conv(Of Button)("BtGravar").Enabled)
            Assert.True(Conv(Of TextBox)("TxtTextoActa").ReadOnly)
            ' Even when the notice is closed, the president combo still holds the class's two
            ' teachers.
            Assert.Equal(2, CType(Conv(Of ComboBox)("cmbPresidente").DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    ' The input checks of "G", and removing a member of a saved notice.
    <Fact>
    Public Sub ValidacoesEApagarElemento()
        Using Abre()
            Clica(Acha(Of SWF.Control)(Menu, "ListagemActas3"), "BtNovo")
            ' An empty date and a non-numeric number, with no time, president, secretary or agenda
            ' item, should trigger every check at once.
            Conv(Of MaskedTextBox)("txtData").Text = ""
            Conv(Of TextBox)("txtNumAta").Text = "x"
            Dim vistos = Responde(Sub(f) Clica(f, "BtFechar"))
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtGravar")
            ' The messages may arrive in one box or several, so all the texts seen are joined
            ' before searching.
            Dim texto = String.Join(vbLf, vistos)
            For Each m In {"Data inválida.", "Numero de ata inválido.", "Hora inválida.", "Presidente inválido.", "Secretário inválido.", "Não indicou nenhuma Ordem de Trabalhos."}
                Assert.Contains(m, texto)
            Next

            Preenche("20-01-2025", "09:00", "5")
            ' A whitespace-only item counts as no item. The notice is refused, so only the fixture
            ' meeting remains (count 1).
            NovoPonto("  ")
            vistos = Responde(Sub(f) Clica(f, "BtFechar"))
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtGravar")
            Assert.Contains("Não indicou nenhuma Ordem de Trabalhos.", vistos)
            Assert.Equal(1, Conta("SELECT COUNT(*) FROM EquipaPedagogicaActas WHERE Fk_Turma = @p0", IdTurma))

            ' "X" twice: the second removes the row that became current, in the grid and in the database
            Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActasOutrosElementos (Fk_EquipaPedagogicaActas, Disciplina, Professor) VALUES (@p0, 'Inglês', 'Pedro')", IdActa)
            ' A second agenda item, so the removal loop below has two rows to delete.
            Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActasOrdemTrabalhos (Fk_EquipaPedagogicaActas, OrdemTrabalhos) VALUES (@p0, 'Outro ponto')", IdActa)
            ClicaCelula(Lista, 0, 0)
            ' Selects the first member row of the fixture before pressing BtApagar.
            ClicaCelula(Conv(Of DataGridView)("DGOutrosElemtosActa"), 0, 0)
            vistos = Responde(Sub(f) Clica(f, "BtSim"))
            ' ClicaOndeSeVe throws if another control covers the button's centre, then clicks it.
            ClicaOndeSeVe(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtApagar")
            Assert.Contains("Apagar o Elemento seleccionado?", vistos)
            Responde(Sub(f) Clica(f, "BtSim"))
            ClicaOndeSeVe(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "BtApagar")
            Assert.Equal(0, Conta("SELECT COUNT(*) FROM EquipaPedagogicaActasOutrosElementos WHERE Fk_EquipaPedagogicaActas = @p0", IdActa))
            Assert.Empty(Linhas(Conv(Of DataGridView)("DGOutrosElemtosActa"), 1))
            ClicaCelula(Conv(Of DataGridView)("DGOrdemTrabalhos"), 0, 0)
            ' Two agenda items, each deletion confirmed by its own Responde set up before the
            ' click.
            For i = 1 To 2
                Responde(Sub(f) Clica(f, "BtSim"))
                ClicaOndeSeVe(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "btApagarTrabalho")
            Next
            Assert.Equal(0, Conta("SELECT COUNT(*) FROM EquipaPedagogicaActasOrdemTrabalhos WHERE Fk_EquipaPedagogicaActas = @p0", IdActa))
        End Using
    End Sub

    <Fact>
    Public Sub ApagaAReuniao()
        Using Abre()
            ClicaCelula(Lista, 0, 0)
            Dim vistos = Responde(Sub(f) Clica(f, "BtSim"))
            Clica(Acha(Of SWF.Control)(Menu, "ListagemActas3"), "BtApagar")
            Assert.Contains("Apagar a convocatória selecionada?", vistos)
            ' Three counts summed into one value: it is 0 only when the meeting and all its child
            ' rows are gone.
            Assert.Equal(0, Conta("SELECT (SELECT COUNT(*) FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0) + (SELECT COUNT(*) FROM EquipaPedagogicaActasOrdemTrabalhos WHERE Fk_EquipaPedagogicaActas = @p0) + (SELECT COUNT(*) FROM EquipaPedagogicaActasOutrosElementos WHERE Fk_EquipaPedagogicaActas = @p0)", IdActa))
            Assert.Empty(Linhas(Lista, 1))
            ' After deleting, the notice form is emptied as well.
            Assert.Equal("", Conv(Of TextBox)("TxtTextoActa").Text)
        End Using
    End Sub

    ' Picks a file in the native open dialog as a person would: types its path and clicks Open.
    Private Shared Sub EscolheFicheiro(janela As SWF.Form, caminho As String)
        Dim lista = Todos(janela)
        ' The editable combo is the dialog's file-name box. The button is matched by its text with
        ' "&" removed, so this relies on an English "Open" label.
        lista.OfType(Of SWF.ComboBox).First(Function(c) c.DropDownStyle = SWF.ComboBoxStyle.DropDown).Text = caminho
        lista.OfType(Of SWF.Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' Depth-first order, with each control listed before its children.
    ''' </summary>
    Private Shared Function Todos(c As SWF.Control) As List(Of SWF.Control)
        Dim l As New List(Of SWF.Control)
        For Each f As SWF.Control In c.Controls
            l.Add(f) : l.AddRange(Todos(f))
        Next
        Return l
    End Function

    ' Uploads an attachment (column "A."), downloads it (double-click), removes it (menu "Apagar"); then the checks.
    <Fact>
    Public Sub AnexoCarregaDescarregaApaga()
        Dim caminho = Path.Combine(Path.GetTempPath(), "anexo" & Sufixo & ".txt")
        File.WriteAllText(caminho, "Conteúdo do anexo " & Sufixo)
        Using Abre()
            ' Set up before clicking column 2 of row 0, which opens the native file dialog.
            Responde(Sub(f) EscolheFicheiro(f, caminho))
            ClicaCelula(Lista, 2, 0)
            Assert.Equal("anexo" & Sufixo & ".txt", Valor(BdItem.Efa, "SELECT NomeFicheiroAnexo FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", IdActa))
            ' The stored attachment must match the file byte for byte.
            Assert.Equal(File.ReadAllBytes(caminho), CType(Valor(BdItem.Efa, "SELECT Anexo FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", IdActa), Byte()))

            ' The native grid is the first child of the Gizmox grid. The double-click is raised on
            ' it directly through reflection.
            Dim nativa = DirectCast(CType(Lista, SWF.Control).Controls(0), SWF.DataGridView)
            ' Removes a download left over from an earlier run, so the read below proves this
            ' double-click wrote it.
            File.Delete(Download("anexo" & Sufixo & ".txt"))
            ClicaCelula(Lista, 0, 0)
            Invoca(nativa, "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(0, 0))
            Assert.Equal("Conteúdo do anexo " & Sufixo, File.ReadAllText(Download("anexo" & Sufixo & ".txt")))

            Dim apaga = Sub()
                            ' OnPopup runs first, as when a person opens the menu, before item 0
                            ' is clicked.
                            Invoca(Lista.ContextMenu, "OnPopup", EventArgs.Empty)
                            Lista.ContextMenu.MenuItems(0).PerformClick()
                        End Sub
            Dim vistos = Responde(Sub(f) Clica(f, "BtSim"))
            apaga()
            Assert.Contains("Deseja eliminar o anexo da convocatória: 10-12-2024 - 14:30?", vistos)
            ' MySQL's CONCAT returns NULL if any part is NULL, so "|1" means the name is now an
            ' empty string and Anexo is NULL.
            Assert.Equal("|1", Valor(BdItem.Efa, "SELECT CONCAT(NomeFicheiroAnexo, '|', Anexo IS NULL) FROM EquipaPedagogicaActas WHERE Pk_EquipaPedagogicaActas = @p0", IdActa))

            vistos = Responde(Sub(f) Clica(f, "BtFechar"))
            ' A second removal, with nothing left to remove, only shows a notice closed with
            ' BtFechar.
            apaga()
            Assert.Contains("A convocatória selecionada não tem anexo para eliminar.", vistos)
            vistos = Responde(Sub(f) Clica(f, "BtFechar"))
            Invoca(nativa, "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(0, 0))
            Assert.Contains("Não existe anexo para descarregar.", vistos)
        End Using
    End Sub

    ' "E" saves and mails the notice: the local server (run.sh) keeps one message per teacher of the class.
    <Fact>
    Public Sub EnviaConvocatoriaAosProfessores()
        ' Names the folder where the local mail server writes each received message as a file.
        Dim pasta = Environment.GetEnvironmentVariable("PASTA_CORREIO_SMTP")
        Assert.False(String.IsNullOrEmpty(pasta), "PASTA_CORREIO_SMTP: the local mail server's folder (run.sh)")
        Using Abre()
            ' as the start loads the school's settings
            Dim cfg = New InovarServices.EducacaoFormacaoAdultos.DiversosService().DaConfiguracoes()
            ' Copies the SMTP settings into the static UserHelper fields the send reads them from.
            UserHelper.EmailSMTP = cfg.ServidorSMTP : UserHelper.EmailLoginSMTP = cfg.LoginSMTP : UserHelper.EmailPasswSMTP = cfg.PasswordSMTP
            UserHelper.EmailEnableSSL = cfg.SSL : UserHelper.EmailPorta = cfg.Porta
            ClicaCelula(Lista, 0, 0)
            ' a notice that fails a check is not sent. Every window is answered once while "E" runs; a timer
            ' does not tick again inside its own tick, so a second one answers the windows opened from there.
            Conv(Of MaskedTextBox)("txtHora").Text = ""
            ' Forms already open are listed as handled, and each new form is added once, so no
            ' window is answered twice.
            Dim recusa As New List(Of String), atendidas = SWF.Application.OpenForms.Cast(Of SWF.Form).ToList()
            Dim atende = {New SWF.Timer With {.Interval = 100}, New SWF.Timer With {.Interval = 100}}
            For Each t In atende
                AddHandler t.Tick, Sub()
                                       For Each f In SWF.Application.OpenForms.Cast(Of SWF.Form).Except(atendidas).Where(Function(x) x.Visible).ToList()
                                           atendidas.Add(f)
                                           recusa.AddRange(Textos(f))
                                           Clica(f, If(f.Controls.Find("BtSim", True).Any(), "BtSim", "BtFechar"))
                                       Next
                                   End Sub
                t.Start()
            Next
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "btnSend")
            ' Both timers are stopped so they do not answer the windows of the second send below.
            For Each t In atende : t.Stop() : Next
            Assert.Contains("Hora inválida.", String.Join(vbLf, recusa))
            Assert.DoesNotContain("Email enviado com sucesso.", recusa)
            Conv(Of MaskedTextBox)("txtHora").Text = "14:30"
            Dim resultado As List(Of String) = Nothing
            ' Nested watchers. The confirmation's handler starts a second Responde before pressing
            ' BtSim, so the success box opened by the send is closed and its texts fill
            ' `resultado`, which is assigned inside the tick and read after Clica returns.
            Dim vistos = Responde(Sub(f)
                                      resultado = Responde(Sub(g) Clica(g, "BtFechar"))
                                      Clica(f, "BtSim")
                                  End Sub)
            Clica(Acha(Of SWF.Control)(Menu, "Convocatoria1"), "btnSend")
            Assert.Contains("Deseja enviar a convocatória por email a todos os professores da turma?", vistos)
            Assert.Contains("Email enviado com sucesso.", resultado)
            For Each n In {"Ana", "Rui"}
                ' Each message file is kept only when its recipient header holds this teacher's
                ' address. Assert.Single then requires exactly one message per teacher.
                Dim msgs = Directory.GetFiles(pasta).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains("X-Rcpt-Args: <" & Endereco(n) & ">")).ToList()
                Assert.Single(msgs)
                ' The body starts after the first blank line. Convert.FromBase64String ignores the
                ' leading line feeds, and the bytes are read as UTF-8.
                Dim corpo = Encoding.UTF8.GetString(Convert.FromBase64String(msgs(0).Substring(msgs(0).IndexOf(vbLf & vbLf))))
                For Each s In {"Atas " & Sufixo, "10-12-2024", "14:30", "S" & Sufixo, "1. Avaliação intercalar"}
                    Assert.Contains(s, corpo)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub EFA17Convocatoria()
        Using Abre()
            ClicaCelula(Lista, 0, 0)
            ' The EFA17 report of the selected meeting, read with the Latin-1 decoding of Imprime.
            Dim pdf = Imprime("EFA17", "convocatoria.pdf")
            For Each s In {"10-12-2024", "14:30", "S" & Sufixo, "Atas " & Sufixo, "Avaliação intercalar"}
                Assert.Contains(s, pdf)
            Next
        End Using
    End Sub

    ' EFA18 as PDF and as Word (a zip holding the .doc), with the class's teachers ticked.
    <Fact>
    Public Sub EFA18ActaPdfEWord()
        Using Abre()
            ClicaCelula(Lista, 0, 0)
            ' Builds the dialog handler for one format radio button; cbxAll ticks every teacher
            ' before saving.
            Dim opcoes = Function(formato As String) Sub(f As SWF.Form)
                                                          Acha(Of CheckBox)(f, "cbxAll").Checked = True
                                                          Acha(Of RadioButton)(f, formato).Checked = True
                                                          Clica(f, "btnSave")
                                                      End Sub
            Dim pdf = Imprime("EFA18", "EFA18.pdf", opcoes("rbtPDF"))
            Assert.StartsWith("%PDF", pdf)
            Imprime("EFA18", "EFA18.zip", opcoes("rbtDoc"))
            Dim pasta = Path.Combine(Path.GetTempPath(), "efa18" & Sufixo)
            ' Extracted to a folder named with the suffix; the page inside is RTF despite its .doc
            ' extension.
            Zip.DeCompress(Download("EFA18.zip"), pasta)
            Dim doc = File.ReadAllText(Path.Combine(pasta, "pag_1.doc"))
            Assert.StartsWith("{\rtf1", doc)
            For Each texto In {pdf, doc}
                ' The same strings are checked in both outputs, including the meeting's time
                ' written out in Portuguese words.
                For Each s In {"Atas " & Sufixo, "Ana " & Sufixo, "Rui " & Sufixo, "Marta", "catorze horas e trinta minutos", "Texto da acta"}
                    Assert.Contains(s, texto)
                Next
            Next
        End Using
    End Sub

End Class
