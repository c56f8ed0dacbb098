Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Faltas on a class each test inserts: area "Linguagem" (UC-B and UC-A, 10 h each) and
' "Matemática" (UC-M, 10 h); Bruno (proc. 1) absent 1 h; Ana (proc. 2) absent 3 h and 1 h justified
' in UC-A, 0:30 recovered in UC-B and present (00:00) once: 4 of 30 h not recovered, over 10 %.
Public Class FaltasTests

    ''' <summary>
    ''' Six hex characters of a new Guid, added to every inserted name so this test's rows can be
    ''' told apart from any other rows in the same database.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>
    ''' Key of the class that Insere creates. Abre picks it in cmbTurmas, and TodasAsInjustificadas
    ''' picks it later by hand.
    ''' </summary>
    Private IdTurma As Integer
    ''' <summary>
    ''' Ausencia keys, written as "student date", for example "Ana 2024-10-01". Each student has one
    ''' absence per date in the data, so no entry overwrites another.
    ''' </summary>
    Private ReadOnly Aus As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so PreparaBd runs before every test. The rows
    ''' themselves are only inserted when Abre calls Insere.
    ''' </summary>
    Public Sub New()
        PreparaBd()
    End Sub

    Private Sub Insere()
        ' The class runs from a month ago to six months ahead, so it is current on whatever day
        ' the test runs.
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim) VALUES (@p0, @p0, CURDATE() - INTERVAL 1 MONTH, CURDATE() + INTERVAL 6 MONTH)", "Faltas " & Sufixo)
        Dim alunos As New Dictionary(Of String, Integer)
        For Each a In {"Ana", "Bruno"}
            ' Bruno gets process number 1 and Ana gets 2, so the default order lists Bruno first
            ' and only alphabetical order puts Ana on top.
            Dim id = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", a & " " & Sufixo, If(a = "Ana", 2, 1))
            Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao) VALUES (@p0, @p1, CURDATE(), 1)", id, IdTurma)
            alunos(a) = id
        Next
        Dim mods As New Dictionary(Of String, Integer), areas As New Dictionary(Of String, Integer)
        ' Each entry is "code area". Splitting on the space gives the module code in p(0) and the
        ' area in p(1).
        For Each m In {"UC-B Linguagem", "UC-A Linguagem", "UC-M Matemática"}
            Dim p = m.Split(" "c)
            ' An area is inserted once per distinct name, so UC-B and UC-A share Linguagem and
            ' their hours add up to its 20 h.
            If Not areas.ContainsKey(p(1)) Then areas(p(1)) = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", p(1) & " " & Sufixo)
            Dim idm = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, @p1, @p2, 10)", areas(p(1)), "Unidade " & p(0), p(0))
            ' mods maps each code to its ModuloTurma key, which is what a summary's Fk_Modulo
            ' takes.
            mods(p(0)) = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", idm, IdTurma)
        Next
        ' aluno, módulo, data e hora, ausência, justificada, recuperada
        For Each f In {"Ana UC-A 2024-10-01 09:00 03:00 0 0", "Ana UC-A 2024-10-03 09:00 01:00 1 0", "Ana UC-B 2024-10-02 14:00 00:30 0 1",
                       "Ana UC-B 2024-10-04 14:00 00:00 0 0", "Bruno UC-B 2024-10-02 14:00 01:00 0 0"}
            ' Fields are student, code, date, start time, hours absent, justified flag and
            ' recovered flag. Every summary ends at 17:00 whatever its start.
            Dim p = f.Split(" "c)
            ' The area is chosen from the code: only UC-M goes to Matemática, and every other code
            ' goes to Linguagem.
            Dim s = Exec(BdItem.Efa, "INSERT INTO Sumario (Fk_Modulo, TipoModulo, Data, HoraInicio, HoraFim, Fk_Turma, Fk_Disciplina) VALUES (@p0, 'Escolar', @p1, @p2, '17:00', @p3, @p4)",
                         mods(p(1)), p(2), p(3), IdTurma, areas(If(p(1) = "UC-M", "Matemática", "Linguagem")))
            ' "1" becomes True for Justificada and Recuperada; any other text becomes False.
            Aus(p(0) & " " & p(2)) = Exec(BdItem.Efa, "INSERT INTO Ausencia (Fk_Sumario, Fk_Aluno, HorasAusencia, Justificada, Recuperada) VALUES (@p0, @p1, @p2, @p3, @p4)",
                                          s, alunos(p(0)), p(4), p(5) = "1", p(6) = "1")
        Next
    End Sub

    ' The section as the main form makes it, for an administrator, with the test's class picked.
    Private Function Abre(menu As Control, Optional alfabetica As Boolean = False, Optional turma As Boolean = True) As SWF.Form
        ' Rows are inserted before the form is shown, so the first Populate already finds the
        ' class and its students.
        Insere()
        Dim janela = Mostra(menu)
        ' UserHelper's settings are shared state. They are set here, before Populate is called, so
        ' the section loads as an administrator with the chosen ordering.
        UserHelper.TipoUtilizadorProgramaAdministrador = True
        UserHelper.TipoUtilizadorProgramaProfessor = False
        UserHelper.UsaOrdenacaoAlfabetica = alfabetica
        ' Populate is called late-bound by name, so each menu passed in must expose a public
        ' Populate method.
        CallByName(menu, "Populate", CallType.Method)
        ' Setting SelectedValue picks the test class, and DoEvents then lets the handlers it
        ' raised fill the grids. With turma False the picker stays empty.
        If turma Then Acha(Of ComboBox)(menu, "cmbTurmas").SelectedValue = IdTurma
        SWF.Application.DoEvents()
        Return janela
    End Function

    ' A person's click on a check box cell: under Mono the box changes on the mouse click that follows
    ' ClicaCelula's button down and up.
    Private Sub Marca(g As DataGridView, coluna As Integer, linha As Integer)
        ClicaCelula(g, coluna, linha)
        ' The Gizmox grid's first child control is taken as the native WinForms grid; its display
        ' rectangle for the cell gives the point to click.
        Dim nativa = CType(g, SWF.Control).Controls(0), r = DirectCast(nativa, SWF.DataGridView).GetCellDisplayRectangle(coluna, linha, False)
        ' Clicks the centre of the cell; integer division keeps the coordinates whole.
        Invoca(nativa, "OnMouseClick", New SWF.MouseEventArgs(SWF.MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
        SWF.Application.DoEvents()
    End Sub

    Private Function Grelha(menu As Control, nome As String) As DataGridView
        Return Acha(Of DataGridView)(menu, nome)
    End Function

    Private Function Linhas(g As DataGridView) As List(Of String)
        ' Builds one string per row, with the cell values joined by "|". Convert.ToString turns
        ' Nothing into an empty string, so an empty cell keeps its place.
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of SWF.DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    <Fact>
    Public Sub TurmaAlunoAreaModuloFaltas()
        Dim menu As New MenuInicio
        Using Abre(menu)
            Dim al = Grelha(menu, "DGAluno")
            ' Percentages are absent hours over the 30 h of the modules. Bruno has 1/30 = 3,3, and
            ' Ana has (3 + 1)/30 = 13,3, with the 0:30 recovered left out. Replace makes the
            ' decimal mark a comma in any culture.
            Assert.Equal({"1|Bruno " & Sufixo & "|M|3,3", "2|Ana " & Sufixo & "|M|13,3"}, Linhas(al).Select(Function(l) l.Replace(".", ",")))
            ' Ana's percentage cell is coloured because she is over 10 %.
            Assert.Equal(Color.LightCoral, al.Rows(1).Cells(3).Style.BackColor)
            ' Bruno's row, at 3,3 %, stays uncoloured.
            Assert.NotEqual(Color.LightCoral, al.Rows(0).Cells(0).Style.BackColor)

            ' Column 1 of row 1 is Ana; clicking it loads her areas.
            ClicaCelula(al, 1, 1)
            Dim areas = Linhas(Grelha(menu, "DGDisciplina")).Select(Function(l) l.Replace(".", ",")).ToList()
            ' Linguagem shows 20 h, 4,5 h absent (3 + 1 + 0:30) and 0,5 h recovered. The rows are
            ' sorted here because the grid's own order is not asserted.
            Assert.Equal({"Linguagem " & Sufixo & "|20|4,5|0,5", "Matemática " & Sufixo & "|10|0|0"}, areas.OrderBy(Function(l) l))

            ' FindIndex runs on the unsorted list, so it gives the grid row of Linguagem.
            ClicaCelula(Grelha(menu, "DGDisciplina"), 0, areas.FindIndex(Function(l) l.StartsWith("Linguagem")))
            ' UC-A counts one unjustified and one justified absence. UC-B counts only the
            ' recovered 0:30; the 00:00 presence is not counted.
            Assert.Equal({"UC-A|Unidade UC-A|1|1", "UC-B|Unidade UC-B|1|0"}, Linhas(Grelha(menu, "DGModulos")))

            ClicaCelula(Grelha(menu, "DGModulos"), 0, 0)
            ' UC-A's absences come newest first, and the last two columns are J and R.
            Assert.Equal({"03-10-2024 09:00|01:00|True|False", "01-10-2024 09:00|03:00|False|False"}, Linhas(Grelha(menu, "DGFaltas")))
        End Using
    End Sub

    ' Alphabetical order when the setting says so.
    <Fact>
    Public Sub OrdemAlfabetica()
        Dim menu As New MenuInicio
        Using Abre(menu, True)
            ' With alphabetical order, Ana (proc. 2) comes before Bruno (proc. 1).
            Assert.StartsWith("2|Ana", Linhas(Grelha(menu, "DGAluno"))(0))
        End Using
    End Sub

    ' Ticking J and R of an absence saves it at once; the module totals follow on the next click.
    <Fact>
    Public Sub JustificaERecuperaGuarda()
        Dim menu As New MenuInicio
        Using Abre(menu)
            ClicaCelula(Grelha(menu, "DGAluno"), 1, 1)
            Dim areas = Linhas(Grelha(menu, "DGDisciplina"))
            ClicaCelula(Grelha(menu, "DGDisciplina"), 0, areas.FindIndex(Function(l) l.StartsWith("Linguagem")))
            ClicaCelula(Grelha(menu, "DGModulos"), 0, 0)
            Dim faltas = Grelha(menu, "DGFaltas")
            ' Row 1 is the 01-10 absence of 3 h. Column 2 is J and column 3 is R.
            Marca(faltas, 2, 1)
            Marca(faltas, 3, 1)
            ' Both flags are read straight from the database, which shows the ticks were saved
            ' with no further action.
            Assert.Equal({True, True}, {CBool(Valor(BdItem.Efa, "SELECT Justificada FROM Ausencia WHERE Pk_Ausencia = @p0", Aus("Ana 2024-10-01"))),
                                  CBool(Valor(BdItem.Efa, "SELECT Recuperada FROM Ausencia WHERE Pk_Ausencia = @p0", Aus("Ana 2024-10-01")))})
            ClicaCelula(Grelha(menu, "DGDisciplina"), 0, areas.FindIndex(Function(l) l.StartsWith("Linguagem")))
            ' After the J tick UC-A has no unjustified absence and two justified ones, so 1|1
            ' becomes 0|2.
            Assert.Equal("UC-A|Unidade UC-A|0|2", Linhas(Grelha(menu, "DGModulos"))(0))
            ' Reselecting UC-A reloads the same DGFaltas grid object, which faltas still refers
            ' to.
            ClicaCelula(Grelha(menu, "DGModulos"), 0, 0)
            ' A second click on J unticks it and saves False, while R stays ticked.
            Marca(faltas, 2, 1)
            Assert.False(CBool(Valor(BdItem.Efa, "SELECT Justificada FROM Ausencia WHERE Pk_Ausencia = @p0", Aus("Ana 2024-10-01"))))
        End Using
    End Sub

    ' Every unjustified absence of the clicked student, recovered ones included, newest first; nothing while no
    ' class and so no student is listed.
    <Fact>
    Public Sub TodasAsInjustificadas()
        Dim menu As New MenuInicio
        Using Abre(menu, turma:=False)
            ' Button1 is clicked with no class picked, so there is no student to list absences
            ' for.
            Clica(menu, "Button1")
            Assert.Empty(Linhas(Grelha(menu, "DGFaltas")))
            Escolhe(Acha(Of ComboBox)(menu, "cmbTurmas"), IdTurma)
            ClicaCelula(Grelha(menu, "DGAluno"), 1, 1)
            Clica(menu, "Button1")
            ' The justified 03-10 absence and the 00:00 presence are left out, while the recovered
            ' 02-10 absence stays.
            Assert.Equal({"02-10-2024 14:00|00:30|False|True", "01-10-2024 09:00|03:00|False|False"}, Linhas(Grelha(menu, "DGFaltas")))
        End Using
    End Sub

    ' With summaries by discipline: the area's absences come directly, and the same list of all.
    <Fact>
    Public Sub PorDisciplina_AreaFaltasEInjustificadas()
        Dim menu As New MenuInicioPorDisciplina
        Using Abre(menu)
            Dim al = Grelha(menu, "DGAluno")
            Assert.Equal({"1|Bruno " & Sufixo & "|M|3,3", "2|Ana " & Sufixo & "|M|13,3"}, Linhas(al).Select(Function(l) l.Replace(".", ",")))
            ' This form colours the number cell of Ana's row rather than the percentage cell.
            Assert.Equal(Color.LightCoral, al.Rows(1).Cells(0).Style.BackColor)
            ClicaCelula(al, 1, 1)
            Dim areas = Linhas(Grelha(menu, "DGDisciplina")).Select(Function(l) l.Replace(".", ",")).ToList()
            Assert.Equal({"Linguagem " & Sufixo & "|20|4,5|0,5", "Matemática " & Sufixo & "|10|0|0"}, areas.OrderBy(Function(l) l))
            ClicaCelula(Grelha(menu, "DGDisciplina"), 0, areas.FindIndex(Function(l) l.StartsWith("Linguagem")))
            Dim faltas = Grelha(menu, "DGFaltas")
            ' Clicking the area lists the absences of both of its modules together, newest first.
            Assert.Equal({"03-10-2024 09:00|01:00|True|False", "02-10-2024 14:00|00:30|False|True", "01-10-2024 09:00|03:00|False|False"}, Linhas(faltas))
            ' Row 2 here is the 01-10 absence.
            Marca(faltas, 2, 2)
            Assert.True(CBool(Valor(BdItem.Efa, "SELECT Justificada FROM Ausencia WHERE Pk_Ausencia = @p0", Aus("Ana 2024-10-01"))))
            Clica(menu, "Button1")
            ' After the J tick only the recovered 02-10 absence is still unjustified, and this
            ' list shows the date without the time.
            Assert.Equal({"02-10-2024|00:30|False|True"}, Linhas(faltas))
        End Using
    End Sub

End Class
