Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Sumários on a class each test inserts, picked in the header as a person does: a vocational
' course with module LC1 (area "Linguagem", 50 h, teacher Rita, also the class mediator) and UFCD U (25 h);
' Ana and Bruno enrolled, Carla left; two lessons of LC1: a week ago 09:00-10:30 "Apresentação" and two
' days ago 14:00-17:00 "Leitura de textos", where Ana missed 01:00 and Bruno 03:00 (justified).
' The user is an administrator linked to Rita; the program reads dates in Portuguese (dd-mm-aaaa).
Public Class SumariosTests
    Implements IDisposable

    ''' <summary>
    ''' Six hex characters of a fresh GUID are appended to every name this instance inserts, so its
    ''' rows stay apart from other runs in the same databases and the asserts can match them by
    ''' text.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the culture in force
    ''' before it is switched to pt-PT, and Dispose puts it back.
    ''' </summary>
    Private ReadOnly Cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' IdModulo holds the key of the ModuloTurma row, not of Modulo; Sumario.Fk_Modulo and the
    ''' Pk_ModuloTurma lookups below expect that key.
    ''' </summary>
    Private IdTurma, IdProf, IdModulo As Integer
    ''' <summary>
    ''' Keyed by the summary text, such as "Leitura de textos", with the Sumario key as the value.
    ''' </summary>
    Private ReadOnly Sumarios As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Keyed by first name only, such as "Ana", although the stored name carries the suffix.
    ''' </summary>
    Private ReadOnly Alunos As New Dictionary(Of String, Integer)
    Private Menu As MenuSumarios
    Private Janela As SWF.Form

    Public Sub New()
        ' The database is prepared before the culture changes; every test then inserts its own
        ' class through Abre.
        PreparaBd()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-PT")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList first, because closing a form removes it from the
        ' collection being walked.
        For Each f In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList() : f.Close() : Next
        Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ''' <summary>
    ''' Rows go in dependency order: teacher, course, class (which names the teacher as director),
    ''' area, module, class module, teacher link, UFCD, students, lessons and absences. The value
    ''' Exec returns is kept as the new row's key.
    ''' </summary>
    Private Sub Insere()
        IdProf = Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NomeReduzido) VALUES (@p0, @p1)", "Rita Sousa " & Sufixo, "Rita " & Sufixo)
        Dim curso = Exec(BdItem.Efa, "INSERT INTO Curso (Designacao, Profissional, Niveis) VALUES (@p0, 1, '2')", "Curso " & Sufixo)
        ' The class runs from 30 days ago to 180 days ahead, so today and both lessons fall inside
        ' it.
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Fk_Curso, Fk_ProfessorDirectorTurma, LinguaEstrangeira, Inicio, Fim) " &
                       "VALUES (@p0, '', @p1, @p2, 'Inglês', CURDATE() - INTERVAL 30 DAY, CURDATE() + INTERVAL 180 DAY)", "Sumários " & Sufixo, curso, IdProf)
        Dim area = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Linguagem " & Sufixo)
        Dim m = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, 'Textos', @p1, 50)", area, "LC1_" & Sufixo)
        IdModulo = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m, IdTurma)
        Exec(BdItem.Efa, "INSERT INTO ProfessorModulo (Fk_ModuloTurma, Fk_Professor) VALUES (@p0, @p1)", IdModulo, IdProf)
        ' The UFCD row goes into the Misi database; only its link to the class is stored in Efa.
        Dim u = Exec(BdItem.Misi, "INSERT INTO Cursos_Ufcd (CodigoUFCD, Ufcd, Horas) VALUES (@p0, 'Segurança', 25)", "U" & Sufixo)
        Exec(BdItem.Efa, "INSERT INTO ModuloUfcdTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", u, IdTurma)
        ' Each entry is "name, process number, situation": situation 1 leaves DataSituacao NULL,
        ' while Carla's 2 gets a date 20 days back.
        For Each a In {"Ana 1 1", "Bruno 2 1", "Carla 3 2"}
            Dim p = a.Split(" "c)
            Alunos(p(0)) = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", p(0) & " " & Sufixo, p(1))
            Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao, DataSituacao) VALUES (@p0, @p1, CURDATE() - INTERVAL 30 DAY, @p2, IF(@p2 = 1, NULL, CURDATE() - INTERVAL 20 DAY))",
                 Alunos(p(0)), IdTurma, p(2))
        Next
        ' Each entry is "days ago, start, end, text".
        For Each s In {"7 09:00 10:30 Apresentação", "2 14:00 17:00 Leitura de textos"}
            ' A limit of 4 keeps the text whole: "2 14:00 17:00 Leitura de textos" splits into
            ' {"2", "14:00", "17:00", "Leitura de textos"}.
            Dim p = s.Split({" "c}, 4)
            ' Count is read before the dictionary gains the new key, so NumSumario comes out as 1
            ' and then 2; a summary created later is expected to be number 3.
            Sumarios(p(3)) = Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, NumSumario, Sumario, Fk_Professor, NomeProfessor, Fk_Turma, Fk_Disciplina) " &
                                  "VALUES (@p0, 'Escolar', CURDATE() - INTERVAL @p1 DAY, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", IdModulo, p(0), p(1), p(2), Sumarios.Count + 1, p(3), IdProf, "Rita " & Sufixo, IdTurma, area)
        Next
        ' Ana misses 01:00 of the 3-hour lesson, unjustified; Bruno misses all 03:00, justified.
        Exec(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia) VALUES (@p0, @p1, '01:00')", Sumarios("Leitura de textos"), Alunos("Ana"))
        Exec(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia, Justificada) VALUES (@p0, @p1, '03:00', 1)", Sumarios("Leitura de textos"), Alunos("Bruno"))
    End Sub

    ' Sumários as the main form makes it, under the header strip whose class combo the user picks from.
    Private Sub Abre(Optional consulta As Boolean = False)
        Insere()
        ' Only the consulta run marks the class, together with the read-only user flags set below.
        If consulta Then Exec(BdItem.Efa, "UPDATE Turma SET Consulta = 1 WHERE Pk_Turma = @p0", IdTurma)
        Janela = New SWF.Form With {.Width = 1280, .Height = 900}
        InovarMais.Core.Web.Style.Styler.EnableWith(GetType(ButtonStyler).Assembly) ' as the start does
        Dim header As New EntradaProfessor With {.Dock = DockStyle.Top, .Name = "Cabecalho"}
        Menu = New MenuSumarios With {.Dock = DockStyle.Fill}
        ' The user flags are set before either PopulateForm, so the header and the menu are filled
        ' for an administrator or a read-only user as asked.
        UserHelper.TipoUtilizadorProgramaAdministrador = Not consulta
        UserHelper.TipoUtilizadorProgramaConsulta = consulta
        UserHelper.TipoUtilizadorProgramaProfessor = False
        UserHelper.TipoUtilizadorProgramaCoordenadorEFA = False
        UserHelper.UtilizadorProgramaPKProfessor = If(consulta, 0, IdProf)
        UserHelper.UsaOrdenacaoAlfabetica = True
        UserHelper.SumariosPorDisciplina = False
        UserHelper.NomeUtilizador = "admin"
        Janela.Controls.Add(Menu)
        Janela.Controls.Add(header)
        ' The form is shown and events pumped between steps, so each populate runs on created
        ' controls; the class is chosen last, through SelectedValue, as a pick in the header combo
        ' would.
        Janela.Show()
        SWF.Application.DoEvents()
        Menu.PopulateForm()
        SWF.Application.DoEvents()
        header.PopulateForm()
        Acha(Of ComboBox)(header, "cmbTurma").SelectedValue = IdTurma
        SWF.Application.DoEvents()
    End Sub

    Private Function Grelha(nome As String, Optional dentro As SWF.Control = Nothing) As DataGridView
        ' With no container given, the grid is looked for inside the lessons panel
        ' MenuSumariosAulas1.
        Return Acha(Of DataGridView)(If(dentro, Acha(Of SWF.Control)(Menu, "MenuSumariosAulas1")), nome)
    End Function

    Private Shared Function Linhas(g As DataGridView, Optional colunas As Integer = 99) As List(Of String)
        ' Turns each row into its first colunas cell values joined with "|", such as "1|Ana
        ' x|02:00|01:00|F|False"; the default of 99 takes every cell.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of SWF.DataGridViewCell)().Take(colunas).Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    Private Shared Function Dia(diasAtras As Integer) As String
        ' The date so many days back, in the dd-MM-yyyy form the grids and date boxes use.
        Return Today.AddDays(-diasAtras).ToString("dd-MM-yyyy")
    End Function

    Private Shared Function Aviso() As List(Of String)
        ' Answers the next warning with BtFechar and hands back what Responde returns for it.
        Return Responde(Sub(f) Clica(f, "BtFechar"))
    End Function

    ' A person's click on a check box cell: the native grid ticks it on the click that follows the mouse up.
    Private Shared Sub ClicaCaixa(grelha As DataGridView, coluna As Integer, linha As Integer)
        ' The wrapper grid holds the native Windows Forms grid as its first child, and the mouse
        ' events must reach that grid.
        Dim nativa = DirectCast(CType(grelha, SWF.Control).Controls(0), SWF.DataGridView)
        Dim r = nativa.GetCellDisplayRectangle(coluna, linha, False)
        ' The point is the centre of the cell's displayed rectangle, using integer halves: a cell
        ' at X 100 and width 51 gives X 125.
        Dim e As New SWF.MouseEventArgs(SWF.MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Invoca(nativa, "OnMouseDown", e)
        Invoca(nativa, "OnMouseUp", e)
        Invoca(nativa, "OnMouseClick", e)
        SWF.Application.DoEvents()
    End Sub

    Private Shared Sub DuploClique(grelha As DataGridView, coluna As Integer, linha As Integer)
        ' The cell is selected first, so the double click acts on that row as a user's would.
        ClicaCelula(grelha, coluna, linha)
        Invoca(CType(grelha, SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(coluna, linha))
        SWF.Application.DoEvents()
    End Sub

    ' Types a time in the "INSERIR HORA" popup that a click on the box opens.
    Private Shared Sub Hora(janela As SWF.Control, caixa As String, hora As String)
        ' The answer is passed to Responde before the click that opens the popup.
        Responde(Sub(f)
                     Acha(Of MaskedTextBox)(f, "txtHora").Text = hora
                     Clica(f, "btnGuardar")
                 End Sub)
        Clica(janela, caixa)
    End Sub

    Private Function Ausencia(aluno As String, sumario As String) As String
        ' Reads the stored absence hours as text, such as "01:00", straight from the database
        ' rather than from the grid.
        Return Convert.ToString(Valor(BdItem.Efa, "SELECT HorasAusencia FROM Ausencia WHERE Fk_Aluno = @p0 AND Fk_Sumario = @p1", Alunos(aluno), Sumarios(sumario)))
    End Function

    <Fact>
    Public Sub ModulosSumariosEPresencas()
        Abre()
        Assert.True(Acha(Of SWF.Control)(Menu, "MenuSumariosAulas1").Visible)
        Dim mods = Grelha("DGListaAreas")
        ' The first two cells hold code and name, then hours: LC1 comes first with its 50 hours.
        Assert.Equal("LC1_" & Sufixo & " - Textos|50", Linhas(mods, 2)(0))
        Assert.StartsWith("U" & Sufixo & " - Segurança", Linhas(mods, 2)(1))
        Assert.Equal(Drawing.Color.LightSteelBlue, mods.Rows(0).DefaultCellStyle.BackColor)
        ' Newest lesson first; D is the lesson's length and T the running total up to it, so 01:30
        ' plus 03:00 gives T:04:30.
        Assert.Equal({Dia(2) & " 14:00/17:00|Leitura de textos / (Rita " & Sufixo & ")|D:03:00 T:04:30",
                      Dia(7) & " 09:00/10:30|Apresentação / (Rita " & Sufixo & ")|D:01:30 T:01:30"}, Linhas(Grelha("DGSumarios"), 3))
        Dim al = Grelha("DGHorasPorAluno")
        ' Figures for the selected 3-hour lesson: Ana attended 02:00 and missed 01:00, Bruno
        ' missed all 03:00 (justified, True), and Carla, who left, shows 03:00 attended.
        Assert.Equal({"1|Ana " & Sufixo & "|02:00|01:00|F|False", "2|Bruno " & Sufixo & "|00:00|03:00|F|True", "3|Carla " & Sufixo & "|03:00|00:00|F|False"}, Linhas(al, 6))
        Assert.Equal(Drawing.Color.Salmon, al.Rows(2).Cells(0).Style.BackColor)
        ' The check box of a justified absence is read-only.
        Assert.True(al.Rows(1).Cells(5).ReadOnly)

        ' the other lesson's students; a justified absence can't be changed
        ClicaCelula(Grelha("DGSumarios"), 0, 1)
        ' In the 1:30 lesson nobody missed time, so Ana shows 01:30 attended.
        Assert.Equal("1|Ana " & Sufixo & "|01:30|00:00", Linhas(Grelha("DGHorasPorAluno"), 4)(0))
        ClicaCelula(Grelha("DGSumarios"), 0, 0)
        ' The warning's answer is set up before clicking Bruno's justified check box cell.
        Dim visto = Aviso()
        ClicaCelula(Grelha("DGHorasPorAluno"), 5, 1)
        Assert.Contains("A falta já foi justificada, pelo que não pode ser alterada.", visto)

        ' the same unit again in the class, without summaries, is not shaded with the first
        Dim outra = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) SELECT Fk_Modulo, Fk_Turma FROM ModuloTurma WHERE Pk_ModuloTurma = @p0", IdModulo)
        ' Choosing the class again reloads the unit grid, now with the copy in it.
        Escolhe(Acha(Of ComboBox)(Janela, "cmbTurma"), IdTurma)
        ' Rows are matched by the key in their Tag, read late-bound; the Tipo filter keeps a UFCD
        ' row with an equal key out of Single.
        Assert.Equal({Drawing.Color.LightSteelBlue, Drawing.Color.Empty}, {IdModulo, outra}.Select(Function(k) mods.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Tag.Pk_ModuloTurma = k AndAlso r.Tag.Tipo = "Escolar").DefaultCellStyle.BackColor))
    End Sub

    ' Clicks a button that warns; returns the warning's texts.
    Private Shared Function Avisa(janela As SWF.Control, botao As String) As String
        Dim texto = ""
        Responde(Sub(f)
                     ' The label text is caught inside the handler, before BtFechar closes the
                     ' warning.
                     texto = Acha(Of SWF.Control)(f, "LblMessageText").Text.Trim()
                     Clica(f, "BtFechar")
                 End Sub)
        Clica(janela, botao)
        Return texto
    End Function

    Private Function Aulas() As SWF.Control
        Return Acha(Of SWF.Control)(Menu, "MenuSumariosAulas1")
    End Function

    <Fact>
    Public Sub RegistaSumarioEVerificacoes()
        Abre()
        ' All the steps run inside the handler for the new-summary form, which appears during the
        ' btNovo click; the results are asserted after it returns.
        Dim numero = "", recuperado = "", avisos As New List(Of String), horaErrada = ""
        Responde(Sub(f)
                     numero = Acha(Of Label)(f, "lblNumeroSumario").Text
                     Dim data = Acha(Of MaskedTextBox)(f, "txtData"), caixaTexto = Acha(Of TextBox)(f, "txtTextoSumario")
                     ' a wrong time in the popup
                     Responde(Sub(h)
                                  Acha(Of MaskedTextBox)(h, "txtHora").Text = "25:00"
                                  horaErrada = Avisa(h, "btnGuardar")
                                  ' After the invalid-time warning the popup is closed without
                                  ' saving, so no time is set.
                                  h.Close()
                              End Sub)
                     Clica(f, "txtHoraInicio")
                     Hora(f, "txtHoraInicio", "15:00")
                     Hora(f, "txtHoraTermo", "16:30")
                     ' The first save has times but no text, which gives the fill-in warning.
                     avisos.Add(Avisa(f, "btGravar"))
                     ' Recovering fills the text with the latest summary's text, "Leitura de
                     ' textos".
                     Clica(f, "btRecuperar")
                     recuperado = caixaTexto.Text
                     caixaTexto.Text = "Revisões"
                     ' 31 February does not exist; a date a year ahead is rejected as well.
                     data.Text = "31-02-2024"
                     avisos.Add(Avisa(f, "btGravar"))
                     data.Text = Today.AddDays(365).ToString("dd-MM-yyyy")
                     avisos.Add(Avisa(f, "btGravar"))
                     data.Text = Dia(2)
                     ' 24:00 and 24:30 fail both time checks, so one warning names both.
                     Hora(f, "txtHoraInicio", "24:00")
                     Hora(f, "txtHoraTermo", "24:30")
                     avisos.Add(Avisa(f, "btGravar"))
                     ' 14:00-17:00 on the day two days back repeats the existing lesson exactly.
                     Hora(f, "txtHoraInicio", "14:00")
                     Hora(f, "txtHoraTermo", "17:00")
                     avisos.Add(Avisa(f, "btGravar"))
                     ' Today at 15:00-16:30 passes every check and saves.
                     data.Text = Dia(0)
                     Hora(f, "txtHoraInicio", "15:00")
                     Hora(f, "txtHoraTermo", "16:30")
                     Clica(f, "btGravar")
                 End Sub)
        Clica(Aulas(), "btNovo")
        Assert.Equal("3", numero)
        Assert.Equal("Leitura de textos", recuperado)
        Assert.Contains("A hora inserida para 'Hora Inicio Errada' é inválida !", horaErrada)
        Assert.Contains("Tem que preencher todos os campo para a criação de um sumário.", avisos(0))
        Assert.Contains("A data do sumário é inválida.", avisos(1))
        Assert.Contains("A data do sumário é inválida.", avisos(2))
        Assert.Contains("Hora de inicio inválida.", avisos(3))
        Assert.Contains("Hora de termo inválida.", avisos(3))
        Assert.Equal("Já existe um sumário desta turma em " & Dia(2) & " das 14:00 às 17:00.", avisos(4))
        ' The new 1:30 lesson comes first, and its total is 04:30 plus 01:30, giving 06:00.
        Assert.Equal(Dia(0) & " 15:00/16:30|Revisões / (Rita " & Sufixo & ")|D:01:30 T:06:00", Linhas(Grelha("DGSumarios"), 3)(0))
        ' The summary is stored under the teacher linked to the administrator user.
        Assert.Equal(IdProf, CInt(Valor(BdItem.Efa, "SELECT Fk_Professor FROM Sumario WHERE Fk_Modulo = @p0 AND Sumario = 'Revisões' AND NumSumario = 3 AND Data = CURDATE()", IdModulo)))
    End Sub

    <Fact>
    Public Sub AlteraEApagaSumario()
        Abre()
        Dim inicio = ""
        Responde(Sub(f)
                     ' The edit form is opened for the older lesson, so its start label shows
                     ' 09:00.
                     inicio = Acha(Of Label)(f, "txtHoraInicio").Text
                     Acha(Of TextBox)(f, "txtTextoSumario").Text = "Apresentação do módulo"
                     Clica(f, "btGravar")
                 End Sub)
        ' Row 1 is the older lesson, "Apresentação", since the grid lists the newest first.
        DuploClique(Grelha("DGSumarios"), 0, 1)
        Assert.Equal("09:00", inicio)
        Assert.Equal("Apresentação do módulo", Valor(BdItem.Efa, "SELECT Sumario FROM Sumario WHERE Pk_Sumario = @p0", Sumarios("Apresentação")))
        Assert.StartsWith(Dia(7) & " 09:00/10:30|Apresentação do módulo", Linhas(Grelha("DGSumarios"))(1))

        ' Deletes the newest lesson, the one that has the absences.
        ClicaCelula(Grelha("DGSumarios"), 0, 0)
        Dim pergunta = Responde(Sub(f) Clica(f, "BtSim"))
        Clica(Aulas(), "btApagar")
        Assert.Contains("Deseja apagar o sumário selecionado?", pergunta)
        Assert.Equal(1, Grelha("DGSumarios").Rows.Count)
        ' No absence rows remain joined to the deleted summary.
        Assert.Equal(0L, CLng(Valor(BdItem.Efa, "SELECT COUNT(*) FROM Sumario s JOIN Ausencia a ON a.Fk_Sumario = s.Pk_Sumario WHERE s.Pk_Sumario = @p0", Sumarios("Leitura de textos"))))
        ' The deletion is logged under the user's name set in Abre.
        Assert.Equal("admin", Valor(BdItem.Efa, "SELECT Utilizador FROM SumarioApagado WHERE Fk_Sumario = @p0", Sumarios("Leitura de textos")))
    End Sub

    ' Answers Mono's own file dialog: the file name typed, then "Open".
    Private Shared Sub EscolheFicheiro(caminho As String)
        Responde(Sub(f)
                     Dim controlos = Todos(f).ToList()
                     ' The file name box is the combo with an editable DropDown style, and the
                     ' button is found by its "Open" caption.
                     controlos.OfType(Of SWF.ComboBox)().First(Function(c) c.DropDownStyle = SWF.ComboBoxStyle.DropDown).Text = caminho
                     controlos.OfType(Of SWF.Button)().First(Function(b) b.Text = "Open").PerformClick()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Yields every control beneath c, depth first, each parent before its children.
    ''' </summary>
    Private Shared Iterator Function Todos(c As SWF.Control) As IEnumerable(Of SWF.Control)
        For Each x As SWF.Control In c.Controls
            Yield x
            For Each y In Todos(x) : Yield y : Next
        Next
    End Function

    <Fact>
    Public Sub AnexosDoSumario()
        Abre()
        ' A small text file in the temp folder serves as the attachment; it is deleted after the
        ' form work ends.
        Dim ficheiro = Path.Combine(Path.GetTempPath(), "plano-" & Sufixo & ".txt")
        File.WriteAllText(ficheiro, "Plano da aula")
        Dim semAnexo = "", anexos As New List(Of String), pergunta As New List(Of String), depois = -1
        ' The handler order follows the forms as they open: the lesson editor, then the
        ' attachments form twice, each registered before the btAnexos click that opens it.
        Responde(Sub(f)
                     Responde(Sub(a)
                                  ' With nothing listed, deleting only warns.
                                  semAnexo = Avisa(a, "btApagar")
                                  EscolheFicheiro(ficheiro)
                                  ClicaOndeSeVe(a, "BtNovo")
                                  ' The first row gets the description "Plano" before it is saved.
                                  Acha(Of DataGridView)(a, "DGAnexos").Rows(0).Cells(1).Value = "Plano"
                                  Clica(a, "BtGravar")
                              End Sub)
                     Clica(f, "btAnexos")
                     Responde(Sub(a)
                                  ' with a row listed, "+" saves and keeps the form open for the file
                                  EscolheFicheiro(ficheiro)
                                  ClicaOndeSeVe(a, "BtNovo")
                                  ' Two rows now: the saved one with its description and the new
                                  ' one without.
                                  anexos = Linhas(Acha(Of DataGridView)(a, "DGAnexos"), 2)
                                  pergunta = Responde(Sub(p) Clica(p, "BtSim"))
                                  ' The deletion is confirmed with BtSim, registered just before,
                                  ' and leaves one row.
                                  ClicaOndeSeVe(a, "btApagar")
                                  depois = Acha(Of DataGridView)(a, "DGAnexos").Rows.Count
                                  a.Close()
                              End Sub)
                     Clica(f, "btAnexos")
                     f.Close()
                 End Sub)
        ' Row 0 is the newest lesson, "Leitura de textos", so the attachment belongs to it.
        DuploClique(Grelha("DGSumarios"), 0, 0)
        File.Delete(ficheiro)
        Assert.Equal("Não indicou o anexo que pretende apagar.", semAnexo)
        Assert.Equal({"plano-" & Sufixo & ".txt|Plano", "plano-" & Sufixo & ".txt|"}, anexos)
        Assert.Contains("Apagar documento seleccionado.", pergunta)
        Assert.Equal(1, depois)
        ' One attachment stays stored for the lesson after the deletion.
        Assert.Equal(1L, CLng(Valor(BdItem.Efa, "SELECT COUNT(*) FROM DocumentoSumario WHERE Fk_Sumario = @p0", Sumarios("Leitura de textos"))))
    End Sub

    <Fact>
    Public Sub FaltaAAulaToda()
        Abre()
        Dim al = Grelha("DGHorasPorAluno")
        ' Ticking Ana's box marks the whole 3-hour lesson as missed, so attendance becomes 00:00;
        ' ticking it again gives the hours back and stores 00:00.
        ClicaCaixa(al, 5, 0)
        Assert.Equal("1|Ana " & Sufixo & "|00:00|03:00|F|True", Linhas(al, 6)(0))
        Assert.Equal("03:00", Ausencia("Ana", "Leitura de textos"))
        ClicaCaixa(al, 5, 0)
        Assert.Equal("1|Ana " & Sufixo & "|03:00|00:00|F|False", Linhas(al, 6)(0))
        Assert.Equal("00:00", Ausencia("Ana", "Leitura de textos"))
    End Sub

    <Fact>
    Public Sub FaltaParcialEVerificacoes()
        Abre()
        Dim prevista = "", avisos As New List(Of String)
        Responde(Sub(f)
                     ' Double-clicking Ana's name opens this box with her current 01:00.
                     Dim caixa = Acha(Of MaskedTextBox)(f, "txtHora")
                     prevista = caixa.Text
                     caixa.Text = ""
                     avisos.Add(Avisa(f, "btGravar"))
                     caixa.Text = "00:60"
                     avisos.Add(Avisa(f, "btGravar"))
                     ' 03:30 is longer than the 3-hour lesson, so it is refused.
                     caixa.Text = "03:30"
                     avisos.Add(Avisa(f, "btGravar"))
                     caixa.Text = "01:30"
                     Clica(f, "btGravar")
                 End Sub)
        DuploClique(Grelha("DGHorasPorAluno"), 1, 0)
        Assert.Equal("01:00", prevista)
        Assert.Equal("Introduza uma hora de ausencia válida.", avisos(0))
        Assert.Equal("Introduziu uma quantidade de minutos superior a 60.", avisos(1))
        Assert.Equal("Horas de ausencia invalidas. A hora de ausencia que introduziu é maior que a duração da aula.", avisos(2))
        ' Saving 01:30 missed leaves 01:30 attended of the 3 hours.
        Assert.Equal("1|Ana " & Sufixo & "|01:30|01:30", Linhas(Grelha("DGHorasPorAluno"), 4)(0))
        Assert.Equal("01:30", Ausencia("Ana", "Leitura de textos"))
        ' a justified absence: the click and the double click both warn
        Dim visto As New List(Of String), segundo As New List(Of String)
        Responde(Sub(f)
                     ' The first warning comes from the click part of the double click; its answer
                     ' registers the next warning, from the double click itself, before closing.
                     visto.AddRange(Textos(f))
                     segundo = Aviso()
                     Clica(f, "BtFechar")
                 End Sub)
        DuploClique(Grelha("DGHorasPorAluno"), 3, 1)
        Assert.Contains("A falta já foi justificada, pelo que não pode ser alterada.", visto)
        Assert.Contains("A falta já foi justificada, pelo que não pode ser alterada.", segundo)
    End Sub

    <Fact>
    Public Sub SumariosDeCargos()
        Abre()
        Dim cargos = Acha(Of SWF.Control)(Menu, "MenuSumariosCargos1")
        ' The second tab holds the role summaries; the pump lets it load before the grid is
        ' clicked.
        Acha(Of TabControl)(Menu, "TabControl1").SelectedIndex = 1
        SWF.Application.DoEvents()
        ClicaCelula(Grelha("DGCargos", cargos), 0, 0)
        Assert.Equal("Mediador", Acha(Of Label)(cargos, "lblTitulo").Text)
        ' an administrator adds no role summary; the teacher who is the class director does
        Assert.False(Acha(Of Button)(cargos, "btNovo").Enabled)
        UserHelper.TipoUtilizadorProgramaAdministrador = False
        ' Clicking the role row again refreshes the buttons for the non-administrator user.
        ClicaCelula(Grelha("DGCargos", cargos), 0, 0)
        Dim avisos As New List(Of String)
        Responde(Sub(f)
                     Dim data = Acha(Of MaskedTextBox)(f, "txtData")
                     ' The impossible date gives "Data inválida."; a valid date without times or
                     ' text gives the fill-in warning.
                     data.Text = "99-99-9999"
                     avisos.Add(Avisa(f, "btGravar"))
                     data.Text = Dia(1)
                     avisos.Add(Avisa(f, "btGravar"))
                     Hora(f, "txtHoraInicio", "18:00")
                     Hora(f, "txtHoraTermo", "19:00")
                     Acha(Of TextBox)(f, "txtTextoSumario").Text = "Reunião com os formandos"
                     Clica(f, "btGravar")
                 End Sub)
        ClicaOndeSeVe(cargos, "btNovo")
        Assert.Equal("Data inválida.", avisos(0))
        Assert.Contains("Tem que preencher todos os campo para a criação de um sumário.", avisos(1))
        Assert.Equal({Dia(1) & "|Reunião com os formandos"}, Linhas(Grelha("DGSumarios", cargos), 2))
        ' The role summary is stored in SumarioCargo with the teacher's key and the chosen start
        ' time.
        Assert.Equal("18:00", Valor(BdItem.Efa, "SELECT HoraInicio FROM SumarioCargo WHERE Fk_Turma = @p0 AND Fk_Professor = @p1", IdTurma, IdProf))

        ClicaCelula(Grelha("DGSumarios", cargos), 0, 0)
        Dim pergunta = Responde(Sub(f) Clica(f, "BtSim"))
        ClicaOndeSeVe(cargos, "btApagar")
        Assert.Contains("Deseja apagar este sumário?", pergunta)
        Assert.Equal(0, Grelha("DGSumarios", cargos).Rows.Count)

        ' a class the teacher does not direct hides the roles tab again
        Dim outra = CInt(Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Fk_Curso, Inicio, Fim) SELECT @p0, '', Fk_Curso, Inicio, Fim FROM Turma WHERE Pk_Turma = @p1", "Outra " & Sufixo, IdTurma))
        Dim header = Acha(Of EntradaProfessor)(Janela, "Cabecalho")
        ' The administrator flag is on only while the header is filled, so the combo lists the new
        ' class; it is turned off before the pick.
        UserHelper.TipoUtilizadorProgramaAdministrador = True ' lists every class
        header.PopulateForm()
        UserHelper.TipoUtilizadorProgramaAdministrador = False
        Acha(Of ComboBox)(header, "cmbTurma").SelectedValue = outra
        SWF.Application.DoEvents()
        ' The wrapper tab control holds the native one as its first child, whose pages are
        ' counted.
        Dim abas = CType(CType(Acha(Of TabControl)(Menu, "TabControl1"), SWF.Control).Controls(0), SWF.TabControl)
        Assert.Equal({"Aulas"}, abas.TabPages.Cast(Of SWF.TabPage)().Select(Function(p) p.Text))
    End Sub

    <Fact>
    Public Sub ConsultaFaltasDoAluno()
        Abre(True)
        Dim consulta = Acha(Of SWF.Control)(Menu, "MenuAnaliseFaltas1")
        ' The read-only view lists every enrolled student, including Carla, with the process
        ' number.
        Assert.Equal({"Ana " & Sufixo & "|1", "Bruno " & Sufixo & "|2", "Carla " & Sufixo & "|3"}, Linhas(Grelha("DGAlunos", consulta), 2))
        ClicaCelula(Grelha("DGAlunos", consulta), 0, 1)
        ' Bruno's single absence: the 14:00-17:00 lesson, all 03:00 missed.
        Assert.Equal({"14:00|17:00|03:00|" & Dia(2)}, Linhas(Grelha("DGFalta", consulta), 4))
    End Sub

    ' Clicks a report button of the lessons' print bar, answers its dialog, and returns the downloaded file.
    Private Function Imprime(Of T As SWF.Control)(botao As String, dialogo As Action(Of SWF.Form)) As Byte()
        ' The first report control of type T found inside the lessons panel owns the button.
        Dim rel = Todos(Aulas()).OfType(Of T)().First()
        Responde(dialogo)
        Clica(rel, botao)
        ' The newest window titled "Download" holds the saved file's path in its first text box.
        Dim janelaDownload = SWF.Application.OpenForms.Cast(Of SWF.Form)().Last(Function(f) f.Text = "Download")
        Dim caminho = janelaDownload.Controls.OfType(Of SWF.TextBox)().First().Text
        janelaDownload.Close()
        Return File.ReadAllBytes(caminho)
    End Function

    Private Shared Function Texto(b As Byte()) As String
        ' Code page 28591, ISO-8859-1, maps every byte to one character, so binary PDF content
        ' becomes searchable text without decode errors.
        Return System.Text.Encoding.GetEncoding(28591).GetString(b)
    End Function

    <Fact>
    Public Sub EFA02RegistoDeSumarios()
        Abre()
        ' The dialog is answered with btTodos before the report is made.
        Dim pdf = Texto(Imprime(Of EFA02)("btEFA02", Sub(f) Clica(f, "btTodos")))
        Assert.StartsWith("%PDF", pdf)
        Assert.Contains("Leitura de textos", pdf)
        Assert.Contains("Apresentação", pdf)
        ' The area and module names appear joined with "/".
        Assert.Contains("Linguagem " & Sufixo & "/Textos", pdf)
    End Sub

    <Fact>
    Public Sub EFA15HorasFrequentadas()
        Abre()
        Dim pdf = Texto(Imprime(Of EFA15)("btEFA04", Sub(f)
                                                         Acha(Of DateTimePicker)(f, "dtpInicio").Value = Today.AddDays(-30)
                                                         Clica(f, "btnGuardar")
                                                     End Sub))
        Assert.StartsWith("%PDF", pdf)
        ' Ana attended 3:30 of 4:30, Bruno 1:30 (justified absences still count as missed)
        Assert.Contains("Ana " & Sufixo & " | 03:30 | 77,8 | 4,7", pdf)
        ' Bruno's 01:30 of 04:30 gives 33,3, and 1.5 of 75 gives 2.
        Assert.Contains("Bruno " & Sufixo & " | 01:30 | 33,3 | 2", pdf)
    End Sub

    ' EFA16's options: from a month ago, area Linguagem, PDF or Excel.
    Private Function Opcoes16(excel As Boolean) As Action(Of SWF.Form)
        Return Sub(f)
                   Acha(Of DateTimePicker)(f, "dtpInicio").Value = Today.AddDays(-30)
                   ' The area is picked by its stored name, suffix included.
                   Acha(Of ComboBox)(f, "ComboBox1").SelectedValue = "Linguagem " & Sufixo
                   Acha(Of CheckBox)(f, "ckbExcel").Checked = excel
                   Clica(f, "btnGuardar")
               End Sub
    End Function

    <Fact>
    Public Sub EFA16MapaDeFaltasPdfEZip()
        Abre()
        ' 12 more units of the area: two pages of 11
        Dim area = CInt(Valor(BdItem.Efa, "SELECT Fk_Disciplina FROM Modulo m JOIN ModuloTurma mt ON mt.Fk_Modulo = m.Pk_Modulo WHERE mt.Pk_ModuloTurma = @p0", IdModulo))
        ' LC2 to LC13 join LC1, giving thirteen units of the area in the class.
        For i = 2 To 13
            Dim m = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, 'Unidade', @p1, 25)", area, "LC" & i & "_" & Sufixo)
            Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m, IdTurma)
        Next
        Dim pdf = Imprime(Of EFA16)("btEFA04", Opcoes16(False))
        ' The PDF bytes are opened in memory with PdfPig, and its page numbers start at 1.
        Using d = UglyToad.PdfPig.PdfDocument.Open(pdf)
            Assert.Equal(2, d.NumberOfPages)
            Assert.Contains("Ana " & Sufixo, d.GetPage(1).Text)
            Assert.Contains("LC9_" & Sufixo, d.GetPage(2).Text)
        End Using
        ' With Excel chosen, the same report arrives as a zip holding one sheet per page.
        Dim zip = Imprime(Of EFA16)("btEFA04", Opcoes16(True))
        Using z As New ICSharpCode.SharpZipLib.Zip.ZipFile(New MemoryStream(zip))
            Assert.Equal({"pag_1.xls", "pag_2.xls"}, z.Cast(Of ICSharpCode.SharpZipLib.Zip.ZipEntry)().Select(Function(e) e.Name))
            ' The sheet is SpreadsheetML text, so it is read as a string and searched for the
            ' workbook tag and a student.
            Using r As New StreamReader(z.GetInputStream(z.GetEntry("pag_1.xls")))
                Dim folha = r.ReadToEnd()
                Assert.Contains("<Workbook", folha)
                Assert.Contains("Ana " & Sufixo, folha)
            End Using
        End Using
    End Sub

End Class
