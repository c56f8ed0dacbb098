Imports System.Configuration
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Bus
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' Alunos on students each test inserts: names end in a unique suffix, process numbers are random
' 9xxxxx. The program reads dates as the school's server did, in Portuguese (dd-mm-aaaa).
Public Class AlunosTests
    Implements IDisposable

    ''' <summary>
    ''' "r" plus five hex digits of a new GUID; xUnit makes a new instance per test, so each test's
    ''' names, codes and searches by Sufixo reach only its own rows.
    ''' </summary>
    Private ReadOnly Sufixo As String = "r" & Guid.NewGuid().ToString("N").Substring(0, 5)
    ''' <summary>
    ''' Random.Next(99999) gives 0 to 99998, so Processo is 900000 to 999998; the first test also
    ''' uses Processo + 1 and Processo + 2.
    ''' </summary>
    Private ReadOnly Processo As Integer = 900000 + New Random().Next(99999)
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this holds the culture from before
    ''' the switch to pt-PT, for Dispose to put back.
    ''' </summary>
    Private ReadOnly Cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' Set only by InsereAlunoComTurma; they stay 0 in tests that never call it.
    ''' </summary>
    Private IdTurma, IdMatricula, IdArea As Integer
    ''' <summary>
    ''' Unit letter ("A" or "B") to the id of the student's LinhaMatricula row for that unit, read
    ''' by CertificacaoPelaLista.
    ''' </summary>
    Private ReadOnly Linha As New Dictionary(Of String, Integer)

    Public Sub New()
        PreparaBd()
        ' Only the current thread changes, so the form code must run on this same thread to see
        ' dd-mm-aaaa dates.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-PT")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit calls this after each test, so a failing test still leaves the thread's culture as
        ' it found it.
        Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Private Function InsereAluno(nome As String, proc As Integer) As Integer
        ' Exec's result is used throughout as the new row's id; @p0 and @p1 take the extra
        ' arguments in order. IdentificacaoEditadaComCodigoPostal expects this type-3 'P123'
        ' document still stored as Passaporte after a save.
        Return Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso, Sexo, Nascimento, Id_TipoDocIdent, OutroDocIdent) VALUES (@p0, @p1, 'M', '1980-04-02', 3, 'P123')", nome, proc)
    End Function

    ' A class of this school year with the student: area "Área" with unit A (10 h, certified) and B (15 h), and a
    ' UFCD of 25 h certified.
    Private Function InsereAlunoComTurma() As Integer
        Dim aluno = InsereAluno("Rita " & Sufixo, Processo)
        ' The class runs from 2024-09-15 to 2025-07-31, inside the school year 2024 that Abre
        ' sets.
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Inicio, Fim, CodigoReferenciaUFCD) VALUES (@p0, '2024-09-15', '2025-07-31', 1)", "Turma " & Sufixo)
        IdMatricula = Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2024-09-15')", aluno, IdTurma)
        IdArea = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Área " & Sufixo)
        ' Each string is "unit|hours|date|evaluation". "B|15||" splits to {"B", "15", "", ""}, and
        ' NULLIF turns the empty date and evaluation into NULL, so only A starts out certified.
        For Each m In {"A|10|10-01-2025|Bom", "B|15||"}
            Dim p = m.Split("|"c)
            Dim idm = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, Horas) VALUES (@p0, @p1, @p2)", IdArea, "Unidade " & p(0), p(1))
            Dim mt = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", idm, IdTurma)
            ' LinhaMatricula ties the unit in this class to the enrolment, and its id is kept
            ' under the unit's letter.
            Linha(p(0)) = Exec(BdItem.Efa, "INSERT INTO LinhaMatricula (Fk_ModuloTurma, Fk_Matricula, Data, AvaliacaoDescritiva) VALUES (@p0, @p1, NULLIF(@p2, ''), NULLIF(@p3, ''))", mt, IdMatricula, p(2), p(3))
        Next
        ' The UFCD goes into the Misi database with Sufixo as its code; its id is then used as
        ' Fk_Modulo in the Efa database's ModuloUfcdTurma.
        Dim u = Exec(BdItem.Misi, "INSERT INTO Cursos_Ufcd (CodigoUFCD, Ufcd, Horas) VALUES (@p0, @p1, 25)", Sufixo, "UFCD " & Sufixo)
        Dim mu = Exec(BdItem.Efa, "INSERT INTO ModuloUfcdTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", u, IdTurma)
        ' The date is given as dd-mm-aaaa text, and HabilitacoesEHorasCertificadas expects it
        ' shown as "20-02-2025" with the UFCD marked certified.
        Exec(BdItem.Efa, "INSERT INTO LinhaMatriculaUfcd (Fk_ModuloUfcdTurma, Fk_Matricula, Data) VALUES (@p0, @p1, '20-02-2025')", mu, IdMatricula)
        Return aluno
    End Function

    ' The section as the main form makes it, for a user whose personal-data panels are masked; the search goes
    ' through all students unless said otherwise.
    Private Function Abre(menu As MenuAlunos, Optional todos As Boolean = True) As SWF.Form
        Dim janela = Mostra(menu)
        ' School 1 matches the Fk_Escola = 1 that NovoAlunoGravadoELido uses to predict the next
        ' process number.
        UserHelper.IDDaEscola = 1
        UserHelper.AnoLectivoInteiro = 2024
        UserHelper.TipoUtilizadorProgramaInovar = False
        ' The user name carries Sufixo, so DadosRevelamERegistam can find the RGPD log row written
        ' by this test's user.
        UserHelper.NomeUtilizador = "teste " & Sufixo
        UserHelper.UtilizadorProgramaPKProfessor = 0
        menu.PopulateForm()
        ' With the box cleared, ProcuraPorNumeroEPorNome expects only the enrolled Ana and Rita
        ' listed, leaving out Rui, who has no class.
        Acha(Of CheckBox)(menu, "ckbTodosOsAlunos").Checked = todos
        ' Lets the checkbox's change handling and any queued messages run before the test starts
        ' acting on the form.
        SWF.Application.DoEvents()
        Return janela
    End Function

    Private Shared Function Aviso() As List(Of String)
        ' Called before the action that raises the message; the returned list is read only after
        ' that action, and BtFechar closes the box.
        Return Responde(Sub(f) Clica(f, "BtFechar"))
    End Function

    Private Shared Sub Enter(caixa As TextBox, texto As String)
        caixa.Text = texto
        ' Setting Text alone is followed by an Enter key press raised on the box's first child
        ' control, as if typed there.
        Invoca(CType(caixa, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
        SWF.Application.DoEvents()
    End Sub

    Private Shared Sub DuploClique(grelha As DataGridView, coluna As Integer, linha As Integer)
        ' The cell is clicked first so it is the current cell when the double-click event arrives.
        ClicaCelula(grelha, coluna, linha)
        ' DataGridViewCellEventArgs takes the column first, then the row: DuploClique(g, 1, 0) is
        ' column 1 of the first row.
        Invoca(CType(grelha, SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(coluna, linha))
        SWF.Application.DoEvents()
    End Sub

    Private Shared Function Linhas(g As DataGridView) As List(Of String)
        ' One string per row, cell values joined by "|"; Convert.ToString turns Nothing and DBNull
        ' into "", so a row with two empty cells reads like "Unidade B|False||".
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of SWF.DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    Private Shared Function Texto(dentro As SWF.Control, nome As String) As String
        Return Acha(Of SWF.Control)(dentro, nome).Text
    End Function

    ''' <summary>
    ''' Keeps every AlunoEscolhido it is given, in order, under the menu's session id, for the first
    ''' test to compare.
    ''' </summary>
    Private Class Ouvinte
        Implements IHandle(Of Msg.AlunoEscolhido)
        Public ReadOnly Recebidos As New List(Of Msg.AlunoEscolhido)
        Public Sub New(sessao As String)
            Identity = sessao
        End Sub
        Public ReadOnly Property Identity As String Implements IHandle(Of Msg.AlunoEscolhido).Identity
        Public Sub React(message As Msg.AlunoEscolhido) Implements IHandle(Of Msg.AlunoEscolhido).React
            Recebidos.Add(message)
        End Sub
    End Class

    ' A number finds the one student and opens it (both tabs, AlunoEscolhido); a name with several matches lists
    ' them and a double click opens one; no match warns.
    <Fact>
    Public Sub ProcuraPorNumeroEPorNome()
        Dim aluno = InsereAlunoComTurma()
        Dim outro = InsereAluno("Ana " & Sufixo, Processo + 1)
        ' Ana is enrolled in the same class as Rita, while Rui below has no enrolment at all.
        Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2024-09-15')", outro, IdTurma)
        InsereAluno("Rui " & Sufixo, Processo + 2)
        Dim menu As New MenuAlunos
        Using Abre(menu, False)
            ' Registered only after Abre, so the single message expected below is the one raised
            ' by the number search.
            Dim ouvinte As New Ouvinte(menu.SessionId)
            Bus.Register(ouvinte)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Assert.Equal("Rita " & Sufixo, Texto(menu, "txtNomeAluno"))
            Assert.Equal(CStr(Processo), Texto(menu, "txtProcesso"))
            Assert.Equal("Turma " & Sufixo, Acha(Of ComboBox)(menu, "cmbCurriculo").Text)
            ' A one-item array: exactly one AlunoEscolhido, carrying the name, process number and
            ' student id.
            Assert.Equal({"Rita " & Sufixo & "|" & Processo & "|" & aluno}, ouvinte.Recebidos.Select(Function(m) m.DadosNovoAluno & "|" & m.Processo & "|" & m.pkAluno))

            Dim lista As List(Of String) = Nothing
            ' Armed before the name search: the results window's rows are copied first, then a
            ' double click on the first row opens that student, expected to be Ana.
            Responde(Sub(f)
                         Dim g = Acha(Of DataGridView)(f, "DGResultadosPesquisa")
                         lista = Linhas(g)
                         DuploClique(g, 1, 0)
                     End Sub)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), Sufixo)
            ' Rows read "process|name|…|student id|class id"; Rui is absent because the search is
            ' not over all students, and Ana's row comes first.
            Assert.Equal({Processo + 1 & "|Ana " & Sufixo & "||||" & outro & "|" & IdTurma, Processo & "|Rita " & Sufixo & "||||" & aluno & "|" & IdTurma},
                         lista.Select(Function(l) String.Join("|", l.Split("|"c).Select(Function(c, i) If(i = 2 OrElse i = 3 OrElse i = 4, "", c)))))
            Assert.Equal("Ana " & Sufixo, Texto(menu, "txtNomeAluno"))

            Dim nada = Aviso()
            ' "Zz" around the suffix matches no student, so only the zero-records message appears.
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), "Zz" & Sufixo & "Zz")
            Assert.Contains("Foram encontrados 0 registos.", nada)
        End Using
    End Sub

    ' A name shorter than three letters warns and is not searched (none found).
    <Fact>
    Public Sub NomeCurtoAvisaENaoProcura()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Dim depois As List(Of String) = Nothing
            ' The warning's handler arms a second Aviso before closing it, so depois gets the text
            ' of the message that follows the warning.
            Dim curto = Responde(Sub(f)
                                     depois = Aviso()
                                     Clica(f, "BtFechar")
                                 End Sub)
            ' Two characters, one under the three-character minimum.
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), "§§")
            Assert.Contains("Atenção!" & vbCrLf & "O critério de pesquisa tem poucos caracteres (minímo de três caracteres).", curto)
            Assert.Contains("Foram encontrados 0 registos.", depois)
        End Using
    End Sub

    ' "+" clears the tab; name, sex and birth date (from the date pop-up) are saved as a new student with the next
    ' process number, and read back by a search.
    <Fact>
    Public Sub NovoAlunoGravadoELido()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Clica(menu, "btNovo")
            Assert.Equal("", Texto(menu, "txtNomeAluno"))
            Acha(Of TextBox)(menu, "txtNomeAluno").Text = "Marta " & Sufixo
            Acha(Of RadioButton)(menu, "rbtSexoFeminino").Checked = True
            ' Document type 1 makes the number go to Bi, as the query below checks.
            Acha(Of ComboBox)(menu, "cmbTipoIdentificacao").SelectedValue = 1
            Acha(Of TextBox)(menu, "txtNIdentificacao1").Text = "12345678"
            ' Nationality 620 is read back below as "Portuguesa".
            Acha(Of ComboBox)(menu, "cmbNacionalidade").SelectedValue = 620
            ' Armed before the click on the masked date box, which opens the date pop-up that this
            ' handler fills and confirms.
            Responde(Sub(f)
                         Acha(Of SWF.Control)(f, "txtData").Text = "05-03-1990"
                         Clica(f, "cmdOK")
                     End Sub)
            Clica(menu, "msktxtDataNascimento")
            Assert.Equal("05-03-1990", Texto(menu, "msktxtDataNascimento"))
            ' Read before saving: the highest process number of school 1 plus one, the number the
            ' save is expected to give.
            Dim proximo = CInt(Valor(BdItem.Ident, "SELECT MAX(NumeroProcesso) + 1 FROM IdentAluno WHERE Fk_Escola = 1"))
            Dim msg = Aviso()
            Clica(menu, "btGravar")
            Assert.Contains("Dados gravados com sucesso.", msg)

            ' "05-03-1990" typed in pt-PT is stored as 1990-03-05, day and month swapped into ISO
            ' order.
            Dim id = CInt(Valor(BdItem.Ident, "SELECT Pk_IdentAluno FROM IdentAluno WHERE Nome = @p0 AND NumeroProcesso = @p1 AND Sexo = 'F' AND Nascimento = '1990-03-05' " &
                                "AND Bi = 12345678 AND Id_Nacionalidade = 620", "Marta " & Sufixo, proximo))
            ' Clearing the tab first makes the following search reload every field from the
            ' database.
            Clica(menu, "btNovo")
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(proximo))
            Assert.Equal({"Marta " & Sufixo, CStr(proximo), "05-03-1990", "Portuguesa"},
                         {Texto(menu, "txtNomeAluno"), Texto(menu, "txtProcesso"), Texto(menu, "msktxtDataNascimento"), Acha(Of ComboBox)(menu, "cmbNacionalidade").Text})
            Assert.True(Acha(Of RadioButton)(menu, "rbtSexoFeminino").Checked)
        End Using
    End Sub

    ' An opened student's fields edited and saved: the residence cascade and the postal code from the "?" look-up
    ' (typed locality, double click fills the three boxes) go to the record.
    <Fact>
    Public Sub IdentificacaoEditadaComCodigoPostal()
        Dim aluno = InsereAluno("Paulo " & Sufixo, Processo)
        ' Random.Next(999) gives 0 to 998, so the four-digit code is 9000 to 9998.
        Dim cp4 = CStr(9000 + New Random().Next(999))
        Dim idCp = Exec(BdItem.Misi, "INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade) VALUES (@p0, '123', @p1)", cp4, "Terra " & Sufixo)
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Acha(Of TextBox)(menu, "txtTelemovel").Text = "912345678"
            ' District, municipality and parish are set parent first; after the reload they are
            ' expected back by name.
            Acha(Of ComboBox)(menu, "cmbDistritoResidencia").SelectedValue = 11
            Acha(Of ComboBox)(menu, "cmbConcelhoResidencia").SelectedValue = 1106
            Acha(Of ComboBox)(menu, "cmbFreguesiaResidencia").SelectedValue = 110602
            ' The typed locality is what the "?" look-up searches by.
            Acha(Of TextBox)(menu, "txtLocalidade").Text = "Terra " & Sufixo
            Dim lista As List(Of String) = Nothing
            ' Handler for the look-up window: its rows are copied, then the first row's double
            ' click fills the three postal boxes.
            Responde(Sub(f)
                         Dim g = Acha(Of DataGridView)(f, "DGCTT")
                         lista = Linhas(g)
                         DuploClique(g, 0, 0)
                     End Sub)
            Clica(menu, "btProcurarLocalidade")
            ' The look-up row reads "cp4-CP3|locality|id|CP3|cp4", e.g. "9123-123|Terra
            ' r1a2b|id|123|9123" for cp4 9123.
            Assert.Equal({cp4 & "-123|Terra " & Sufixo & "|" & idCp & "|123|" & cp4}, lista)
            Assert.Equal({cp4, "123", "Terra " & Sufixo}, {Texto(menu, "txtCodPostal4"), Texto(menu, "txtCodPostal3"), Texto(menu, "txtLocalidade")})
            ' Only closes the save message; its text is not checked.
            Aviso()
            Clica(menu, "btGravar")
            ' MySQL's COUNT gives a 64-bit value, hence 1L. Passaporte = 'P123' shows the save
            ' kept the document inserted with the student.
            Assert.Equal(1L, Valor(BdItem.Ident, "SELECT COUNT(*) FROM IdentAluno WHERE Pk_IdentAluno = @p0 AND Telemovel = '912345678' AND Id_Freguesia_Residencia = 110602 " &
                                   "AND Id_Codigo_Postal = @p1 AND NumeroProcesso = @p2 AND Passaporte = 'P123'", aluno, idCp, Processo))

            ' Cleared and searched again so the residence combos are rebuilt from the saved
            ' record.
            Clica(menu, "btNovo")
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Assert.Equal({"Lisboa", "Lisboa", "Arroios", cp4}, {Acha(Of ComboBox)(menu, "cmbDistritoResidencia").Text, Acha(Of ComboBox)(menu, "cmbConcelhoResidencia").Text,
                                                               Acha(Of ComboBox)(menu, "cmbFreguesiaResidencia").Text, Texto(menu, "txtCodPostal4")})
        End Using
    End Sub

    ' Without a name or a sex nothing is saved; a bad date in the pop-up is refused and the pop-up stays.
    <Fact>
    Public Sub NomeSexoEDataInvalida()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Clica(menu, "btNovo")
            Dim msg = Aviso()
            Clica(menu, "btGravar")
            ' Both faults come in one message, each line ending in a line break.
            Assert.Contains("Não introduziu o nome do aluno." & vbCrLf & "Não indicou o sexo do(a) aluno(a)." & vbCrLf, msg)

            ' aberta records whether the pop-up is still shown after OK; the handler then closes
            ' it itself.
            Dim erro As List(Of String) = Nothing, aberta As Boolean
            Responde(Sub(f)
                         ' 31 February does not exist, so the date must be refused.
                         Acha(Of SWF.Control)(f, "txtData").Text = "31-02-2001"
                         erro = Aviso()
                         Clica(f, "cmdOK")
                         aberta = f.Visible
                         f.Close()
                     End Sub)
            Clica(menu, "msktxtDataNascimento")
            Assert.Contains("A data inserida para 'Data de Nascimento' é inválida !" & vbCrLf & "Formato da data : dd-mm-aaaa.", erro)
            Assert.True(aberta)
        End Using
    End Sub

    ' The masked panels show a reveal button; revealing shows the panel and logs who saw which student's data.
    <Fact>
    Public Sub DadosRevelamERegistam()
        Dim aluno = InsereAluno("Luís " & Sufixo, Processo)
        Dim menu As New MenuAlunos
        Using Abre(menu)
            ' Opening the student leaves its data panels masked until a reveal button is clicked.
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Assert.False(Acha(Of Panel)(menu, "pnlAluno").Visible)
            Assert.False(Acha(Of Panel)(menu, "pnlContactos").Visible)
            Clica(menu, "btRGPDpnlAluno")
            Assert.True(Acha(Of Panel)(menu, "pnlAluno").Visible)
            ' Revealing one panel leaves the other still hidden.
            Assert.False(Acha(Of Panel)(menu, "pnlContactos").Visible)
            ' The log row is found through its entity row, by student id and name, and reads
            ' view|user|module; the user is the name Abre set.
            Assert.Equal("Aluno-Identificação|teste " & Sufixo & "|InovarEFA", Valor(BdItem.Efa, "SELECT CONCAT(l.Vista, '|', l.Utilizador, '|', l.Modulo) FROM RGPD_Log l " &
                         "JOIN RGPD_Log_Entidade e ON e.Fk_RGPD_Log = l.Pk_RGPD_Log WHERE e.IdEntidade = @p0 AND e.Nome = @p1", aluno, "Luís " & Sufixo))
            ' The log's details name the fields the revealed panel shows, among them the birth
            ' date.
            Assert.Contains("Data de Nascimento", CStr(Valor(BdItem.Efa, "SELECT l.Detalhes FROM RGPD_Log l JOIN RGPD_Log_Entidade e ON e.Fk_RGPD_Log = l.Pk_RGPD_Log WHERE e.IdEntidade = @p0", aluno)))
        End Using
    End Sub

    ' "S" only says where the SIGE export is done; "W" stays hidden.
    <Fact>
    Public Sub SigeAvisaWinga()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Assert.False(Acha(Of Button)(menu, "btnSincronisacao").Visible)
            Dim msg = Aviso()
            Clica(menu, "btSige")
            Assert.Contains("A exportação para o SIGE deve ser feita no Inovar Alunos.", msg)
        End Using
    End Sub

    ' The student's class, its areas (with "Formação Tecnológica") and units with their certification, and the
    ' certified hours per area.
    <Fact>
    Public Sub HabilitacoesEHorasCertificadas()
        InsereAlunoComTurma()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Dim areas = Acha(Of ComboBox)(menu, "cmbAreas")
            ' The area list is a DataView whose "Value" column holds the names: the class's area,
            ' then "Formação Tecnológica" for the UFCDs.
            Assert.Equal({"Área " & Sufixo, "Formação Tecnológica"}, CType(areas.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CStr(r("Value"))))
            ' Row format is unit|certified|date|evaluation: A, with a date, counts as certified;
            ' B, with none, does not.
            Assert.Equal({"Unidade A|True|10-01-2025|Bom", "Unidade B|False||"}, Linhas(Acha(Of DataGridView)(menu, "DGHabilitacoesPorAluno")))
            ' Only certified hours count: the area has A's 10 h but not B's 15 h, and the
            ' certified UFCD gives 25.
            Assert.Equal({"Área " & Sufixo & "|10", "Formação Tecnológica|25"}, Linhas(Acha(Of DataGridView)(menu, "DGTotalHorasCertificadas")))
            ' After selecting value 3000, the grid is expected to list the UFCD as "code - name".
            areas.SelectedValue = 3000
            Assert.Equal({Sufixo & " - UFCD " & Sufixo & "|True|20-02-2025|"}, Linhas(Acha(Of DataGridView)(menu, "DGHabilitacoesPorAluno")))
        End Using
    End Sub

    ' "G" stores the completion date (a bad one is refused), the tab reloads with it; "X" asks and clears it.
    <Fact>
    Public Sub DataDeConclusaoGuardadaEApagada()
        Dim aluno = InsereAlunoComTurma()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Dim data = Acha(Of SWF.Control)(menu, "mskDataConclusaoCurso")
            ' The empty mask's text, kept to check that a course with no completion date shows the
            ' same.
            Dim semData = data.Text
            ' 31 February is invalid, so nothing may be stored yet.
            data.Text = "31-02-2025"
            Dim msg = Aviso()
            Clica(menu, "btGuardar")
            Assert.Contains("Data inválida!", msg)
            data.Text = "30-06-2025"
            msg = Aviso()
            Clica(menu, "btGuardar")
            Assert.Contains("Data guardada com sucesso!", msg)
            ' "30-06-2025" typed in pt-PT is stored as 30 June 2025 on the enrolment.
            Assert.Equal(New Date(2025, 6, 30), Valor(BdItem.Efa, "SELECT DataFinalizacaoDeCurso FROM Matricula WHERE Pk_Matricula = @p0", IdMatricula))
            Assert.Equal("30-06-2025", data.Text)
            ' another course of the student, with no completion date, shows none
            Dim outra = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Inicio, Fim) VALUES (@p0, '2025-09-15', '2026-07-31')", "Outra " & Sufixo)
            Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2025-09-15')", aluno, outra)
            ' Searched again so the new course shows up in cmbCurriculo.
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Dim cursos = Acha(Of ComboBox)(menu, "cmbCurriculo")
            ' IdTurma is selected first so that moving to outra is a change of course whichever
            ' one the search had picked.
            cursos.SelectedValue = IdTurma
            cursos.SelectedValue = outra
            Assert.Equal(semData, data.Text)
            ' Back on the first course, so the clearing below acts on IdMatricula's date.
            cursos.SelectedValue = IdTurma

            ' Answers yes to the confirmation that btApagaData raises.
            Dim pergunta = Responde(Sub(f) Clica(f, "BtSim"))
            Clica(menu, "btApagaData")
            Assert.Contains("Deseja apagar a data de conclusão do curso?", pergunta)
            Assert.IsType(Of DBNull)(Valor(BdItem.Efa, "SELECT DataFinalizacaoDeCurso FROM Matricula WHERE Pk_Matricula = @p0", IdMatricula))
        End Using
    End Sub

    ' A double click on an uncertified unit certifies it (a bad date refused); on a certified one, "A" removes it.
    <Fact>
    Public Sub CertificacaoPelaLista()
        InsereAlunoComTurma()
        Dim menu As New MenuAlunos
        Using Abre(menu)
            Enter(Acha(Of TextBox)(menu, "txtProcurar"), CStr(Processo))
            Dim g = Acha(Of DataGridView)(menu, "DGHabilitacoesPorAluno")
            Dim erro As List(Of String) = Nothing
            ' Handler for the certification window: an empty date is saved first and must be
            ' refused, then a valid date and evaluation are saved in the same window.
            Responde(Sub(f)
                         Acha(Of SWF.Control)(f, "lblData").Text = ""
                         erro = Aviso()
                         Clica(f, "btGravar")
                         Acha(Of SWF.Control)(f, "lblData").Text = "15-03-2025"
                         Acha(Of SWF.Control)(f, "txtAvaliacaoDescritiva").Text = "Muito bom"
                         Clica(f, "btGravar")
                     End Sub)
            ' Row 1 is Unidade B, the uncertified unit.
            DuploClique(g, 0, 1)
            Assert.Contains("A data da avaliação é invalida.", erro)
            Assert.Equal("15-03-2025|Muito bom", Valor(BdItem.Efa, "SELECT CONCAT(Data, '|', AvaliacaoDescritiva) FROM LinhaMatricula WHERE Pk_LinhaMatricula = @p0", Linha("B")))
            Assert.Equal("Unidade B|True|15-03-2025|Muito bom", Linhas(g)(1))

            ' For certified unit A (row 0) the window's "A" button removes the certification,
            ' leaving its date NULL and the row showing False.
            Responde(Sub(f) Clica(f, "btnApagar"))
            DuploClique(g, 0, 0)
            Assert.IsType(Of DBNull)(Valor(BdItem.Efa, "SELECT Data FROM LinhaMatricula WHERE Pk_LinhaMatricula = @p0", Linha("A")))
            Assert.Equal("Unidade A|False||", Linhas(g)(0))
        End Using
    End Sub

End Class
