Imports System.IO
Imports System.Text
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Cursos/Turmas > Matrículas, Avaliação, Carga Horária and their reports, through MenuTurmas, on a
' class each test inserts: "Mat <s>" (path 11) with unit "MC<s>" of area "Área <s>" taught by "Prof <s>", and student
' "Aluno <s>" with process number Proc.
Public Class MatriculasTests
    Implements IDisposable

    ''' <summary>
    ''' Six hex characters from a fresh GUID, appended to every name the test inserts, so lookups by
    ''' text in grids and queries match only this instance's rows.
    ''' </summary>
    Private ReadOnly Suf As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Random.Next(800000000) gives 0 to 799999999, so Proc is a nine-digit number from 100000000
    ''' to 899999999; Proc+1 to Proc+3 used later stay below 1999999999, the number typed as a
    ''' process that does not exist.
    ''' </summary>
    Private ReadOnly Proc As Integer = 100000000 + New Random().Next(800000000)
    ''' <summary>
    ''' Keys returned by the constructor's inserts; ReadOnly, so they can only be set in New.
    ''' </summary>
    Private ReadOnly IdTurma, IdProf, IdArea, IdModTurma, IdAluno As Integer
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so each test gets its own menu and its own
    ''' inserted rows.
    ''' </summary>
    Private ReadOnly Menu As New MenuTurmas
    ''' <summary>
    ''' Captured at field initialisation, before the constructor switches to pt-PT, so Dispose can
    ''' put the thread's culture back.
    ''' </summary>
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' pt-PT makes dates read and show as dd-MM-yyyy and decimals use a comma, as the
        ' assertions expect ("06-01-2025", "66,7", "35,5").
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-PT")
        ' The professor comes first because the class row refers to it as
        ' Fk_ProfessorDirectorTurma; each later insert likewise uses keys returned by the ones
        ' before it.
        IdProf = Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NumeroContribuinte) VALUES (@p0, '123456789')", "Prof " & Suf)
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim, Fk_Curso, Fk_Escola, Fk_ProfessorDirectorTurma) VALUES (@p0, 'Comercial', '2025-01-06', '2025-12-19', 11, 1, @p1)", "Mat " & Suf, IdProf)
        IdArea = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Área " & Suf)
        ' Horas 50 is what the Avaliação unit list shows as "(50H)".
        Dim m = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, @p1, @p2, 50)", IdArea, "Unidade " & Suf, "MC" & Suf)
        IdModTurma = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m, IdTurma)
        Exec(BdItem.Efa, "INSERT INTO ProfessorModulo (Fk_ModuloTurma, Fk_Professor) VALUES (@p0, @p1)", IdModTurma, IdProf)
        ' The student lives in the Ident database while enrolments are in Efa; Proc is what the
        ' tests type to enrol it.
        IdAluno = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso, Nascimento, Residencia) VALUES (@p0, @p1, '1990-05-01', 'Rua A')", "Aluno " & Suf, Proc)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the culture, then stops timers whose dialog never appeared so they cannot fire
        ' in a later test.
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
        For Each t In Pendentes : t.Stop() : Next
        ' A failure inside a dialog callback is only recorded in Erro, so this assertion is what
        ' makes the test fail for it.
        Assert.Null(Erro)
    End Sub

    ' The section as the main form creates it, for an administrator.
    Private Function Abre(Optional numeracao As Boolean = False) As SWF.Form
        ' UserHelper is set on the type itself, so these flags are global; each opening sets all
        ' five so a previous test's values don't carry over.
        UserHelper.TipoUtilizadorProgramaAdministrador = True
        UserHelper.TipoUtilizadorProgramaCoordenadorEFA = False
        UserHelper.TipoUtilizadorProgramaServicos = False
        UserHelper.UsaOrdenacaoAlfabetica = False
        UserHelper.UsaNumeracao = numeracao
        Dim janela = Mostra(Menu)
        ' The form is shown before PopulateForm fills it, and DoEvents then runs the pending
        ' messages so the grids are filled before the caller reads them.
        Menu.PopulateForm()
        SWF.Application.DoEvents()
        Return janela
    End Function

    ' A student enrolled in the class (with its module line); returns the enrolment key.
    Private Function Matricula(Optional aluno As Integer = 0, Optional data As String = "2025-01-06") As Integer
        ' aluno 0 means the fixture student; the default date equals the class's start, and
        ' situation 1 is stored for every enrolment made here.
        Dim mat = CInt(Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao) VALUES (@p0, @p1, @p2, 1)", If(aluno = 0, IdAluno, aluno), IdTurma, data))
        ' One LinhaMatricula tying the enrolment to the class's only unit, the same row
        ' MatriculaPorProcesso expects the screen to create.
        Exec(BdItem.Efa, "INSERT INTO LinhaMatricula (Fk_ModuloTurma, Fk_Matricula) VALUES (@p0, @p1)", IdModTurma, mat)
        Return mat
    End Function

    ' The Matrículas tab (its button names repeat in the Currículos tab).
    Private Function Aba() As MenuTurmasMatriculas
        Return Acha(Of MenuTurmasMatriculas)(Menu, "MenuTurmasMatriculas1")
    End Function

    ''' <summary>
    ''' Searches only inside the Matrículas tab, so grid names shared with other tabs don't match.
    ''' </summary>
    Private Function G(nome As String) As DataGridView
        Return Acha(Of DataGridView)(Aba, nome)
    End Function

    ''' <summary>
    ''' Each row becomes the chosen columns' values joined by "|"; an empty cell gives "" through
    ''' Convert.ToString, so columns 0, 2, 3, 6 of a row without a completion date read "Aluno
    ''' x|123|06-01-2025|".
    ''' </summary>
    Private Function Linhas(g As DataGridView, ParamArray colunas As Integer()) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", colunas.Select(Function(c) Convert.ToString(r.Cells(c).Value)))).ToList()
    End Function

    Private Function Clique(g As DataGridView, col As Integer, texto As String) As Integer
        ' Matches the whole cell text in that column; the assertion message names the missing
        ' text.
        Dim i = Linhas(g, col).IndexOf(texto)
        Assert.True(i >= 0, texto)
        ' Scrolls the inner grid so the row is displayed before the click is simulated on it.
        DirectCast(CType(g, SWF.Control).Controls(0), SWF.DataGridView).FirstDisplayedScrollingRowIndex = i
        ClicaCelula(g, col, i)
        Return i
    End Function

    Private Sub DuploClique(g As DataGridView, col As Integer, linha As Integer)
        ' The single click first makes the cell current, then OnCellDoubleClick is raised on the
        ' inner grid as a real double click would raise it.
        ClicaCelula(g, col, linha)
        Invoca(CType(g, SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(col, linha))
        SWF.Application.DoEvents()
    End Sub

    ' A person's click on INSERIR DATA's calendar, at its first point in the area (and, for a day, on the date) asked for.
    Private Sub ClicaCalendario(f As SWF.Form, area As SWF.MonthCalendar.HitArea, Optional dia As Date = Nothing)
        Dim c = DirectCast(Acha(Of SWF.Control)(f, "MonthCalendar1").Controls(0), SWF.MonthCalendar)
        ' Scans every pixel for the first point whose HitTest gives the asked area and, for a day,
        ' that exact date; First throws if the date is not among the days shown.
        Dim p = (From x In Enumerable.Range(0, c.Width) From y In Enumerable.Range(0, c.Height) Let h = c.HitTest(x, y)
                 Where h.HitArea = area AndAlso (area <> SWF.MonthCalendar.HitArea.Date OrElse h.Time = dia) Select New Drawing.Point(x, y)).First()
        ' The same event arguments for down and up give a left click at that point.
        Dim e As New SWF.MouseEventArgs(SWF.MouseButtons.Left, 1, p.X, p.Y, 0)
        Invoca(c, "OnMouseDown", e)
        Invoca(c, "OnMouseUp", e)
        SWF.Application.DoEvents()
    End Sub

    Private Sub Enter(caixa As TextBox)
        ' The key goes to the inner text box, where the wrapper's Enter handling is reached.
        Invoca(CType(caixa, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
        SWF.Application.DoEvents()
    End Sub

    ' As Apoio.Responde, keeping a failure inside the dialog for the test and stopping unanswered timers at the end.
    Private Erro As Exception
    ''' <summary>
    ''' Timers started by R that have not yet found their dialog; Dispose stops the ones left.
    ''' </summary>
    Private ReadOnly Pendentes As New List(Of SWF.Timer)

    ''' <summary>
    ''' R must be called before the step that opens the dialog: it snapshots the open forms and
    ''' polls every 100 ms for a new one, so the returned list is empty at first and only filled
    ''' once the dialog appears, to be read after that step returns.
    ''' </summary>
    Private Function R(accao As Action(Of SWF.Form)) As List(Of String)
        Dim vistos As New List(Of String)
        Dim abertas = SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
        Dim t As New SWF.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The newest visible form that was not open at arming time;
                               ' download windows are skipped because Imprime closes them itself.
                               Dim nova = SWF.Application.OpenForms.Cast(Of SWF.Form)().LastOrDefault(Function(f) Not abertas.Contains(f) AndAlso f.Visible AndAlso f.Text <> "Download")
                               If nova Is Nothing Then Return
                               t.Stop()
                               Pendentes.Remove(t)
                               ' The dialog's texts are taken before accao runs, so they are those
                               ' it showed on opening.
                               vistos.AddRange(Textos(nova))
                               Try
                                   ' A call to R inside accao snapshots this dialog too, so it
                                   ' waits for the next form opened from it, as Clausulas does.
                                   accao(nova)
                               Catch ex As Exception
                                   ' Only the first failure is kept, and the dialog is closed so
                                   ' the step that opened it can return.
                                   If Erro Is Nothing Then Erro = ex
                                   nova.Close()
                               End Try
                           End Sub
        Pendentes.Add(t)
        t.Start()
        Return vistos
    End Function

    Private Function Aviso() As List(Of String)
        ' Closes a notice with BtFechar; its texts are the result.
        Return R(Sub(m) Clica(m, "BtFechar"))
    End Function

    Private Sub Sim()
        R(Sub(q) Clica(q, "BtSim"))
    End Sub

    Private Function Conta(bd As BdItem, sql As String, ParamArray v As Object()) As Integer
        ' CInt of a scalar query, used both for counts and for single keys.
        Return CInt(Valor(bd, sql, v))
    End Function

    Private Sub Turma()
        ' Column 2 holds the class names; selecting the row also sets
        ' ReportHelper.Reporting_FK_Turma.
        Clique(G("DGTurmasPorCurso"), 2, "Mat " & Suf)
    End Sub

    <Fact>
    Public Sub MatriculaPorProcesso()
        Using Abre()
            ' a class created in Currículos (path B1, saved at once) is listed here at once
            R(Sub(f)
                  Acha(Of ComboBox)(f, "cmbPercurso").SelectedValue = 1
                  Acha(Of MaskedTextBox)(f, "txtDataInicio").Text = "01-09-2025"
                  Acha(Of MaskedTextBox)(f, "txtDataFim").Text = "30-06-2026"
                  Acha(Of TextBox)(f, "txtNomeTurma").Text = "Nova " & Suf
                  Acha(Of ComboBox)(f, "cmbEscola").SelectedValue = 1
                  Clica(f, "btnGuardar")
              End Sub)
            Clica(Acha(Of MenuCurriculosNew)(Menu, "MenuCurriculosNew1"), "btNovo")
            ' The Turmas grid lists the new class without the section being reopened.
            Assert.Contains("Nova " & Suf, Linhas(G("DGTurmasPorCurso"), 2))
            Turma()
            Assert.Equal(IdTurma, ReportHelper.Reporting_FK_Turma)
            Dim caixa = Acha(Of TextBox)(Aba, "txtNumeroProcesso")
            caixa.Text = "1999999999"
            ' Armed before Enter, since the notice appears while the key is handled.
            Dim naoExiste = Aviso()
            Enter(caixa)
            Assert.Contains("O processo do aluno inserido não existe.", naoExiste)
            ' A non-numeric entry gets the same message as an unknown number.
            caixa.Text = "12a"
            Dim naoNumero = Aviso()
            Enter(caixa)
            Assert.Contains("O processo do aluno inserido não existe.", naoNumero)
            caixa.Text = Proc.ToString
            Enter(caixa)
            ' Conta returns the key of the enrolment the Enter created.
            Dim mat = Conta(BdItem.Efa, "SELECT Pk_Matricula FROM Matricula WHERE Fk_Aluno = @p0 AND Fk_Turma = @p1", IdAluno, IdTurma)
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM LinhaMatricula WHERE Fk_Matricula = @p0 AND Fk_ModuloTurma = @p1", mat, IdModTurma))
            ' The enrolment shows the class's start 06-01-2025 as its date and an empty completion
            ' column.
            Assert.Equal({"Aluno " & Suf & "|" & Proc & "|06-01-2025|"}, Linhas(G("DGMatricularAluno"), 0, 2, 3, 6))
            ' A second Enter with the same number must be refused, leaving one enrolment.
            Dim ja = Aviso()
            caixa.Text = Proc.ToString
            Enter(caixa)
            Assert.Contains("O Aluno já está matriculado nesta turma!", ja)
            ClicaCelula(G("DGMatricularAluno"), 0, 0)
            ' Clicking the row makes it the enrolment the reports use.
            Assert.Equal(mat, ReportHelper.Reporting_Pk_Matricula)
        End Using
    End Sub

    <Fact>
    Public Sub ApagaDatasESituacao()
        Dim mat = Matricula()
        ' A second student, Proc+1, enrolled as well so it can be deleted later without touching
        ' the fixture student.
        Dim outro = Matricula(CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", "Outro " & Suf, Proc + 1)))
        Using Abre()
            Turma()
            Dim g = Me.G("DGMatricularAluno")
            ' enrolment date (required) and completion date
            Dim i = Clique(g, 0, "Aluno " & Suf)
            R(Sub(f)
                  Acha(Of MaskedTextBox)(f, "txtData").Text = "10-02-2025"
                  Clica(f, "cmdOK")
              End Sub)
            ' Column 3 opens the enrolment-date dialog armed above.
            DuploClique(g, 3, i)
            Assert.Equal(New Date(2025, 2, 10), CDate(Valor(BdItem.Efa, "SELECT Data FROM Matricula WHERE Pk_Matricula = @p0", mat)))
            ' the calendar opens on today: its arrow shows the next month, the dialog staying open, and a day picks that day
            Dim dia = Today.AddDays(1 - Today.Day).AddMonths(1).AddDays(13), aberta = True
            i = Clique(g, 0, "Aluno " & Suf)
            R(Sub(f)
                  ClicaCalendario(f, SWF.MonthCalendar.HitArea.NextMonthButton)
                  ' Recorded between the two clicks, to prove the arrow alone does not close the
                  ' dialog.
                  aberta = Not f.IsDisposed
                  ClicaCalendario(f, SWF.MonthCalendar.HitArea.Date, dia)
              End Sub)
            ' Column 6 is the completion date.
            DuploClique(g, 6, i)
            Assert.True(aberta)
            Assert.Equal(dia, CDate(Valor(BdItem.Efa, "SELECT DataFinalizacaoDeCurso FROM Matricula WHERE Pk_Matricula = @p0", mat)))
            Assert.Contains("Aluno " & Suf & "|10-02-2025|" & dia.ToString("dd-MM-yyyy"), Linhas(g, 0, 3, 6))
            ' situation: 2 needs a date
            i = Clique(g, 0, "Aluno " & Suf)
            Dim semData As List(Of String) = Nothing
            R(Sub(f)
                  ' Situation 2 is saved once without a date, which must raise "Data situação
                  ' inválida!", then again with one.
                  Acha(Of ComboBox)(f, "cmbSituacao").SelectedValue = 2
                  semData = Aviso()
                  Clica(f, "btnGuardar")
                  Acha(Of MaskedTextBox)(f, "mskDataSit").Text = "01-03-2025"
                  Clica(f, "btnGuardar")
              End Sub)
            ' Column 4 opens the situation dialog; column 5 then shows its date.
            DuploClique(g, 4, i)
            Assert.Contains("Data situação inválida!", semData)
            Assert.Equal(2, Conta(BdItem.Efa, "SELECT Fk_Situacao FROM Matricula WHERE Pk_Matricula = @p0", mat))
            Assert.Contains("Aluno " & Suf & "|01-03-2025", Linhas(g, 0, 5))
            ' delete the other one
            Clique(g, 0, "Outro " & Suf)
            ' Sim is armed for the confirmation btApagar asks for.
            Sim()
            Clica(Aba, "btApagar")
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM Matricula WHERE Pk_Matricula = @p0", outro))
            ' Only the fixture student's row is left.
            Assert.Equal({"Aluno " & Suf}, Linhas(g, 0))
        End Using
    End Sub

    <Fact>
    Public Sub NumeraEMudaDatas()
        ' B is enrolled first with the class's start date, A later with a later date, so the
        ' numbering below is expected to follow neither.
        Dim b = Matricula(CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", "B " & Suf, Proc + 2)))
        Dim a = Matricula(CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", "A " & Suf, Proc + 3)), "2025-02-01")
        Using Abre(numeracao:=True)
            Turma()
            Clica(Aba, "btOrdem")
            ' btOrdem gives A number 1 and B number 2.
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT NumOrdem FROM Matricula WHERE Pk_Matricula = @p0", a))
            Assert.Equal(2, Conta(BdItem.Efa, "SELECT NumOrdem FROM Matricula WHERE Pk_Matricula = @p0", b))
            ' a number typed that isn't one is put back when the edit ends
            Dim n = DirectCast(CType(G("DGMatricularAluno"), SWF.Control).Controls(0), SWF.DataGridView), antes = Linhas(G("DGMatricularAluno"), 0, 2)
            n.CurrentCell = n("dgtNumeroProcesso", 0)
            n.BeginEdit(True)
            n.EditingControl.Text = "abc"
            n.EndEdit()
            ' Edit mode and the rows are compared in one assertion: the grid must leave editing
            ' and show the same values as before.
            Assert.Equal({CObj(False), antes}, {CObj(n.IsCurrentCellInEditMode), Linhas(G("DGMatricularAluno"), 0, 2)})
            Clica(Aba, "Button1")
            Acha(Of DateTimePicker)(Aba, "dtpDe").Value = New Date(2025, 1, 6)
            Acha(Of DateTimePicker)(Aba, "dtpPara").Value = New Date(2025, 1, 8)
            ' Enrolments dated 6 January move to 8 January: B's changes, A's 1 February stays.
            Clica(Aba, "btCorrer")
            Assert.Equal(New Date(2025, 1, 8), CDate(Valor(BdItem.Efa, "SELECT Data FROM Matricula WHERE Pk_Matricula = @p0", b)))
            Assert.Equal(New Date(2025, 2, 1), CDate(Valor(BdItem.Efa, "SELECT Data FROM Matricula WHERE Pk_Matricula = @p0", a)))
        End Using
    End Sub

    <Fact>
    Public Sub Clausulas()
        Dim mat = Matricula()
        Using Abre()
            Turma()
            Clique(G("DGMatricularAluno"), 0, "Aluno " & Suf)
            Dim faltas As List(Of String) = Nothing, apagar As List(Of String) = Nothing
            ' The outer handler is the contracts dialog that btContratos opens; inner R calls
            ' answer the clause editors it opens in turn.
            R(Sub(f)
                  R(Sub(e)
                        faltas = Aviso()
                        ' Saving the empty editor must raise the "Não existe Cláusula." notice
                        ' armed just above.
                        Clica(e, "btGravar")
                        Acha(Of TextBox)(e, "txtClausula").Text = "1.ª"
                        Acha(Of TextBox)(e, "txtTitulo").Text = "Objeto " & Suf
                        Acha(Of TextBox)(e, "txtDescricao").Text = "Descrição " & Suf
                        Clica(e, "btGravar")
                    End Sub)
                  Clica(f, "BtNovo")
                  Dim cl = Acha(Of DataGridView)(f, "DGSeleccaoClausula")
                  R(Sub(e)
                        Acha(Of TextBox)(e, "txtTitulo").Text = "Objeto novo " & Suf
                        Clica(e, "btGravar")
                    End Sub)
                  ' The double click on the new clause opens the editor armed just before.
                  DuploClique(cl, 0, 0)
                  Acha(Of TextBox)(f, "txtDescricaoClausula").Text = "Outra descrição " & Suf
                  Clica(f, "BtGravar")
                  Assert.Equal("Outra descrição " & Suf, Valor(BdItem.Efa, "SELECT Descricao FROM ContratosEFA WHERE Fk_Matricula = @p0", mat))
                  ClicaCelula(cl, 0, 0)
                  ' Sim is armed before BtApagar asks for confirmation; afterwards the form is
                  ' closed so btContratos returns.
                  Sim()
                  Clica(f, "BtApagar")
                  f.Close()
              End Sub)
            Clica(Aba, "btContratos")
            ' Joined, so the phrase is found even inside a longer text of the notice.
            Assert.Contains("Não existe Cláusula.", String.Join(" ", faltas))
            Assert.Equal(0, Conta(BdItem.Efa, "SELECT COUNT(*) FROM ContratosEFA WHERE Fk_Matricula = @p0", mat))
        End Using
    End Sub

    ' Avaliação: the class, the area, the unit; 3 h given, 1 h absent.
    Private Function Avaliacao() As DataGridView
        Dim av = Acha(Of MenuTurmasAvaliacao)(Menu, "MenuTurmasAvaliacao1")
        Escolhe(Acha(Of ComboBox)(av, "cmbTurma"), IdTurma)
        Escolhe(Acha(Of ComboBox)(av, "cmbArea"), IdArea)
        Dim u = Acha(Of DataGridView)(av, "DGListagemAreas_Unidades")
        ' The unit row reads "code - name (hours H)".
        Clique(u, 0, "MC" & Suf & " - Unidade " & Suf & " (50H)")
        Return Acha(Of DataGridView)(av, "DGHabilitacoesPorTurma")
    End Function

    <Fact>
    Public Sub AvaliacaoDaTurma()
        Dim mat = Matricula()
        ' A 09:00–12:00 session gives 3 hours; the 1-hour absence leaves 2 of 3, shown as 66,7
        ' under pt-PT.
        Dim s = Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Fk_Turma, Fk_Disciplina, Fk_Professor) VALUES (@p0, 'Escolar', '2025-03-03', '09:00', '12:00', @p1, @p2, @p3)", IdModTurma, IdTurma, IdArea, IdProf)
        Exec(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES (@p0, @p1, '01:00')", s, IdAluno)
        Using Abre()
            Dim g = Avaliacao()
            ' Column 3 is False and column 4 empty until the certification below.
            Assert.Equal({"Aluno " & Suf & "|66,7|False|"}, Linhas(g, 0, 1, 3, 4))
            ' The hours dialog opened by a double click on column 1 is only read and closed.
            Dim horas As List(Of String) = R(Sub(f) f.Close())
            DuploClique(g, 1, 0)
            Assert.Contains("3 hora(s) de formação ", horas)
            Assert.Contains("1 hora(s) de falta", horas)
            ' final-evaluation info
            R(Sub(f)
                  Acha(Of TextBox)(f, "txtDadosAvaliacaoFinal").Text = "Interesse " & Suf
                  Clica(f, "btGravar")
              End Sub)
            ' Column 2 reacts to a content click, not a double click.
            Invoca(CType(g, SWF.Control).Controls(0), "OnCellContentClick", New SWF.DataGridViewCellEventArgs(2, 0))
            SWF.Application.DoEvents()
            Assert.Equal("Interesse " & Suf, Valor(BdItem.Efa, "SELECT InformacoesComInteresse FROM Matricula WHERE Pk_Matricula = @p0", mat))
            ' certification
            R(Sub(f)
                  Acha(Of MaskedTextBox)(f, "lblData").Text = "15-06-2025"
                  Acha(Of TextBox)(f, "txtAvaliacaoDescritiva").Text = "Bom " & Suf
                  Clica(f, "btGravar")
              End Sub)
            ' Column 3 opens the certification dialog; afterwards the row shows True, its date and
            ' its description.
            DuploClique(g, 3, 0)
            Assert.Equal({"Aluno " & Suf & "|True|15-06-2025|Bom " & Suf}, Linhas(g, 0, 3, 4, 5))
            ' EFA19 with the certification date
            Dim efa19 = Imprime(GetType(EFA19), "EFA19.pdf", Sub(f) Clica(f, "btnGuardar"))
            Assert.Contains("Aluno " & Suf, efa19)
            Assert.Contains("Prof " & Suf, efa19)
        End Using
    End Sub

    <Fact>
    Public Sub ImportaAvaliacoes()
        Dim mat = Matricula()
        Dim ficheiro = Path.Combine(Path.GetTempPath(), "avals" & Suf & ".txt")
        ' One valid line (process, unit code, grade, date) and one for a process that does not
        ' exist, so exactly one record is expected.
        File.WriteAllText(ficheiro, Proc & ";MC" & Suf & ";Muito bom;20-06-2025" & vbLf & "1999999999;MC" & Suf & ";X;20-06-2025" & vbLf)
        Using Abre()
            Dim av = Acha(Of MenuTurmasAvaliacao)(Menu, "MenuTurmasAvaliacao1")
            ' No class selected must stop the import with a notice.
            Acha(Of ComboBox)(av, "cmbTurma").SelectedIndex = -1
            Dim semTurma = Aviso()
            Clica(av, "btImport")
            Assert.Contains("Tem que selecionar a turma para onde pretende importar.", semTurma)
            Escolhe(Acha(Of ComboBox)(av, "cmbTurma"), IdTurma)
            Dim importados As List(Of String) = Nothing
            ' "Iniciar importação": the person's pick in the file dialog, as the dialog reports it (FileOk)
            R(Sub(f)
                  importados = Aviso()
                  Dim j = Todos(f).OfType(Of JImpAvals)().First()
                  ' The wrapper's dialog is read from the control's non-public property, and the
                  ' file is added to it as an upload would add it.
                  Dim d = CType(j.GetType().GetProperty("OpenFileDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(j), OpenFileDialog)
                  d.Files.Add(New Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle(ficheiro))
                  ' Calling the FileOk handler directly makes the control process the file as if
                  ' the person had chosen it.
                  Invoca(j, "OpenFileDialog1_FileOk", d, New ComponentModel.CancelEventArgs())
              End Sub)
            Clica(av, "btImport")
            Assert.Contains("Foram importados 1 registos de avaliação.", importados)
            ' The date is compared as text, in the same form as in the file.
            Assert.Equal("20-06-2025", Valor(BdItem.Efa, "SELECT Data FROM LinhaMatricula WHERE Fk_Matricula = @p0", mat))
        End Using
    End Sub

    <Fact>
    Public Sub CargaHorariaDuasVezes()
        Using Abre()
            Dim ch = Acha(Of MenuCargaHoraria)(Menu, "MenuCargaHoraria1")
            Clique(Acha(Of DataGridView)(ch, "DGProfessores"), 0, "Prof " & Suf)
            Dim cargas = Acha(Of DataGridView)(ch, "DGCargas")
            For Each v In {"20", "35,5"}
                ' A copy fixed per pass, for the lambda to use.
                Dim valor = v
                Dim vazio As List(Of String) = Nothing
                R(Sub(f)
                      ' An empty value must be refused first; the second save uses the loop's
                      ' value.
                      Acha(Of TextBox)(f, "txtCarga").Text = ""
                      vazio = Aviso()
                      Clica(f, "btnGuardar")
                      Acha(Of TextBox)(f, "txtCarga").Text = valor
                      Clica(f, "btnGuardar")
                  End Sub)
                DuploClique(cargas, 0, 0)
                Assert.Contains("Tem que selecionar uma situação!", vazio)
            Next
            ' After both passes only one row exists, holding the last value, 35,5 read as 35.5.
            Assert.Equal(1, Conta(BdItem.Efa, "SELECT COUNT(*) FROM CargaHorariaProfessor WHERE Fk_Professor = @p0", IdProf))
            Assert.Equal(35.5, CDbl(Valor(BdItem.Efa, "SELECT CargaHoraria FROM CargaHorariaProfessor WHERE Fk_Professor = @p0", IdProf)))
        End Using
    End Sub

    ' Clicks the button of the report control of that type, with its dialog answered; returns the document's text.
    Private Function Imprime(tipo As Type, ficheiro As String, dialogo As Action(Of SWF.Form)) As String
        ' The old file is deleted so the text read comes from this click.
        File.Delete(Download(ficheiro))
        If dialogo IsNot Nothing Then R(dialogo)
        ' The first control of that type anywhere in the menu; its first button starts the report.
        Dim botao = Todos(Menu).First(Function(c) tipo.IsInstanceOfType(c))
        Todos(botao).OfType(Of Button).First().PerformClick()
        SWF.Application.DoEvents()
        ' Download windows are closed so they don't stay open for later dialogs.
        For Each j In SWF.Application.OpenForms.Cast(Of SWF.Form).Where(Function(x) x.Text = "Download").ToList() : j.Close() : Next
        ' Code page 28591 (ISO-8859-1) maps each byte to one character, so names can be searched
        ' in the raw file.
        Return Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(Download(ficheiro)))
    End Function

    Private Shared Function Todos(c As SWF.Control) As IEnumerable(Of SWF.Control)
        ' Every descendant in depth-first order, each control before its children.
        Return c.Controls.Cast(Of SWF.Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    <Fact>
    Public Sub RelatoriosDasMatriculas()
        Dim mat = Matricula()
        ' A clause row for this enrolment, so EFA11 has something to print.
        Exec(BdItem.Efa, "INSERT INTO ContratosEFA (Fk_Matricula, Clausula, Titulo, Descricao) VALUES (@p0, '1.ª', @p1, 'D')", mat, "Objeto " & Suf)
        Exec(BdItem.Ident, "UPDATE IdentAluno SET Id_NaturalidadePais = 76 WHERE Pk_IdentAluno = @p0", IdAluno) ' born in Brazil
        Using Abre()
            ' With no class selected, EFA01's button must give the notice instead of a file.
            ReportHelper.Reporting_FK_Turma = 0
            Dim semTurma = Aviso()
            ' Clicked directly rather than through Imprime, since no file is expected.
            Todos(Todos(Menu).First(Function(c) TypeOf c Is EFA01)).OfType(Of Button).First().PerformClick()
            SWF.Application.DoEvents()
            Assert.Contains("Tem que selecionar uma turma!", semTurma)
            Turma()
            Clique(G("DGMatricularAluno"), 0, "Aluno " & Suf)
            Assert.Contains("Aluno " & Suf, Imprime(GetType(EFA01), "EFA01.pdf", Sub(f) Clica(f, "btnGuardar")))
            ' EFA08's dialog is answered with BtNao; EFA09 and EFA11 have no dialog.
            Assert.Contains("Aluno " & Suf, Imprime(GetType(EFA08), "EFA08.pdf", Sub(f) Clica(f, "BtNao")))
            Assert.Contains("Aluno " & Suf, Imprime(GetType(EFA09), "EFA09.pdf", Nothing))
            Assert.Contains("Aluno " & Suf, Imprime(GetType(EFA10), "EFA010.pdf", Sub(f) Clica(f, "btnGuardar")))
            Assert.Contains("Objeto " & Suf, Imprime(GetType(EFA11), "EFA011.pdf", Nothing))
            Dim anulacao = Imprime(GetType(EFA12), "anulacaomatricula.pdf", Nothing)
            Assert.Contains("Aluno " & Suf, anulacao)
            Assert.Contains("Brasileira", anulacao)
            Dim cartao = Imprime(GetType(EFA14), "cartao_estudante.pdf", Nothing)
            Assert.Contains("Aluno " & Suf, cartao)
            Assert.Contains("Comercial", cartao) ' the class's designation
        End Using
    End Sub

End Class
