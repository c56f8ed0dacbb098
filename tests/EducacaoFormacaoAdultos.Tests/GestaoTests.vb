Imports System.Configuration
Imports System.Reflection
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports NPOI.HSSF.UserModel
Imports Xunit
Imports SWF = System.Windows.Forms

' Área Gestão on two classes each test inserts (names end in a unique suffix), starting in 2040 so the
' default date (this school year) takes them both.
Public Class GestaoTests

    ''' <summary>
    ''' Six hex characters of a new Guid, ending every class and student name so the counts can pick
    ''' out this test's rows.
    ''' </summary>
    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New()
        PreparaBd()
    End Sub

    ' Class A (10-01-2040): Ana (her own guardian), Bruno (guardian "Pai"), Carla; class B (01-12-2039): Duarte.
    Private Sub InsereTurmas()
        ' Class A starts on 10-01-2040 and class B on 01-12-2039, so a filter dated 01-01-2040
        ' falls between them.
        Dim a = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Inicio, Fim) VALUES (@p0, '2040-01-10', '2040-07-31')", "Gestão A " & Sufixo)
        Dim b = Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Inicio, Fim) VALUES (@p0, '2039-12-01', '2040-07-31')", "Gestão B " & Sufixo)
        ' Each entry is "name|guardian type|class key"; an empty type means the student has no
        ' guardian.
        For Each x In {"Ana|9|" & a, "Bruno|1|" & a, "Carla||" & a, "Duarte||" & b}
            Dim p = x.Split("|"c)
            Dim aluno = Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, Sexo, Email) VALUES (@p0, 'F', @p1)", p(0) & " " & Sufixo, p(0) & "@x.pt")
            ' Casting DBNull to Object gives both If branches the type Object, so
            ' Fk_EncarregadoEduc gets NULL when there is no guardian.
            Dim ee = If(p(1) = "", CType(DBNull.Value, Object), Exec(BdItem.Ident, "INSERT INTO EncarregadoEducacao (Nome, Tipo) VALUES (@p0, @p1)", "EE de " & p(0) & " " & Sufixo, CInt(p(1))))
            Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data, Fk_EncarregadoEduc) VALUES (@p0, @p1, '2040-01-10', @p2)", aluno, CInt(p(2)), ee)
        Next
    End Sub

    ' The section as the main form makes it; waits (at most 60 s) for the background load and its follow-up.
    Private Function Abre(menu As MenuGestao) As SWF.Form
        Dim janela = Mostra(menu)
        ' NomeUtilizador carries the suffix, so the RGPD log query can find this test's entry by
        ' user.
        UserHelper.TipoUtilizadorProgramaInovar = False
        UserHelper.NomeUtilizador = "gestao " & Sufixo
        UserHelper.UtilizadorProgramaPKProfessor = 0
        ' PopulateForm starts the load, and Espera must follow before any grid is read.
        menu.PopulateForm()
        Espera(menu)
        Return janela
    End Function

    ''' <summary>
    ''' Polls lblInfo every 20 ms, pumping messages so the result of the background load can reach
    ''' the form. If "Registos:" never appears within 60 s, the final assertion fails and shows the
    ''' label's text.
    ''' </summary>
    Private Sub Espera(menu As Control)
        Dim info = Acha(Of Label)(menu, "lblInfo")
        Dim fim = Now.AddSeconds(60)
        While Not info.Text.StartsWith("Registos:") AndAlso Now < fim
            SWF.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.StartsWith("Registos:", info.Text)
    End Sub

    Private Shared Function Linha(filtros As DataGridView, campo As String) As DataGridViewRow
        ' Column 3 holds the field name; First throws if no filter row has that name.
        Return filtros.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(3).Value) = campo)
    End Function

    ' Filter: class name contains the suffix, "Nome" shown and sorted descending.
    Private Sub Filtra(menu As Control)
        Dim filtros = Acha(Of DataGridView)(menu, "dgvFiltros")
        Dim turma = Linha(filtros, "Turma")
        ' Restricting Turma to the suffix keeps rows from other tests out, and showing Nome is
        ' what Logs counts.
        turma.Cells(4).Value = 3 : turma.Cells(5).Value = Sufixo
        Dim nome = Linha(filtros, "Nome")
        nome.Cells(0).Value = True : nome.Cells(2).Value = 2
        Clica(menu, "btnFilter")
    End Sub

    Private Function Nomes(menu As Control) As List(Of String)
        ' Reads the bound DataTable rather than the grid cells. CStr(r("Nome")) needs the Nome
        ' column to be shown, so call this only after Filtra.
        Dim dados = DirectCast(Acha(Of DataGridView)(menu, "dgvDados").DataSource, DataTable)
        Return dados.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nome"))).ToList()
    End Function

    Private Function Logs() As Integer
        ' Counts the entries from the filter view that name Ana, that is, each time her personal
        ' data was shown.
        Return CInt(Valor(BdItem.Efa, "SELECT COUNT(*) FROM RGPD_Log l JOIN RGPD_Log_Entidade e ON e.Fk_RGPD_Log = l.Pk_RGPD_Log WHERE l.Vista = 'Área Gestão-Filtros' AND e.Nome = @p0", "Ana " & Sufixo))
    End Function

    <Fact>
    Public Sub ListagemFiltradaPorData()
        InsereTurmas()
        Dim menu As New MenuGestao
        Using janela = Abre(menu)
            Dim dados = DirectCast(Acha(Of DataGridView)(menu, "dgvDados").DataSource, DataTable)
            ' Personal data hidden at start (and not logged), the ids never shown.
            Assert.True(dados.Columns.Contains("Turma"))
            Assert.True(dados.Columns.Contains("Início Turma"))
            Assert.False(dados.Columns.Contains("Nome"))
            Assert.False(dados.Columns.Contains("IdAluno"))
            Assert.Equal(False, Linha(Acha(Of DataGridView)(menu, "dgvFiltros"), "Email").Cells(0).Value)
            ' The default date takes both classes, so all four students are listed.
            Assert.Equal(4, dados.Rows.Cast(Of DataRow).Count(Function(r) CStr(r("Turma")).EndsWith(Sufixo)))

            ' From 01-01-2040 class B is gone.
            Acha(Of DateTimePicker)(menu, "dtpFiltro").Value = New Date(2040, 1, 1)
            ' Clearing the label makes Espera wait for the new load instead of returning on the
            ' old text.
            Acha(Of Label)(menu, "lblInfo").Text = ""
            Clica(menu, "btnUpdate")
            Espera(menu)
            Filtra(menu)
            ' Names come in descending order, and Duarte is gone along with class B.
            Assert.Equal({"Carla " & Sufixo, "Bruno " & Sufixo, "Ana " & Sufixo}, Nomes(menu))
            Assert.Equal("Registos: 3", Acha(Of Label)(menu, "lblInfo").Text)
            ' There is one entry for Ana, from the filter that showed Nome; the first load,
            ' without personal data, logged none.
            Assert.Equal(1, Logs())
            ' Detalhes lists the personal fields shown, and Valor reads a single value for this
            ' user's entry.
            Assert.Equal("Nome", Valor(BdItem.Efa, "SELECT Detalhes FROM RGPD_Log WHERE Vista = 'Área Gestão-Filtros' AND Utilizador = @p0", "gestao " & Sufixo))

            ' "Todos" ticks every field; "L" hides the personal data again and drops the filter.
            Dim combo = Acha(Of ComboBox)(menu, "cmbSelectFiltros")
            combo.SelectedIndex = 4
            SWF.Application.DoEvents()
            Assert.Equal(True, Linha(Acha(Of DataGridView)(menu, "dgvFiltros"), "Email").Cells(0).Value)
            ' The picker goes back to index 0 after applying its choice.
            Assert.Equal(0, combo.SelectedIndex)
            Clica(menu, "btLimpar")
            dados = DirectCast(Acha(Of DataGridView)(menu, "dgvDados").DataSource, DataTable)
            Assert.False(dados.Columns.Contains("Nome"))
            ' Three rows remain because the 2040 date still holds, so class B stays out.
            Assert.Equal(3, dados.Rows.Cast(Of DataRow).Count(Function(r) CStr(r("Turma")).EndsWith(Sufixo)))
        End Using
    End Sub

    <Fact>
    Public Sub ExportaExcel()
        InsereTurmas()
        Dim menu As New MenuGestao
        Using janela = Abre(menu)
            Filtra(menu)
            ' Counted after Filtra, so only the export's entry is added to it.
            Dim antes = Logs()
            Clica(menu, "btExcel")
            ' Takes the last open form titled "Download"; its first text box holds the path of the
            ' written file.
            Dim aviso = SWF.Application.OpenForms.Cast(Of SWF.Form).Last(Function(f) f.Text = "Download")
            Dim caminho = aviso.Controls.OfType(Of SWF.TextBox).First().Text
            aviso.Close()
            Assert.EndsWith("DadosFiltrados.xls", caminho)
            Dim folha = New HSSFWorkbook(IO.File.OpenRead(caminho)).GetSheetAt(0)
            ' NPOI's LastCellNum is one past the last cell index, so Range(0, LastCellNum) reads
            ' every header cell.
            Dim cab = Enumerable.Range(0, folha.GetRow(0).LastCellNum).Select(Function(i) folha.GetRow(0).GetCell(i).StringCellValue).ToList()
            Assert.Contains("Nome", cab)
            Assert.DoesNotContain("IdAluno", cab)
            Dim col = cab.IndexOf("Nome")
            ' LastRowNum is the index of the last row, so Range(1, LastRowNum) reads rows 1 to 4
            ' for four students, skipping the header.
            Dim linhas = Enumerable.Range(1, folha.LastRowNum).Select(Function(i) folha.GetRow(i).GetCell(col).StringCellValue).ToList()
            ' The date was not changed, so all four students appear, in the descending Nome order
            ' set by Filtra.
            Assert.Equal({"Duarte " & Sufixo, "Carla " & Sufixo, "Bruno " & Sufixo, "Ana " & Sufixo}, linhas)
            ' The export itself adds one log entry naming Ana.
            Assert.Equal(antes + 1, Logs())
        End Using
    End Sub

End Class
