Imports InovarMais.Core.Bus
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports G = Gizmox.WebGUI.Forms
Imports SWF = System.Windows.Forms

' The header strips (student, class picker) and the menu bar.
Public Class HeaderTests

    ''' <summary>
    ''' A test handler that keeps every message its React receives, so a test can check what was
    ''' published. Its Identity is the session id it was built with.
    ''' </summary>
    Private Class Ouvinte(Of T As MessageBase)
        Implements IHandle(Of T)
        Public ReadOnly Recebidas As New List(Of T)
        Public Sub New(sessao As String)
            Identity = sessao
        End Sub
        Public ReadOnly Property Identity As String Implements IHandle(Of T).Identity
        Public Sub React(message As T) Implements IHandle(Of T).React
            Recebidas.Add(message)
        End Sub
    End Class

    ''' <summary>
    ''' Eight hex characters of a new Guid, making the names inserted by each test distinct.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Each class gets its own course, with Profissional 1 and Niveis '2'. The foreign language
    ''' Inglês and the dates are fixed, while termo, consulta and director go straight into the row.
    ''' </summary>
    Private Shared Function NovaTurma(nome As String, Optional termo As Boolean = False, Optional consulta As Boolean = False, Optional director As Integer = 0) As Integer
        Dim curso = Exec(BdItem.Efa, "INSERT INTO Curso (Designacao, Profissional, Niveis) VALUES (@p0, 1, '2')", "Curso " & nome)
        Return Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao, Fk_Curso, Termo, Consulta, Fk_ProfessorDirectorTurma, LinguaEstrangeira, Inicio, Fim) VALUES (@p0, '', @p1, @p2, @p3, @p4, 'Inglês', '2024-09-15', '2025-06-30')",
                    nome, curso, termo, consulta, director)
    End Function

    Private Shared Sub ClicaMenu(header As Header, label As String)
        ' Raises the label's OnClick as a user's click would, then pumps messages so the handler's
        ' work takes effect before asserting.
        Invoca(Acha(Of SWF.Control)(header, label), "OnClick", EventArgs.Empty)
        SWF.Application.DoEvents()
    End Sub

    Private Shared Function ItensCombo(c As G.ComboBox) As List(Of String)
        ' GetItemText gives the text the combo shows for each item.
        Return c.Items.Cast(Of Object).Select(Function(i) c.GetItemText(i)).ToList()
    End Function

    ''' <summary>
    ''' UserHelper's profile settings are shared between tests. The tests set them and call this
    ''' again in Finally so they are left cleared.
    ''' </summary>
    Private Shared Sub SemPerfil()
        UserHelper.TipoUtilizadorProgramaProfessor = False
        UserHelper.TipoUtilizadorProgramaConsulta = False
        UserHelper.TipoUtilizadorProgramaAdministrador = False
        UserHelper.UtilizadorProgramaPKProfessor = 0
    End Sub

    ' Alunos shows the student strip; a chosen student shows "número - nome", the class and the photo.
    <Fact>
    Public Sub AlunoEscolhidoMostraNumeroNomeTurmaEFoto()
        ' A random six-digit process number; the second student takes num + 1.
        Dim u = Unico(), num = New Random().Next(100000, 999999)
        Dim pkAluno = CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (NumeroProcesso, Nome) VALUES (@p0, @p1)", num, "Ana Cabeçalho " & u))
        Dim pkTurma = NovaTurma("TH" & u)
        Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2024-09-15')", pkAluno, pkTurma)
        Dim semFoto = CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (NumeroProcesso, Nome) VALUES (@p0, @p1)", num + 1, "Rui Sem Foto " & u))
        ' A 3×4 PNG, so the image size tells this photo apart from the default picture checked at
        ' the end.
        Using ms As New IO.MemoryStream, bmp As New Drawing.Bitmap(3, 4)
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Exec(BdItem.Ident, "INSERT INTO FotosAlunos (Fk_IdentAluno, Foto) VALUES (@p0, @p1)", pkAluno, ms.ToArray())
        End Using
        Dim header As New Header
        UserHelper.EscolaNomeEscola = "Escola de Teste"
        Using janela = Mostra(header, 1000, 200)
            ' Opens the Alunos section, which shows the student strip.
            ClicaMenu(header, "lblAlunos")
            Dim etiqueta = Acha(Of G.Label)(header, "lblNomeAluno")
            Dim foto = Acha(Of SWF.Control)(header, "picboxFotografia").Controls(0)

            ' Published with the header's SessionId, the session the header's strip answers to.
            Bus.Publish(New Msg.AlunoEscolhido(header.SessionId, "Ana Cabeçalho " & u, num, pkAluno))
            SWF.Application.DoEvents()
            ' The text is "number - name", a blank line, then the class name.
            Assert.Equal(num & " - Ana Cabeçalho " & u & vbCrLf & vbCrLf & "TH" & u, etiqueta.Text)
            Assert.Equal(New Drawing.Size(3, 4), foto.BackgroundImage.Size)
            Assert.Contains("Escola de Teste", Textos(janela))

            ' A student without a photo gets the default picture back, and no class.
            Bus.Publish(New Msg.AlunoEscolhido(header.SessionId, "Rui Sem Foto " & u, num + 1, semFoto))
            SWF.Application.DoEvents()
            ' Rui has no enrolment, so the text ends right after the two line breaks.
            Assert.Equal((num + 1) & " - Rui Sem Foto " & u & vbCrLf & vbCrLf, etiqueta.Text)
            Assert.NotEqual(New Drawing.Size(3, 4), foto.BackgroundImage.Size)
        End Using
    End Sub

    ' A teacher's picker lists only the classes they teach or direct (closed ones marked); a pick
    ' publishes the class with its course's data.
    <Fact>
    Public Sub ProfessorEscolheUmaDasSuasTurmas()
        Dim u = Unico()
        Dim prof = CInt(Exec(BdItem.Ident, "INSERT INTO Professor (Nome) VALUES (@p0)", "Prof " & u))
        ' TM and TU are taught through a module and a UFCD, TD is directed and has Termo set, and
        ' TA has no link to the teacher.
        Dim comModulo = NovaTurma("TM" & u), dirigida = NovaTurma("TD" & u, termo:=True, director:=prof)
        Dim comUfcd = NovaTurma("TU" & u), alheia = NovaTurma("TA" & u)
        Dim mt = Exec(BdItem.Efa, "INSERT INTO ModuloTurma (Fk_Modulo, Fk_Turma) VALUES (0, @p0)", comModulo)
        Exec(BdItem.Efa, "INSERT INTO ProfessorModulo (Fk_ModuloTurma, Fk_Professor) VALUES (@p0, @p1)", mt, prof)
        Dim mu = Exec(BdItem.Efa, "INSERT INTO ModuloUfcdTurma (Fk_Modulo, Fk_Turma) VALUES (0, @p0)", comUfcd)
        Exec(BdItem.Efa, "INSERT INTO ProfessorUfcd (Fk_ModuloUfcdTurma, Fk_Professor) VALUES (@p0, @p1)", mu, prof)

        Dim header As New Header
        SemPerfil()
        UserHelper.TipoUtilizadorProgramaProfessor = True
        UserHelper.UtilizadorProgramaPKProfessor = prof
        Try
            Using janela = Mostra(header, 1000, 200)
                ClicaMenu(header, "lblSumarios")
                Dim combo = Acha(Of G.ComboBox)(header, "cmbTurma")
                ' Sorted because the picker's order is not asserted. TA is missing, and TD is
                ' marked "(encerrada)" because its Termo is set.
                Assert.Equal({"TD" & u & " (encerrada)", "TM" & u, "TU" & u}, ItensCombo(combo).OrderBy(Function(s) s).ToArray())
                ' Nothing is picked yet, so no class has been published before the listener is
                ' registered.
                Assert.Null(combo.SelectedItem)

                Dim ouvinte As New Ouvinte(Of Msg.TurmaSumariosAlterada)(header.SessionId)
                ' Registered before the pick, so Single finds exactly the one message the pick
                ' publishes.
                Bus.Register(ouvinte)
                combo.SelectedIndex = ItensCombo(combo).IndexOf("TM" & u)
                SWF.Application.DoEvents()
                Dim m = ouvinte.Recebidas.Single()
                Assert.Equal(comModulo, m.Pk_Turma)
                Assert.True(m.Tipo)
                ' Disciplina and Niveis carry the values NovaTurma stored for the class and its
                ' course.
                Assert.Equal("Inglês", m.Disciplina)
                Assert.Equal("2", m.Niveis)
            End Using
        Finally
            SemPerfil()
        End Try
    End Sub

    ' BarraMenu: a consultation user sees only Sumários and Sair, and only classes open to consultation.
    <Fact>
    Public Sub ConsultaVeSoSumariosETurmasAbertasAConsulta()
        Dim u = Unico()
        NovaTurma("TC" & u, consulta:=True)
        NovaTurma("TF" & u)
        Dim header As New Header
        SemPerfil()
        UserHelper.TipoUtilizadorProgramaConsulta = True
        Try
            Using janela = Mostra(header, 1000, 200)
                ' Checks all eight menu labels and keeps only the visible ones.
                Dim visiveis = {"lblAlunos", "LblInicial", "lblTurmas", "lblSumarios", "lblDiversos", "lblActas", "lblGestao", "lblSair"}.
                    Where(Function(n) Acha(Of SWF.Control)(header, n).Visible).ToArray()
                Assert.Equal({"lblSumarios", "lblSair"}, visiveis)

                ClicaMenu(header, "lblSumarios")
                Dim lbl = Acha(Of SWF.Control)(header, "lblSumarios")
                ' Gray marks the section that was chosen.
                Assert.Equal(Drawing.Color.Gray, lbl.BackColor)
                Dim itens = ItensCombo(Acha(Of G.ComboBox)(header, "cmbTurma"))
                Assert.Contains("TC" & u, itens)
                ' TF was not made open to consultation, so it is left out.
                Assert.DoesNotContain("TF" & u, itens)
            End Using
        Finally
            SemPerfil()
        End Try
    End Sub

End Class
