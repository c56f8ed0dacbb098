Imports System.IO
Imports System.Text
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Cursos/Turmas > Currículos and its reports on a class each test inserts: path 11 ("S3 - Dupla
' Certificação", course 341001), area "Área <s>" with unit "UC<s>" (50 h) and UFCD "U<s>" (25 h) taught by "Prof <s>".
Public Class CurriculosTests
    Implements IDisposable

    ''' <summary>
    ''' The first six hex digits of a fresh GUID ("N" format has no hyphens) go into every name the
    ''' fixture and tests insert, so lookups by name match only this test's rows.
    ''' </summary>
    Private ReadOnly Suf As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Keys of the fixture rows, as Exec returns them, used in the tests' SQL checks and in
    ''' selecting values in combo boxes.
    ''' </summary>
    Private ReadOnly IdTurma, IdProf, IdArea, IdModTurma, IdUfcd, IdUfcdTurma As Integer
    ''' <summary>
    ''' One tab per test instance, used by Abre, G, Clique, Area and every toolbar click.
    ''' </summary>
    Private ReadOnly Menu As New MenuCurriculosNew

    ''' <summary>
    ''' Timers whose dialog never appeared are stopped first, so no later tick can set Erro after it
    ''' is checked. A failure caught inside any dialog action then fails the test here, even when
    ''' the test's own asserts passed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t In Pendentes : t.Stop() : Next
        Assert.Null(Erro)
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this fixture is inserted before every test.
    ''' The inserts run in dependency order: each later row takes a key returned by an earlier one
    ''' (module under area, module and UFCD links under the class, teacher period under the UFCD
    ''' link).
    ''' </summary>
    Public Sub New()
        IdProf = Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NumeroContribuinte) VALUES (@p0, '123456789')", "Prof " & Suf)
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim, Fk_Curso, CodigoReferenciaUFCD, Financiamento, Fk_Escola) " &
                       "VALUES (@p0, 'Técnico/a Comercial', '2025-01-06', '2025-12-19', 11, 341001, 1, 1)", "Cur " & Suf)
        IdArea = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Área " & Suf)
        Dim m = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, @p1, @p2, 50)", IdArea, "Unidade " & Suf, "UC" & Suf)
        IdModTurma = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m, IdTurma)
        IdUfcd = Exec(BdItem.Misi, "INSERT INTO Cursos_Ufcd (CodigoUFCD, Ufcd, Horas) VALUES (@p0, @p1, 25)", "U" & Suf, "UFCD " & Suf)
        ' The UFCD key from the Misi database is what goes into Fk_Modulo of the link row, and the
        ' teacher period below hangs off that link's key.
        IdUfcdTurma = Exec(BdItem.Efa, "INSERT INTO ModuloUfcdTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", IdUfcd, IdTurma)
        Exec(BdItem.Efa, "INSERT INTO ProfessorUfcd (Fk_ModuloUfcdTurma, Fk_Professor, Inicio, Fim, Activo) VALUES (@p0, @p1, '2025-01-06', '2025-12-19', 1)", IdUfcdTurma, IdProf)
    End Sub

    ' The tab as MenuTurmas fills it, for an administrator.
    Private Function Abre(Optional inovar As Boolean = False) As SWF.Form
        ' The role flags are shared state that outlives a test (ApagaModuloComAlunos changes one
        ' mid-test), so all four are set on every opening rather than only the one that differs.
        UserHelper.TipoUtilizadorProgramaAdministrador = True
        UserHelper.TipoUtilizadorProgramaCoordenadorEFA = False
        UserHelper.TipoUtilizadorProgramaServicos = False
        UserHelper.TipoUtilizadorProgramaInovar = inovar
        ' The tab is put in a window before PopulateForm fills it; the caller's Using disposes
        ' that window at the end of the test.
        Dim janela = Mostra(Menu)
        Menu.PopulateForm()
        SWF.Application.DoEvents()
        Return janela
    End Function

    ''' <summary>
    ''' Grids are looked up by name inside the tab unless a dialog form is passed, as the dialog
    ''' actions do.
    ''' </summary>
    Private Function G(nome As String, Optional dentro As SWF.Control = Nothing) As DataGridView
        Return Acha(Of DataGridView)(If(dentro, Menu), nome)
    End Function

    ''' <summary>
    ''' Each row becomes the listed cells joined by "|", with Nothing turned into "" by
    ''' Convert.ToString; for example cells "Formação Tecnológica", 25 and Nothing give "Formação
    ''' Tecnológica|25|".
    ''' </summary>
    Private Function Linhas(g As DataGridView, ParamArray colunas As Integer()) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", colunas.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToList()
    End Function

    ' A person's click on the row whose column col shows texto (scrolled into view first).
    Private Function Clique(g As DataGridView, col As Integer, texto As String) As Integer
        ' IndexOf takes the first row with that exact text, and the assert message names the
        ' missing text when there is none.
        Dim i = Linhas(g, col).IndexOf(texto)
        Assert.True(i >= 0, texto)
        ' The wrapper grid's first child is cast to the native WinForms grid so its scroll
        ' position can be set.
        DirectCast(CType(g, SWF.Control).Controls(0), SWF.DataGridView).FirstDisplayedScrollingRowIndex = i
        ClicaCelula(g, col, i)
        Return i
    End Function

    ' Selects the test's class and then the area.
    Private Sub Area(nome As String)
        ' The class has to be selected first, because the area grid lists only the selected
        ' class's areas.
        Clique(G("DGPercursos"), 3, "Cur " & Suf)
        Clique(G("DGAreasPorCurso"), 0, nome)
    End Sub

    ' As Apoio.Responde, with a failure inside the dialog kept for the test (it would end the dialog's modal loop unseen)
    ' and the timers of dialogs that never came stopped when the test ends.
    Private Erro As Exception
    ''' <summary>
    ''' Timers armed by R that have not yet found their dialog; each removes itself when it does,
    ''' and Dispose stops whatever is left.
    ''' </summary>
    Private ReadOnly Pendentes As New List(Of SWF.Timer)

    ''' <summary>
    ''' The forms open now are snapshotted, so only a form that appears later counts. Every 100 ms
    ''' the timer looks for the newest visible form outside the snapshot that is not a "Download"
    ''' window; the first one found stops the polling, has its texts added to the returned list and
    ''' is handed to accao. R must be armed before the click that opens the dialog. The list stays
    ''' empty until then, so read it only after that click returns. Calls nested inside accao arm
    ''' timers for dialogs opened from within a dialog.
    ''' </summary>
    Private Function R(accao As Action(Of SWF.Form)) As List(Of String)
        Dim vistos As New List(Of String)
        Dim abertas = SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
        Dim t As New SWF.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim nova = SWF.Application.OpenForms.Cast(Of SWF.Form)().LastOrDefault(Function(f) Not abertas.Contains(f) AndAlso f.Visible AndAlso f.Text <> "Download")
                               If nova Is Nothing Then Return
                               t.Stop()
                               Pendentes.Remove(t)
                               vistos.AddRange(Textos(nova))
                               Try
                                   accao(nova)
                               Catch ex As Exception
                                   ' Only the first failure is kept; closing the dialog lets its
                                   ' modal loop return so the test can go on to Dispose.
                                   If Erro Is Nothing Then Erro = ex
                                   nova.Close()
                               End Try
                           End Sub
        Pendentes.Add(t)
        t.Start()
        Return vistos
    End Function

    ''' <summary>
    ''' Serves both COUNT(*) checks and single-key lookups; the first column of the query's result
    ''' is converted with CInt.
    ''' </summary>
    Private Function Conta(bd As BdItem, sql As String, ParamArray v As Object()) As Integer
        Return CInt(Valor(bd, sql, v))
    End Function

    ' Answers the next message box with its close button; returns its texts.
    Private Function Aviso() As List(Of String)
        ' BtFechar is the close button of the message box; the returned list fills only when that
        ' box appears.
        Return R(Sub(m) Clica(m, "BtFechar"))
    End Function

    ' Answers the next yes/no box with Sim and the message box it may lead to; returns that message's texts.
    Private Function Sim(Optional aviso As Boolean = True) As List(Of String)
        ' The Aviso inside is armed before BtSim is clicked, because the message that Sim may lead
        ' to opens during that click. The question's own texts are not returned, only the
        ' message's. With aviso False only the question is answered.
        Dim vistos As New List(Of String)
        R(Sub(q)
              Dim v = If(aviso, Me.Aviso(), New List(Of String))
              Clica(q, "BtSim")
              vistos.AddRange(v)
          End Sub)
        Return vistos
    End Function

    ''' <summary>
    ''' Joined text lets Assert.Contains check a substring, where a list check needs an exact
    ''' element; several messages in one box (as in VerificacoesDaNovaTurma) are matched this way.
    ''' </summary>
    Private Function Texto(vistos As List(Of String)) As String
        Return String.Join(" ", vistos)
    End Function

    ' A student of the class (IdentAluno, Matricula); returns the student's key.
    Private Function Matricula(Optional turma As Integer = 0) As Integer
        ' Process number 4321 is the value the report checks look for next to the student's name.
        Dim a = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, 4321)", "Aluno " & Suf)
        ' A turma of 0 means the fixture class.
        Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao) VALUES (@p0, @p1, '2025-01-06', 1)", a, If(turma = 0, IdTurma, turma))
        Return a
    End Function

    Private Function NovaTurma(curso As Integer, nome As String, Optional codigo As Integer = 0) As Integer
        ' The name gets " " & Suf appended, so tests click the row "nome " & Suf; codigo 0 is
        ' stored as the class's course code when none is given.
        Return Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim, Fk_Curso, CodigoReferenciaUFCD, Fk_Escola) VALUES (@p0, '', '2025-01-06', '2025-12-19', @p1, @p2, 1)", nome & " " & Suf, curso, codigo)
    End Function

    ' Fills the new-class dialog (path, dates, name, school).
    Private Sub Percurso(f As SWF.Form, curso As Integer, nome As String, Optional inicio As String = "01-09-2025", Optional fim As String = "30-06-2026")
        ' Dates are typed as dd-MM-yyyy; the checks later find "01-09-2025" stored as
        ' '2025-09-01'.
        Acha(Of ComboBox)(f, "cmbPercurso").SelectedValue = curso
        Acha(Of MaskedTextBox)(f, "txtDataInicio").Text = inicio
        Acha(Of MaskedTextBox)(f, "txtDataFim").Text = fim
        Acha(Of TextBox)(f, "txtNomeTurma").Text = nome
        Acha(Of ComboBox)(f, "cmbEscola").SelectedValue = 1
    End Sub

    Private Sub Enter(caixa As TextBox)
        ' The Enter key-down goes to the wrapped text box's first child, which is what makes the
        ' code boxes run their lookup; DoEvents lets the resulting work finish before the caller
        ' reads labels or text.
        Invoca(CType(caixa, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
        SWF.Application.DoEvents()
    End Sub

    Private Sub DuploClique(g As DataGridView, col As Integer, linha As Integer)
        ' The cell is clicked first so the current row is the one double-clicked, then the native
        ' grid's protected OnCellDoubleClick is raised.
        ClicaCelula(g, col, linha)
        Invoca(CType(g, SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(col, linha))
        SWF.Application.DoEvents()
    End Sub

    <Fact>
    Public Sub TurmaAreasEUnidades()
        Using Abre()
            Dim t = G("DGPercursos")
            Dim i = Clique(t, 3, "Cur " & Suf)
            ' Clicking the row also sets the report helper's class key, checked on the next line.
            Assert.Equal("S3 - Dupla Certificação - Técnico/a Comercial|True||Cur " & Suf & "|06-01-2025|19-12-2025|False", Linhas(t, 0, 1, 2, 3, 4, 5, 6)(i))
            Assert.Equal(IdTurma, ReportHelper.Reporting_FK_Turma_Sumarios)
            ' Column 2 holds the area's key and is empty on the UFCD area; column 1 shows 50 from
            ' the fixture module and 25 from the fixture UFCD.
            Assert.Equal({"Área " & Suf & "|50|" & IdArea, "Formação Tecnológica|25|"}, Linhas(G("DGAreasPorCurso"), 0, 1, 2))
            Clique(G("DGAreasPorCurso"), 0, "Área " & Suf)
            Assert.Equal({"UC" & Suf & "|Unidade " & Suf & "||50"}, Linhas(G("DGUnidadesPorArea"), 0, 1, 2, 4))
            Clique(G("DGAreasPorCurso"), 0, "Formação Tecnológica")
            Assert.Equal({"U" & Suf & "|UFCD " & Suf & "|Prof " & Suf & "|25"}, Linhas(G("DGUnidadesPorArea"), 0, 1, 2, 4))
        End Using
    End Sub

    ' S3 - Tipo A (path 6) asks for its 2 optional units; B1 (path 1) has none and is saved at once.
    <Fact>
    Public Sub CriaTurmaComESemUnidadesOpcionais()
        Using Abre()
            Dim poucas As List(Of String) = Nothing
            ' Armed before btNovo opens the new-class dialog; the optional-units dialog is armed
            ' inside it before btnGuardar opens that one.
            R(Sub(f)
                         Percurso(f, 6, "Nova A " & Suf)
                         R(Sub(o)
                                      Dim l = Acha(Of CheckedListBox)(o, "clbUnidadesOpcionais")
                                      l.SetItemChecked(0, True)
                                      ' With one unit checked the save is refused, so the warning
                                      ' is armed before the first btnGuardar and a second unit is
                                      ' checked before the next one.
                                      poucas = Aviso()
                                      Clica(o, "btnGuardar")
                                      l.SetItemChecked(2, True)
                                      Clica(o, "btnGuardar")
                                  End Sub)
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btNovo")
            Assert.Contains("Tem que seleccionar pelo menos 2 unidades opcionais.", poucas)
            Dim a = Conta(BdItem.Efa, "SELECT Pk_Turma FROM Turma WHERE Nome = @p0 AND Fk_Curso = 6 AND Inicio = '2025-09-01' AND Fim = '2026-06-30'", "Nova A " & Suf)
            ' Module keys 0 to 39 are probed one by one, so the check catches both missing links
            ' and unexpected ones in that range.
            Assert.Equal({20, 21, 23, 24, 25, 26, 27, 28, 29, 30}, Enumerable.Range(0, 40).Where(Function(m) Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Fk_Turma = @p0 AND Fk_Modulo = @p1", a, m) = 1))

            R(Sub(f)
                         Percurso(f, 1, "Nova B " & Suf)
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btNovo")
            Dim b = Conta(BdItem.Efa, "SELECT Pk_Turma FROM Turma WHERE Nome = @p0 AND Fk_Curso = 1", "Nova B " & Suf)
            Assert.Equal(5, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Fk_Turma = @p0", b))
            Assert.Contains("Nova B " & Suf, Linhas(G("DGPercursos"), 3))
        End Using
    End Sub

    ' A professional path with a course code: several levels of 341001 let the user pick one; its UFCD come with the class.
    <Fact>
    Public Sub CriaTurmaProfissionalComCodigo()
        Using Abre()
            R(Sub(f)
                         Percurso(f, 11, "Nova P " & Suf)
                         Dim c = Acha(Of TextBox)(f, "txtCodigoCurso")
                         c.Text = "341001"
                         ' Several levels match 341001, so a results dialog opens on Enter; it is
                         ' armed first and its first row is double-clicked, which leads to Nivel 4
                         ' in the check below.
                         R(Sub(j) DuploClique(G("DGResultadosPesquisa", j), 0, 0))
                         Enter(c)
                         Assert.Equal("Técnico/a Comercial", Acha(Of Label)(f, "lblNomeCursoProf").Text)
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btNovo")
            Dim t = Conta(BdItem.Efa, "SELECT Pk_Turma FROM Turma WHERE Nome = @p0 AND CodigoReferenciaUFCD = 341001 AND Nivel = 4 AND Designacao = 'Técnico/a Comercial'", "Nova P " & Suf)
            ' The class gets UFCD links and module links from the one save: 4 and 3 rows.
            Assert.Equal(4, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Fk_Turma = @p0", t))
            Assert.Equal(3, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Fk_Turma = @p0", t))
        End Using
    End Sub

    <Fact>
    Public Sub VerificacoesDaNovaTurma()
        Using Abre()
            Dim vistos As New List(Of List(Of String))
            ' Each warning is armed just before the btnGuardar it answers, so vistos(n) holds the
            ' nth refusal in order.
            R(Sub(f)
                         vistos.Add(Aviso())
                         Clica(f, "btnGuardar")
                         ' Empty start date and name plus no school give three errors in a single
                         ' message box.
                         Percurso(f, 3, "", "", "01-01-2025")
                         Acha(Of ComboBox)(f, "cmbEscola").SelectedIndex = -1
                         vistos.Add(Aviso())
                         Clica(f, "btnGuardar")
                         ' An end date before the start date is refused on its own.
                         Percurso(f, 3, "X " & Suf, "01-09-2025", "01-01-2025")
                         vistos.Add(Aviso())
                         Clica(f, "btnGuardar")
                         ' A professional path with no course code yet is refused.
                         Percurso(f, 11, "X " & Suf)
                         vistos.Add(Aviso())
                         Clica(f, "btnGuardar")
                         Dim c = Acha(Of TextBox)(f, "txtCodigoCurso")
                         c.Text = "999999"
                         vistos.Add(Aviso())
                         Enter(c)
                         ' The code box's text after the failed lookup is kept as a one-item list;
                         ' the check below expects it emptied.
                         vistos.Add({c.Text}.ToList())
                         f.Close()
                     End Sub)
            Clica(Menu, "btNovo")
            Assert.Contains("Não escolheu o percurso.", Texto(vistos(0)))
            For Each m In {"Data de inicio inválida.", "Nome da turma inválido.", "Tem que escolher uma escola."}
                Assert.Contains(m, Texto(vistos(1)))
            Next
            Assert.Contains("Data de fim anterior à data de início.", Texto(vistos(2)))
            Assert.Contains("Tem que escolher um curso.", Texto(vistos(3)))
            Assert.Contains("Não existe este código de curso.", Texto(vistos(4)))
            Assert.Equal({""}, vistos(5))
            ' None of the refused attempts saved a class.
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM Turma WHERE Nome = @p0", "X " & Suf))
        End Using
    End Sub

    <Fact>
    Public Sub EditaTurma()
        Using Abre()
            Dim i = Clique(G("DGPercursos"), 3, "Cur " & Suf)
            ' The edit dialog is armed before the double-click below opens it; in edit mode the
            ' path combo is disabled.
            R(Sub(f)
                         Assert.False(Acha(Of ComboBox)(f, "cmbPercurso").Enabled)
                         Acha(Of TextBox)(f, "txtNomeTurma").Text = "Editada " & Suf
                         Acha(Of MaskedTextBox)(f, "txtDataFim").Text = "31-12-2025"
                         Clica(f, "btnGuardar")
                     End Sub)
            DuploClique(G("DGPercursos"), 3, i)
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM Turma WHERE Pk_Turma = @p0 AND Nome = @p1 AND Fim = '2025-12-31' AND Fk_Curso = 11 AND CodigoReferenciaUFCD = 341001", IdTurma, "Editada " & Suf))
            ' Editing keeps the fixture's single module link rather than adding the path's modules
            ' again.
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Fk_Turma = @p0", IdTurma))
            Assert.Contains("Editada " & Suf, Linhas(G("DGPercursos"), 3))
        End Using
    End Sub

    ' Refused while the class has students; deleted (with its modules) once it has none.
    <Fact>
    Public Sub ApagaTurma()
        ' A separate class with an enrolled student, so the refusal is tested without touching the
        ' fixture class.
        Dim outra = NovaTurma(1, "Com alunos")
        Matricula(outra)
        Using Abre()
            Clique(G("DGPercursos"), 3, "Com alunos " & Suf)
            ' After Sim the deletion is refused with a message, which Sim answers and returns.
            Dim vistos = Sim()
            Clica(Menu, "btApagar")
            Assert.Contains("A turma que tentou apagar tem alunos incritos.", vistos)
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM Turma WHERE Pk_Turma = @p0", outra))

            Clique(G("DGPercursos"), 3, "Cur " & Suf)
            ' Deleting an empty class shows no message after the question, so only the question is
            ' answered.
            Sim(False)
            Clica(Menu, "btApagar")
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM Turma WHERE Pk_Turma = @p0", IdTurma))
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Fk_Turma = @p0", IdTurma))
            Assert.DoesNotContain("Cur " & Suf, Linhas(G("DGPercursos"), 3))
        End Using
    End Sub

    <Fact>
    Public Sub GuardaMediador()
        Using Abre()
            ' A class must be selected before saving its mediator.
            Clique(G("DGPercursos"), 3, "Cur " & Suf)
            Dim vistos = Aviso()
            Clica(Menu, "btnGuardaDT")
            Assert.Contains("Tem que selecionar um mediador antes de o tentar guardar", vistos)
            ' The mediator combo takes the Professor key as its value.
            Acha(Of ComboBox)(Menu, "cmbDT").SelectedValue = IdProf
            vistos = Aviso()
            Clica(Menu, "btnGuardaDT")
            Assert.Contains("Mediador guardado!", vistos)
            Assert.Equal(IdProf, Conta(BdItem.Efa, "SELECT Fk_ProfessorDirectorTurma FROM Turma WHERE Pk_Turma = @p0", IdTurma))
        End Using
    End Sub

    ' A second teacher for the UFCD, from 01-02 to 30-06 (a date outside the class is refused first).
    <Fact>
    Public Sub PeriodoDoProfessorNoModulo()
        ' A second teacher with no tax number, the one given the new period.
        Dim outro = Exec(BdItem.Ident, "INSERT INTO Professor (Nome) VALUES (@p0)", "Zé " & Suf)
        Using Abre()
            Area("Formação Tecnológica")
            Dim antes As List(Of String) = Nothing, fora As List(Of String) = Nothing
            ' The teacher-period dialog is armed before the click on the unit row's column 3 below
            ' opens it.
            R(Sub(f)
                         antes = Linhas(G("DGRegistoProfessor", f), 0, 1, 2, 3)
                         ' a period opened and left does not become the one "+" saves over
                         DuploClique(G("DGRegistoProfessor", f), 0, 0)
                         Clica(f, "BTVoltarATras")
                         Clica(f, "BtNovo")
                         Acha(Of ComboBox)(f, "CmbProfessor").SelectedValue = CInt(outro)
                         Acha(Of MaskedTextBox)(f, "mskDataInicio").Text = "01-02-2025"
                         ' An end date past the class's end (19-12-2025) is refused first; the
                         ' warning is armed before that save and the date is then corrected.
                         Acha(Of MaskedTextBox)(f, "mskDataFim").Text = "31-12-2026"
                         fora = R(Sub(m) Clica(m, "BtFechar"))
                         Clica(f, "BtGravar")
                         Acha(Of MaskedTextBox)(f, "mskDataFim").Text = "30-06-2025"
                         Clica(f, "BtGravar")
                     End Sub)
            ClicaCelula(G("DGUnidadesPorArea"), 3, 0)
            Assert.Equal({"Prof " & Suf & "|06-01-2025|19-12-2025|True"}, antes)
            Assert.Contains("Data fim inválida.", Texto(fora))
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ProfessorUfcd WHERE Fk_ModuloUfcdTurma = @p0 AND Fk_Professor = @p1 AND Inicio = '2025-02-01' AND Fim = '2025-06-30' AND Activo = 1", IdUfcdTurma, outro))
            ' The new period is added alongside the first teacher's, which is not overwritten.
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ProfessorUfcd WHERE Fk_ModuloUfcdTurma = @p0 AND Fk_Professor = @p1", IdUfcdTurma, IdProf))
            ' the first teacher's period deleted with "X", above the grid
            R(Sub(f)
                         ClicaCelula(G("DGRegistoProfessor", f), 0, 0)
                         ClicaOndeSeVe(f, "BtApagar")
                         f.Close()
                     End Sub)
            ClicaCelula(G("DGUnidadesPorArea"), 3, 0)
            ' After the first teacher's period is removed, the unit row shows only the second
            ' teacher.
            Assert.Equal({"Zé " & Suf}, Linhas(G("DGUnidadesPorArea"), 2))
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ProfessorUfcd WHERE Fk_ModuloUfcdTurma = @p0 AND Fk_Professor = @p1", IdUfcdTurma, IdProf))
        End Using
    End Sub

    ' Course 341001 offers the MISI courses 341…; the area gets MISI discipline 5.
    <Fact>
    Public Sub CorrespondenciaMISI()
        ' A class on path 11 whose code has no MISI courses, used at the end for the refusal.
        Dim semCurso = NovaTurma(11, "Sem MISI", 999001)
        Using Abre()
            Dim nativa = DirectCast(CType(G("DGPercursos"), SWF.Control).Controls(0), SWF.DataGridView)
            ' Clearing the native grid's current cell leaves no class selected for btnMisi.
            nativa.CurrentCell = Nothing
            Dim vistos = Aviso()
            Clica(Menu, "btnMisi")
            Assert.Contains("Tem que selecionar uma turma!", vistos)

            Dim cursos As List(Of String) = Nothing
            Clique(G("DGPercursos"), 3, "Cur " & Suf)
            R(Sub(f)
                         Dim c = Acha(Of ComboBox)(f, "cmbCursosMISI")
                         ' The items are read from the native combo inside the wrapper and
                         ' rendered with the wrapper's GetItemText, so the list matches what the
                         ' user sees.
                         cursos = CType(c, SWF.Control).Controls.OfType(Of SWF.ComboBox).Single().Items.Cast(Of Object).Select(Function(x) c.GetItemText(x)).ToList()
                         c.SelectedValue = 341100
                         ' Column 1 of the first discipline row takes the MISI discipline code.
                         G("DGDisciplinas", f).Rows(0).Cells(1).Value = 5
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btnMisi")
            Assert.Equal({"341100 - EFA - Técnico/a Comercial", "341200 - EFA - Empregado/a Comercial"}, cursos)
            Assert.Equal(341100, Conta(BdItem.Efa, "SELECT Cod_Misi FROM Turma WHERE Pk_Turma = @p0", IdTurma))
            Assert.Equal(5, Conta(BdItem.Efa, "SELECT CodigoMisi FROM LigacaoDisciplinaCodigoMisi WHERE Fk_Turma = @p0 AND Fk_Disciplina = @p1", IdTurma, IdArea))

            Clique(G("DGPercursos"), 3, "Sem MISI " & Suf)
            ' Saving with no correspondence is refused, and the dialog is then closed by hand.
            R(Sub(f)
                         vistos = Aviso()
                         Clica(f, "btnGuardar")
                         f.Close()
                     End Sub)
            Clica(Menu, "btnMisi")
            Assert.Contains("Tem que escolher uma correspondencia!", vistos)
        End Using
    End Sub

    ' With students the module stays (also for a support user, whose password the sign-in check refuses); with summaries
    ' the service refuses; otherwise it goes and its hours leave the area.
    <Fact>
    Public Sub ApagaModulo()
        Using Abre()
            Area("Formação Tecnológica")
            ClicaCelula(G("DGUnidadesPorArea"), 0, 0)
            ' A summary on the UFCD link with discipline -1; the delete is refused while it
            ' exists, and it is removed before the second attempt.
            Dim s = Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Fk_Turma, Fk_Disciplina) VALUES (@p0, 'Profissional', '2025-03-03', '09:00', '10:00', @p1, -1)", IdUfcdTurma, IdTurma)
            Dim vistos = Sim()
            Clica(Menu, "btnApagarModulo")
            Assert.Contains("O módulo tem sumários, não pode ser apagado.", vistos)
            Exec(BdItem.Efa, "DELETE FROM Sumario WHERE Pk_Sumario = @p0", s)
            Sim(False)
            Clica(Menu, "btnApagarModulo")
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Pk_ModuloUfcdTurma = @p0", IdUfcdTurma))
            Assert.Empty(G("DGUnidadesPorArea").Rows)
            ' The second area row (Formação Tecnológica) drops from 25 hours to 0 once its only
            ' UFCD is gone.
            Assert.Equal("0", Linhas(G("DGAreasPorCurso"), 1)(1))
        End Using
    End Sub

    <Fact>
    Public Sub ApagaModuloComAlunos()
        Matricula()
        ' With the support role on, deleting a school module first asks for a password; the dialog
        ' is armed before the click below.
        Using Abre(inovar:=True)
            Area("Área " & Suf)
            ClicaCelula(G("DGUnidadesPorArea"), 0, 0)
            Dim vistos As List(Of String) = Nothing
            R(Sub(p)
                         Acha(Of TextBox)(p, "txtPassword").Text = "qualquer"
                         vistos = Aviso()
                         Clica(p, "btnOK")
                         p.Close()
                     End Sub)
            Clica(Menu, "btApagaModEscolar")
            Assert.Contains("Password inválida.", vistos)
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Pk_ModuloTurma = @p0", IdModTurma))

            ' Turned off before the next delete, so the UFCD is tried as a plain administrator and
            ' no password dialog opens.
            UserHelper.TipoUtilizadorProgramaInovar = False
            Clique(G("DGAreasPorCurso"), 0, "Formação Tecnológica")
            ClicaCelula(G("DGUnidadesPorArea"), 0, 0)
            vistos = Aviso()
            Clica(Menu, "btnApagarModulo")
            Assert.Contains("Não pode apagar o módulo pois há alunos matriculados nesta turma.", vistos)
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Pk_ModuloUfcdTurma = @p0", IdUfcdTurma))
        End Using
    End Sub

    <Fact>
    Public Sub AdicionaUFCDTurmaFM()
        ' A class on path 17 whose area name carries a trailing space, which the click below has
        ' to match exactly.
        NovaTurma(17, "FM")
        Using Abre()
            Clique(G("DGPercursos"), 3, "FM " & Suf)
            Clique(G("DGAreasPorCurso"), 0, "Formação Tecnológica ")
            Dim vistos As List(Of String) = Nothing, nome As String = Nothing
            R(Sub(f)
                         Dim c = Acha(Of TextBox)(f, "txtCodUFCD")
                         c.Text = "nada"
                         vistos = Aviso()
                         Clica(f, "btPesquisa")
                         ' Added after the click has returned, so it comes after the warning's
                         ' texts and holds the box's content after the failed search.
                         vistos.Add(c.Text)
                         c.Text = "U" & Suf
                         Enter(c)
                         ' Enter on a valid code fills the module name label before the save.
                         nome = Acha(Of Label)(f, "lblNomeModulo").Text
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btAddModulo")
            Assert.Contains("Código UFCD inválido.", vistos)
            Assert.Equal("", vistos.Last())
            Assert.Equal("UFCD " & Suf, nome)
            Assert.Equal({"U" & Suf & "|UFCD " & Suf & "|25"}, Linhas(G("DGUnidadesPorArea"), 0, 1, 4))
        End Using
    End Sub

    ' The class's course 341001 (level picked among two) brings its 4 UFCD; another code (481038) asks first.
    <Fact>
    Public Sub RecuperaModulosDoCodigo()
        Using Abre()
            Clique(G("DGPercursos"), 3, "Cur " & Suf)
            Dim vistos As New List(Of List(Of String))
            R(Sub(f)
                         Dim c = Acha(Of TextBox)(f, "txtCodigoReferencial")
                         ' Each invalid code gets its own warning, in order: empty, not numeric,
                         ' unknown.
                         For Each v In {"", "abc", "999999"}
                             c.Text = v
                             vistos.Add(Aviso())
                             Clica(f, "btnGuardar")
                         Next
                         c.Text = "341001"
                         R(Sub(j) DuploClique(G("DGResultadosPesquisa", j), 0, 0))
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btRecuperarModulos")
            Assert.Contains("Tem que preencher introduzir um código referêncial", vistos(0))
            Assert.Contains("O código referêncial tem que ser um valor numérico", vistos(1))
            Assert.Contains("Não existe este código de curso.", vistos(2))
            ' The count is 5: the fixture's one UFCD link plus 4 from 341001.
            Assert.Equal(5, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Fk_Turma = @p0", IdTurma))

            Dim pergunta As List(Of String) = Nothing
            R(Sub(f)
                         Acha(Of TextBox)(f, "txtCodigoReferencial").Text = "481038"
                         Clica(f, "btnGuardar")
                         R(Sub(q)
                                      pergunta = Textos(q)
                                      Clica(q, "BtSim")
                                  End Sub)
                         Clica(f, "btnGuardar")
                     End Sub)
            Clica(Menu, "btRecuperarModulos")
            ' The different code is only used after the question is answered with Sim.
            Assert.Contains("O código introduzido é diferente do código original da turma, deseja continuar com a operação?", pergunta)
            ' The count goes from 5 to 9 with the second code's units.
            Assert.Equal(9, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloUfcdTurma WHERE Fk_Turma = @p0", IdTurma))
        End Using
    End Sub

    ' A B1 class with only CE_B1_A gets back two of the four units it lacks.
    <Fact>
    Public Sub RecuperaModulosEscolares()
        Dim b1 = NovaTurma(1, "B1")
        ' The B1 class starts with module 1 only, so the dialog lists what is still missing.
        Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (1, @p0)", b1)
        Using Abre(inovar:=True)
            Clique(G("DGPercursos"), 3, "B1 " & Suf)
            Dim faltam As List(Of String) = Nothing
            R(Sub(f)
                         Dim dg = G("DG", f)
                         faltam = Linhas(dg, 0)
                         ' Rows 0 and 2 of the missing list are checked, and the check below finds
                         ' exactly modules 1, 2 and 5 linked.
                         dg.Rows(0).Cells(1).Value = True
                         dg.Rows(2).Cells(1).Value = True
                         Clica(f, "btGuardar")
                     End Sub)
            Clica(Menu, "Button1")
            Assert.Equal({"Linguagem e comunicação - B1", "Matemática para a vida - B1", "Portefólio reflexivo de aprendizagens - B1", "Tecnologias de informação e comunicação - B1"}, faltam)
            Assert.Equal({1, 2, 5}, Enumerable.Range(1, 5).Where(Function(m) Conta(BdItem.Efa, "SELECT COUNT(*) FROM ModuloTurma WHERE Fk_Turma = @p0 AND Fk_Modulo = @p1", b1, m) = 1))
        End Using
    End Sub

#Region "Relatórios"

    ' Two summaries by Prof: 03-03-2025 3 h in the area (the student missed 1 h) and 04-03-2025 2 h of UFCD; a
    ' non-teaching hour (cargo) on 05-03-2025.
    Private Sub Aulas()
        Dim aluno = Matricula()
        ' A school-module summary in the fixture area; the absence below hangs off its key.
        Dim s = Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Fk_Turma, Fk_Disciplina, Fk_Professor) VALUES (@p0, 'Escolar', '2025-03-03', '09:00', '12:00', @p1, @p2, @p3)", IdModTurma, IdTurma, IdArea, IdProf)
        Exec(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES (@p0, @p1, '01:00')", s, aluno)
        Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Fk_Turma, Fk_Disciplina, Fk_Professor) VALUES (@p0, 'Profissional', '2025-03-04', '14:00', '16:00', @p1, -1, @p2)", IdUfcdTurma, IdTurma, IdProf)
        Exec(BdItem.Efa, "INSERT INTO SumarioCargo (Fk_Professor, Fk_Turma, Data, HoraInicio, HoraFim, Sumario) VALUES (@p0, @p1, '2025-03-05', '10:00', '11:00', 'Reunião')", IdProf, IdTurma)
    End Sub

    ' Clicks the report button with its dialog answered; returns the downloaded document's text.
    Private Function Imprime(botao As String, ficheiro As String, dialogo As Action(Of SWF.Form)) As String
        ' An earlier download is removed first, so the file read at the end can only be this
        ' click's output.
        File.Delete(Download(ficheiro))
        Responde(dialogo)
        Acha(Of Button)(Menu, botao).PerformClick()
        SWF.Application.DoEvents()
        ' The download windows the report leaves open are closed; R skips them when it looks for
        ' dialogs.
        For Each j In SWF.Application.OpenForms.Cast(Of SWF.Form).Where(Function(x) x.Text = "Download").ToList() : j.Close() : Next
        ' Code page 28591 (ISO-8859-1) maps every byte to one character, so the PDF's bytes read
        ' as text without decoding errors and the checks can search for plain strings.
        Return Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(Download(ficheiro)))
    End Function

    Private Sub Ano(f As SWF.Form)
        ' Year 2025 covers the March dates of the summaries Aulas inserts.
        Acha(Of ComboBox)(f, "cmbAno").SelectedValue = 2025
        Clica(f, "btnGuardar")
    End Sub

    <Fact>
    Public Sub RelatoriosDaTurma()
        ' The summaries exist before the tab opens and the class is selected.
        Aulas()
        Using Abre()
            Clique(G("DGPercursos"), 3, "Cur " & Suf)
            Dim efa03 = Imprime("btEFA03", "EFA03.pdf", Sub(f)
                                                            Acha(Of CheckBox)(f, "ckbNIF").Checked = True
                                                            Acha(Of CheckBox)(f, "ckbComponente").Checked = True
                                                            Clica(f, "btnGuardar")
                                                            f.Close()
                                                        End Sub)
            Assert.Contains("Prof " & Suf & " | 123456789 | 5 | 1", efa03)
            Dim efa04 = Imprime("btEFA04", "EFA04.pdf", Sub(f)
                                                            Clica(f, "btnGuardar")
                                                            f.Close()
                                                        End Sub)
            Assert.Contains("Disc1 | Área " & Suf, efa04)
            Assert.Contains("Disc2 | Formação Tecnológica", efa04)
            Assert.Contains("4321 | Aluno " & Suf & " | 2 | 2 | 4", efa04)
            Dim efa05 = Imprime("btEFA05", "EFA05.pdf", Sub(f)
                                                            Acha(Of ComboBox)(f, "cmbMes").SelectedValue = 3
                                                            Ano(f)
                                                        End Sub)
            Assert.Contains("Dia1 | 3", efa05)
            Assert.Contains("4321 | Aluno " & Suf & " | 2 | 2 | 0", efa05)
            Dim efa06 = Imprime("btEFA06", "EFA06.pdf", AddressOf Ano)
            Assert.Contains("4321 | Aluno " & Suf & " | 0 | 0 | 4 | 0", efa06)
            Dim efa07 = Imprime("btEFA07", "EFA07.pdf", AddressOf Ano)
            Assert.Contains("Prof " & Suf & " | 0 | 0 | 5 | 0", efa07)
        End Using
    End Sub

    <Fact>
    Public Sub SemTurma()
        Using Abre()
            ' The report helper's class key is reset, so every report button sees no class
            ' selected.
            ReportHelper.Reporting_FK_Turma_Sumarios = 0
            For Each b In {"btEFA03|Tem que selecionar uma turma!", "btEFA04|Tem que selecionar uma turma!", "btEFA05|Tem que selecionar uma turma antes de tentar imprimir o documento.",
                           "btEFA06|Tem que selecionar uma turma.", "btEFA07|Tem que selecionar uma disciplina antes de tentar imprimir o report."}
                ' Each entry is the button name and the message it should show, split at the "|".
                Dim p = b.Split("|"c)
                ' Armed anew for each button, since each R answers only one dialog.
                Dim vistos = Aviso()
                Acha(Of Button)(Menu, p(0)).PerformClick()
                SWF.Application.DoEvents()
                Assert.Contains(p(1), vistos)
            Next
        End Using
    End Sub

#End Region

End Class
