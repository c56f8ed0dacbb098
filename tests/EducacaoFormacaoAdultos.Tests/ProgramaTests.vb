Imports System.Globalization
Imports System.IO
Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' The running program as one whole, as ./run.sh starts it: the start, the logon of the seeded admin, the main form
' (collapse, each section from the menu bar on a class the test inserts, a print bar's list, a configuration save),
' then "Sair".
Public Class ProgramaTests
    Implements IDisposable

    Private ReadOnly Suf As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    Private ReadOnly Processo As Integer = 900000 + New Random().Next(99999)
    Private ReadOnly Cultura As CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private IdTurma As Integer

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ' One class of this school year (path 11) with area "Área <s>" and unit "UP<s>" taught by "Prof <s>"; student
    ' "Aluno <s>" enrolled, the unit in the student's record; one meeting of the class; user "Aa Programa <s>".
    Private Sub Insere()
        Dim prof = Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NomeReduzido) VALUES (@p0, @p0)", "Prof " & Suf)
        IdTurma = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Inicio, Fim, Fk_Curso, Fk_Escola) VALUES (@p0, @p0, CURDATE(), CURDATE() + INTERVAL 6 MONTH, 11, 1)", "Programa " & Suf)
        Dim area = Exec(BdItem.Efa, "INSERT INTO Disciplina (Designacao) VALUES (@p0)", "Área " & Suf)
        Dim m = Exec(BdItem.Efa, "INSERT INTO Modulo (Fk_Disciplina, Designacao, CodigoDesignativo, Horas) VALUES (@p0, @p1, @p2, 10)", area, "Unidade " & Suf, "UP" & Suf)
        Dim mt = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (@p0, @p1)", m, IdTurma)
        Exec(BdItem.Efa, "INSERT INTO ProfessorModulo (Fk_ModuloTurma, Fk_Professor) VALUES (@p0, @p1)", mt, prof)
        Dim aluno = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso) VALUES (@p0, @p1)", "Aluno " & Suf, Processo)
        Dim mat = Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_Situacao) VALUES (@p0, @p1, CURDATE(), 1)", aluno, IdTurma)
        Exec(BdItem.Efa, "INSERT INTO LinhaMatricula (Fk_ModuloTurma, Fk_Matricula) VALUES (@p0, @p1)", mt, mat)
        Dim sala = Exec(BdItem.Efa, "INSERT INTO Sala (Abreviatura) VALUES (@p0)", "S" & Suf)
        Exec(BdItem.Efa, "INSERT INTO EquipaPedagogicaActas (Fk_Turma, Fk_Sala, Data, Hora, NumAta, Fk_Presidente, Fk_Secretario, Acta) VALUES (@p0, @p1, CURDATE(), '14:30', 1, @p2, @p2, 'Acta')", IdTurma, sala, prof)
        Dim u = Exec(BdItem.Utilizadores, "INSERT INTO Utilizadores (Login, Senha, Sal) VALUES (@p0, SHA2(CONCAT(@p1, 'senha1'), 256), @p1)", "prog" & Suf, Guid.NewGuid().ToString("N"))
        Exec(BdItem.Efa, "INSERT INTO NomesUtilizadores (FK_Utilizador, Nome) VALUES (@p0, @p1)", u, "Aa Programa " & Suf)
    End Sub

    Private Shared Function Linhas(g As DataGridView) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of SWF.DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    ' The section the main form shows in its content panel.
    Private Shared Function Seccao(Of T As SWF.Control)(janela As SWF.Form) As T
        Return Acha(Of SWF.Control)(janela, "Conteudo").Controls.OfType(Of T)().Single(Function(c) c.Visible)
    End Function

    ' Clicks a label of the menu bar and checks that the section's grid holds a row with texto (after escolhe, a pick).
    Private Shared Function Abre(Of T As SWF.Control)(janela As SWF.Form, etiqueta As String, grelha As String, texto As String, Optional escolhe As Action(Of T) = Nothing) As T
        Clica(janela, etiqueta)
        Dim s = Seccao(Of T)(janela)
        escolhe?.Invoke(s)
        SWF.Application.DoEvents()
        Dim l = Linhas(Acha(Of DataGridView)(s, grelha))
        Assert.True(l.Any(Function(x) x.Contains(texto)), etiqueta & ": " & String.Join(" / ", l.Take(5)))
        Return s
    End Function

    <Fact>
    Public Sub ArrancaEntraAbreCadaSeccaoESai()
        PreparaBd()
        Insere()
        ' the start: a new session (the logon form sets up the host), then Application_Start on these databases
        Dim entrada As New frmLogin
        HttpContext.Current.Session.Clear()
        UserNameCache.RestartUsers() ' a new process reads the users' names afresh
        Dim app As New Global_asax
        app.Application_Start(app, EventArgs.Empty)
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-PT")

        ' the logon form: its notice closed, admin/admin and Enter in the password box
        Dim aviso = Responde(Sub(f) Clica(f, "BtFechar"))
        Dim janelaEntrada = Mostra(entrada, 900, 650)
        SWF.Application.DoEvents()
        Assert.Contains("Este módulo foi descontinuado e está integrado no Inovar Alunos. por favor aceda por lá.", aviso)
        Acha(Of TextBox)(janelaEntrada, "txtLogin").Text = "admin"
        Dim senha = Acha(Of TextBox)(janelaEntrada, "txtSenha")
        senha.Text = "admin"
        Invoca(CType(senha, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
        Assert.True(entrada.Session.IsLoggedOn)
        janelaEntrada.Close()

        ' the main form, as My.Application shows it after a logon
        Dim saida = Console.Out, escrito As New StringWriter
        Dim janela As SWF.Form = New frmInicial
        Try
            janela.Show()
            SWF.Application.DoEvents()
            Assert.Equal("Supervisor", UserHelper.TipoTipoUtilizadorPrograma)
            ' the session settings are loaded before the header's simple strip shows the school's name
            Assert.Equal(CStr(Valor(BdItem.Ident, "SELECT NomeEscola FROM Escola WHERE Pk_Escola = 1")), Acha(Of Label)(janela, "lblNomeEscola").Text)

            ' the collapse button hides the header and gives its height to the content; a second click restores it
            Dim cabecalho = Acha(Of SWF.Control)(janela, "Cabecalho"), conteudo = Acha(Of SWF.Control)(janela, "Conteudo"), altura = conteudo.Height
            Clica(janela, "btColapsar")
            Assert.Equal({False, 9, altura + 130}, {CObj(cabecalho.Visible), conteudo.Top, conteudo.Height})
            Clica(janela, "btColapsar")
            Assert.Equal({True, 139, altura}, {CObj(cabecalho.Visible), conteudo.Top, conteudo.Height})

            Dim faltas = Abre(Of MenuInicio)(janela, "LblInicial", "DGAluno", "Aluno " & Suf, Sub(s) Acha(Of ComboBox)(s, "cmbTurmas").SelectedValue = IdTurma)
            Dim alunos = Abre(Of MenuAlunos)(janela, "lblAlunos", "DGHabilitacoesPorAluno", "Unidade " & Suf, Sub(s)
                                                                                                                 Dim t = Acha(Of TextBox)(s, "txtProcurar")
                                                                                                                 t.Text = CStr(Processo)
                                                                                                                 Invoca(CType(t, SWF.Control).Controls(0), "OnKeyDown", New SWF.KeyEventArgs(SWF.Keys.Enter))
                                                                                                             End Sub)
            ' with the student's data shown, the Contactos group (postal code and its "?") lies whole in the content panel
            Clica(alunos, "btRGPDpnlAluno")
            Clica(alunos, "btRGPDpnlContactos")
            Dim ecra = Function(c As SWF.Control) c.RectangleToScreen(c.ClientRectangle)
            Assert.True(ecra(conteudo).Contains(ecra(Acha(Of SWF.Control)(alunos, "grpContactos"))))
            Abre(Of MenuTurmas)(janela, "lblTurmas", "DGPercursos", "Programa " & Suf)
            ' Sumários: the class picked in the header strip (a hidden one of Cursos/Turmas has the same name)
            Abre(Of MenuSumarios)(janela, "lblSumarios", "DGListaAreas", "UP" & Suf, Sub(s) CType(CType(janela, SWF.Control).Controls.Find("cmbTurma", True).Single(Function(c) c.Visible), ComboBox).SelectedValue = IdTurma)
            Dim actas = Abre(Of MenuActas)(janela, "lblActas", "DGListagemActas", "14:30", Sub(s) Acha(Of ComboBox)(s, "cmbTurma").SelectedValue = IdTurma)
            ' the print bar fills its 25-px table row, as designed (no margin unless one is set)
            Assert.Equal(25, Acha(Of SWF.Control)(actas, "BarraImpressoes1").Height)
            ' "?" of the Atas print bar lists its reports; a double click on EFA17 prints the clicked meeting's notice
            ClicaCelula(Acha(Of DataGridView)(actas, "DGListagemActas"), 0, 0)
            Dim pdf = Download("convocatoria.pdf")
            File.Delete(pdf)
            Dim relatorios As List(Of String) = Nothing
            Responde(Sub(f)
                         Dim g = Acha(Of DataGridView)(f, "DGListagemRelatorios")
                         relatorios = Linhas(g).Select(Function(l) l.Split("|"c)(0)).ToList()
                         ClicaCelula(g, 1, 0)
                         Invoca(CType(g, SWF.Control).Controls(0), "OnCellDoubleClick", New SWF.DataGridViewCellEventArgs(1, 0))
                     End Sub)
            Clica(actas, "btListagemReports")
            Assert.Equal({"EFA17", "EFA18"}, relatorios)
            Assert.Contains("Programa " & Suf, Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(pdf)))
            Abre(Of MenuGestao)(janela, "lblGestao", "dgvDados", "Programa " & Suf, Sub(s)
                                                                                      Dim info = Acha(Of Label)(s, "lblInfo"), fim = Now.AddSeconds(30)
                                                                                      While Not info.Text.StartsWith("Registos:") AndAlso Now < fim
                                                                                          SWF.Application.DoEvents()
                                                                                          Threading.Thread.Sleep(20)
                                                                                      End While
                                                                                  End Sub)
            Dim diversos = Abre(Of MenuDiversos)(janela, "lblDiversos", "DGUtilizadores", "Aa Programa " & Suf, Sub(s) Acha(Of TabControl)(s, "TabDiversos").SelectedIndex = 1)
            ' a section is built once; saving the configuration rebuilds Diversos (FazReset)
            Clica(janela, "LblInicial")
            Assert.Same(faltas, Seccao(Of MenuInicio)(janela))
            Clica(janela, "lblDiversos")
            Acha(Of TabControl)(diversos, "TabDiversos").SelectedIndex = 2
            Responde(Sub(f) Clica(f, "BtFechar"))
            Clica(Acha(Of SWF.Control)(diversos, "DadosConfiguracoes1"), "btGravar")
            Assert.NotSame(diversos, Seccao(Of MenuDiversos)(janela))

            ' Sair: the session signed out and its windows closed
            Console.SetOut(escrito)
            Clica(janela, "lblSair")
            Assert.Contains("Redirect: Inicial.wgx", escrito.ToString())
            Assert.True(janela.IsDisposed OrElse Not janela.Visible)
            Assert.False(entrada.Session.IsLoggedOn)
            Assert.Equal(True, HttpContext.Current.Session("MyUserLoggedOff"))
        Finally
            Console.SetOut(saida)
            If Not janela.IsDisposed Then janela.Close()
        End Try
    End Sub

End Class
