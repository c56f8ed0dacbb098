Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.[Shared]
Imports Xunit
Imports SWF = System.Windows.Forms

' The first-commit classes that nothing opens (issue 16, item 2): what they call, through the class itself.
Public Class RestoTests

    Private ReadOnly Sufixo As String = Guid.NewGuid().ToString("N").Substring(0, 6)
    Private Shared ReadOnly Args As Object() = {New Object, EventArgs.Empty}

    <Fact>
    Public Sub DocentesAcrescentaListaEEdita()
        Dim proc = CInt(Now.Ticks Mod 100000000) + 1000
        Dim pk = CInt(Exec(BdItem.Ident, "INSERT INTO Professor (Nome, NomeReduzido, NumeroProcesso) VALUES (@p0, 'Doc', @p1)", "Docente " & Sufixo, proc))
        Dim j As New JAdiconarDocente
        j.PopulateForm()
        Dim g = Acha(Of DataGridView)(j, "DGEditarDocente")
        Dim linha = g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Tag.Pk_Docente = pk)
        linha.Cells(2).Value = True
        Invoca(j, "btOK_Click", Args)
        Assert.True(New InovarServices.EducacaoFormacaoAdultos.DiversosService().VerificaDocenteJaExistente(proc))

        Dim menu As New MenuDiversosDocentes
        Dim janela = Mostra(menu)
        menu.PopulateForm()
        Dim lista = Acha(Of DataGridView)(menu, "DGListaDocentes")
        Assert.Contains(lista.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = "Docente " & Sufixo)
        janela.Close()

        Dim e As New JEditarDocente
        e.PopulateForm(pk, "Docente " & Sufixo, "D. " & Sufixo, 123456789, 12345678, "d@x.pt", "210000000", proc)
        Invoca(e, "btGuardar_Click", Args)
        Assert.Equal("D. " & Sufixo, Valor(BdItem.Ident, "SELECT NomeReduzido FROM Professor WHERE Pk_Professor = @p0", pk))
        Assert.Equal("12345678", Valor(BdItem.Ident, "SELECT BI FROM Professor WHERE Pk_Professor = @p0", pk))
    End Sub

    <Fact>
    Public Sub RegistoDadosGuardaOProprioComoEncarregado()
        Dim aluno = CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso, Sexo, Telemovel) VALUES (@p0, 1, 'F', '')", "Aluna " & Sufixo))
        Dim turma = CInt(Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao) VALUES (@p0, 'EFA')", "T" & Sufixo))
        Dim mat = CInt(Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2024-09-15')", aluno, turma))
        Dim f As New JRegistoDados With {.IDAluno = aluno, .IDMatricula = mat, .IDContratoME = 1, .InicioData = "", .Validade = ""}
        f.PopulateForm()
        Acha(Of TextBox)(f, "TxtNomeEncarregadoEducacao").Text = "Aluna " & Sufixo
        Acha(Of TextBox)(f, "TxtTelemovel").Text = "912345678"
        Invoca(f, "BtGravar_Click", Args)
        Dim ee = CInt(Valor(BdItem.Efa, "SELECT Fk_EncarregadoEduc FROM Matricula WHERE Pk_Matricula = @p0", mat))
        Assert.Equal("Aluna " & Sufixo, Valor(BdItem.Ident, "SELECT Nome FROM EncarregadoEducacao WHERE Pk_EncarregadoEducacao = @p0", ee))

        Dim f2 As New JRegistoDados With {.IDAluno = aluno, .IDMatricula = mat, .Fk_EncarregadoEdu = ee, .IDContratoME = 1, .InicioData = "", .Validade = ""}
        f2.PopulateForm()
        Assert.Equal("912345678", Acha(Of TextBox)(f2, "TxtTelemovel").Text)
        f2.Dispose()

        Dim p As New JSeleccionarProfissao
        p.PopulateForm()
        Acha(Of TextBox)(p, "txtProc").Text = "Caixeiro"
        Assert.Contains(Acha(Of ListBox)(p, "lstProfissao").Items.Cast(Of MeuItemData), Function(i) i.ToString().Contains("Vendedor"))
    End Sub

    <Fact>
    Public Sub SigeEnviaATurmaERegista()
        Dim aluno = CInt(Exec(BdItem.Ident, "INSERT INTO IdentAluno (Nome, NumeroProcesso, Sexo) VALUES (@p0, 7, 'M')", "Aluno " & Sufixo))
        Dim turma = CInt(Exec(BdItem.Efa, "INSERT INTO Turma (Nome, Designacao) VALUES (@p0, 'EFA')", "T" & Sufixo))
        Exec(BdItem.Efa, "INSERT INTO Matricula (Fk_Aluno, Fk_Turma, Data) VALUES (@p0, @p1, '2024-09-15')", aluno, turma)
        Assert.Equal(1, New InovarServices.GLOBAL_.Sige2Service().ActualizaDadosAlunosTurmasSigeEFA(turma, "ESX", 0))
        Assert.Contains("Aluno " & Sufixo, IO.File.ReadAllText(Sige.SigeServidor.Ficheiro))
        Dim escola = 9000 + CInt(Now.Ticks Mod 1000)
        Dim log As New InovarServices.EnsinoBasico.LogService("Admin", "127.0.0.1")
        log.GravaLOGSige(escola, 2024, "ACTUALIZAR ALUNOS E TURMAS", New Dictionary(Of Integer, String) From {{1, "Escola#" & Sufixo}})
        Assert.Equal(Sufixo, log.DaListaAbreviaturasEscolaSIGE(escola, 2024)(1))
    End Sub

    <Fact>
    Public Sub RgpdLogsMostraOsRegistos()
        Exec(BdItem.Efa, "INSERT INTO RGPD_Log (Data, Vista, Utilizador) VALUES (NOW(), @p0, 'admin')", "Vista " & Sufixo)
        Dim f As New RGPD_LogSearcher
        Dim t = CType(Acha(Of DataGridView)(f, "dgLogs").DataSource, DataTable)
        Assert.Contains(t.Rows.Cast(Of DataRow), Function(r) CStr(r("Vista")) = "Vista " & Sufixo)
    End Sub

End Class
