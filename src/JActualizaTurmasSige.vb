' A web form that sends students and classes to the S.I.G.E program, choosing SIGE 2 or SIGE 3
' from the current school's flags, or moves all students there to no class. PopulateForm must run
' first: it sets the title, creates ServicoSige3 for SIGE 3 schools and fills the school combo.
' Picking a school loads its classes into the grid, and each row keeps its Turma object in Tag.
' cmdGo checks the connection and that a row is ticked, then asks for confirmation before
' ActualizaDados runs. The Inicio flag and cmbEscola.Tag decide when a combo change reloads the
' grid.
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Forms
Imports Microsoft.VisualBasic
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports SubSonic

Public Class JActualizaTurmasSige
    Inherits InovarMais.Core.Web.FormBase

    Private ServicoSige2 As New InovarServices.GLOBAL_.Sige2Service()
    ''' <summary>
    ''' Stays Nothing until PopulateForm finds a SIGE 3 school; cmdGo and AnulaTurmas call it on
    ''' SIGE 3 paths.
    ''' </summary>
    Private ServicoSige3 As InovarServices.GLOBAL_.ISige3Service = Nothing

    ''' <summary>
    ''' True while the combo is being filled, so cmbEscola_SelectedValueChanged ignores the changes
    ''' that binding raises.
    ''' </summary>
    Dim Inicio As Boolean = True

    ''' <summary>
    ''' Builds a two-column table of the schools in the current user's school cluster and binds it
    ''' to the combo through Sort on the Escola column.
    ''' </summary>
    Private Sub PreencheComboEscolas()
        Dim _Escolas As New InovarServices.GLOBAL_.EscolaService
        Dim dt As DataTable = New DataTable
        Dim ListaInseridos As New List(Of String)

        dt.Columns.Add("PK_EscolaAgrupamento", GetType(Integer))
        dt.Columns.Add("Escola", GetType(String))
        dt.AcceptChanges()

        For Each Escola In _Escolas.DaListaEscolasAgrupamento(UserHelper.IDDaEscola)
            dt.Rows.Add(Escola.PK_EscolaAgrupamento, Escola.NomeEscola)
            dt.AcceptChanges()
        Next

        cmbEscola.DisplayMember = "Escola"
        cmbEscola.ValueMember = "PK_EscolaAgrupamento"
        cmbEscola.DataSource = dt.Sort("Escola", True)
        ' Tag holds the id of the school whose classes are shown; -1000 is a starting marker that
        ' a real selection is meant not to match, so the first pick loads classes.
        cmbEscola.Tag = -1000
        cmbEscola.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Clears the grid and shows the stored abbreviation for this school. It then adds one unticked
    ''' row per Turma whose Fk_Escola equals the given id.
    ''' </summary>
    Private Sub PreencheTurmas(ByVal IDEscolaAgrupamento As Integer)
        Dim _ServicoLog As New InovarServices.EnsinoBasico.LogService("", "")
        Dim TurmasServ As New InovarServices.EnsinoBasico.TurmaService
        Dim dgr As DataGridViewRow

        DGEscolas.Clear()

        ' When the school has no stored abbreviation, the box is cleared.
        Dim dic As Dictionary(Of Integer, String) = _ServicoLog.DaListaAbreviaturasEscolaSIGE(UserHelper.IDDaEscola, _
                                                                                              UserHelper.AnoLectivoInteiro)

        If dic.ContainsKey(IDEscolaAgrupamento) Then txtAbreviatura.Text = dic(IDEscolaAgrupamento) Else txtAbreviatura.Text = ""

        For Each _Turma As Turma In (New TurmaCollection().Where(Turma.Columns.Fk_Escola, IDEscolaAgrupamento).Load())
            ' With Designacao "10A" and Nome "EFA" the row shows "10A - EFA". An empty Designacao
            ' shows only "EFA".
            DGEscolas.Rows.Add((If(_Turma.Designacao = "", "", _Turma.Designacao & " - ") & _Turma.Nome), False)
            dgr = DGEscolas.LastRow
            ' ActualizaDados reads Pk_Turma from this Tag to know which class to send.
            dgr.Tag = _Turma
        Next
    End Sub
    ''' <summary>
    ''' If both program flags are set, the SIGE 3 branch wins here, so the title and ServicoSige3
    ''' follow SIGE 3.
    ''' </summary>
    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        Inicio = True

        If UserHelper.EscolaUsaProgramaSige3 Then
            Text = "ACTUALIZAR DADOS DOS ALUNOS/TURMAS NO PROGRAMA S.I.G.E 3"
            ServicoSige3 = InovarServices.GLOBAL_.Sige3Service.getWs(UserHelper.Sige3WebServiceURL)
        ElseIf UserHelper.EscolaUsaProgramaSige2 Then
            Text = "ACTUALIZAR DADOS DOS ALUNOS/TURMAS NO PROGRAMA S.I.G.E 2"
        End If

        PreencheComboEscolas()
        Inicio = False

        ' Inicio is already False here, so selecting index 0 raises the change handler, which
        ' loads the first school's classes.
        If cmbEscola.Items.Count > 0 Then cmbEscola.SelectedIndex = 0

        Cursor = Cursors.Default
    End Sub
    Private Sub cmdGo_Click(sender As System.Object, e As System.EventArgs) Handles cmdGo.Click
        If cmbEscola.SelectedItem Is Nothing Then Exit Sub
        Cursor = Cursors.WaitCursor

        ' Each failed check puts the cursor back before the warning and stops. A school flagged
        ' for both programs must pass both checks.
        If UserHelper.EscolaUsaProgramaSige3 Then
            If Trim(UserHelper.Sige3WebServiceURL) = "" Then
                Cursor = Cursors.Default
                MyMsg.W("Não existe URL do WebService do SIGE 3", "Validação de Dados")
                Exit Sub
            ElseIf ServicoSige3.VerificaLigacaoWebServiceSigeOK(UserHelper.Sige3WebServiceURL) = False Then
                Cursor = Cursors.Default
                MyMsg.W("Não foi possivel ligar ao WebService do SIGE 3", "Validação de Dados")
                Exit Sub
            End If
        End If

        If UserHelper.EscolaUsaProgramaSige2 Then
            If ServicoSige2.VerificaLigacaoSigeOK = False Then
                Cursor = Cursors.Default
                MyMsg.W("Não foi possível ligar ao Servidor do SIGE 2.0", "Validação de Dados")
                Exit Sub
            End If
        End If

        If DGEscolas.Rows.Count <> 0 Then DGEscolas.Update()

        Dim Encontrou As Boolean = False
        ' Read before the prompt. It decides whether the confirmation warns about the missing
        ' abbreviation.
        Dim Sem_Abreviatura As Boolean = Trim(txtAbreviatura.Text) = ""

        For Each Linha As DataGridViewRow In DGEscolas.Rows
            ' Column 1 is the tick box, and one ticked row is enough to go on.
            If CBool(Linha.Cells(1).Value) = True Then
                Encontrou = True
                Exit For
            End If
        Next

        If Encontrou = False Then
            Cursor = Cursors.Default
            MyMsg.W("Não seleccionou nenhuma escola.", "Validação de Dados")
            Exit Sub
        End If

        Cursor = Cursors.Default

        If Sem_Abreviatura Then
            Dim Msg As String = "Atenção!"
            Msg &= vbNewLine & _
                   "Não indicou a Abreviatura da Escola, poderá ter dificuldades em identificar as Turmas no S.I.G.E."

            Msg &= vbNewLine & vbNewLine & " - Pretende continuar?"
            ' MyMsg.YN takes ActualizaDados as its callback, so the update runs only after the
            ' user answers yes.
            MyMsg.YN(Msg, AddressOf ActualizaDados)
        Else
            MyMsg.YN("Actualizar dados (Alunos/Turmas), do programa S.I.G.E, para o Ano Lectivo " & UserHelper.AnoLectivoTexto & "?", _
                     AddressOf ActualizaDados)
        End If
    End Sub
    ''' <summary>
    ''' Sends each ticked class to the service and gets back a (student count, error text) pair.
    ''' SIGE 2 returns only a count, so its error part stays empty. A class sending 12 students with
    ''' no error adds the line "10A - EFA » 12 Alunos".
    ''' </summary>
    Private Sub ActualizaDados()
        Cursor = Cursors.WaitCursor

        Dim Msg As String = ""
        Dim Escola As Integer = cmbEscola.SelectedValue
        Dim _Logs As New Dictionary(Of Integer, String)
        Dim Abreviatura As String = Trim(txtAbreviatura.Text)

        ' _Logs is created just above, so this always adds one entry: the chosen school as
        ' "name#abbreviation".
        If _Logs.ContainsKey(Escola) = False Then
            _Logs.Add(Escola, cmbEscola.GetItemText(cmbEscola.SelectedItem) & "#" & Abreviatura)
        End If

        For Each Linha As DataGridViewRow In DGEscolas.Rows
            If CBool(Linha.Cells(1).Value) = True Then
                Dim _Res As Tuple(Of Integer, String) = Tuple.Create(0, "")
                Dim Tur As Turma = Linha.Tag

                ' The SIGE 2 flag is tested first, so a school flagged for both programs goes
                ' through SIGE 2 here.
                If UserHelper.EscolaUsaProgramaSige2 Then
                    _Res = Tuple.Create(ServicoSige2.ActualizaDadosAlunosTurmasSigeEFA(Tur.Pk_Turma, Abreviatura, 0), "")
                Else
                    _Res = ServicoSige3.CreateUsers_PelaTurmaEFA(UserHelper.Sige3WebServiceURL, Abreviatura, Tur.Pk_Turma, Me.ckbAtualizarFoto.Checked, 0)
                End If

                ' The first class line goes in without a leading newline, and each later class
                ' starts on a new line.
                If Trim(Msg) = "" Then
                    Msg = CStr(Linha.Cells(0).Value) & " » " & _Res.Item1 & " Alunos " & If(_Res.Item2 <> "", vbNewLine & "Erro SIGE: " & _Res.Item2 & "", "")
                Else
                    Msg &= vbNewLine & CStr(Linha.Cells(0).Value) & " » " & _Res.Item1 & " Alunos " & If(_Res.Item2 <> "", vbNewLine & "Erro SIGE: " & _Res.Item2 & "", "")
                End If
            End If
        Next

        ' The log records the user type and the client address of the HTTP request.
        Dim Log As New InovarServices.EnsinoBasico.LogService(UserHelper.TipoTipoUtilizadorPrograma, Me.Context.HttpContext.Request.UserHostAddress)


        Log.GravaLOGSige(UserHelper.IDDaEscola, UserHelper.AnoLectivoInteiro, "ACTUALIZAR ALUNOS E TURMAS", _Logs)
        Cursor = Cursors.Default

        If Trim(Msg) <> "" Then
            MyMsg.W_Scroll(Msg, "Actualizar Dados S.I.G.E.", Nothing)
        End If

    End Sub
    Private Sub cmdAnulaTurmas_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnulaTurmas.Click
        MyMsg.YN("Colocar todos os alunos Sem Turma no programa S.I.G.E ?", AddressOf AnulaTurmas)
    End Sub
    ''' <summary>
    ''' On the SIGE 2 path the result is not checked, so the message stays "Dados actualizados". The
    ''' SIGE 3 path checks the URL and the connection, then reports failure when the call returns
    ''' False. The log entry is written with an empty dictionary.
    ''' </summary>
    Private Sub AnulaTurmas()
        Cursor = Cursors.WaitCursor

        Dim Mensagem As String = "Dados actualizados"
        Dim _ALunos As Integer = 0

        If UserHelper.EscolaUsaProgramaSige2 Then
            ServicoSige2.ColocaAlunosSemTurma()
        Else
            If UserHelper.EscolaUsaProgramaSige3 Then
                If Trim(UserHelper.Sige3WebServiceURL) = "" Then
                    Cursor = Cursors.Default
                    MyMsg.W("Não existe URL do WebService do SIGE 3.0", "Validação de Dados")
                    Exit Sub
                ElseIf ServicoSige3.VerificaLigacaoWebServiceSigeOK(UserHelper.Sige3WebServiceURL) = False Then
                    Cursor = Cursors.Default
                    MyMsg.W("Não foi possivel ligar ao WebService do SIGE 3.0", "Validação de Dados")
                    Exit Sub
                End If
            End If

            If ServicoSige3.ColocaAlunosSemTurma(UserHelper.Sige3WebServiceURL) = False Then Mensagem = "Fallhou a Actualização"
        End If

        Dim Logs As New Dictionary(Of Integer, String)
        Dim Log As New InovarServices.EnsinoBasico.LogService(UserHelper.TipoTipoUtilizadorPrograma, _
                                                              Me.Context.HttpContext.Request.UserHostAddress)
        Log.GravaLOGSige(UserHelper.IDDaEscola, UserHelper.AnoLectivoInteiro, "ANULAR TURMAS", Logs)

        Cursor = Cursors.Default
        MyMsg.W(Mensagem, "Anular Turmas S.I.G.E.")
    End Sub
    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Sets every row's tick box to the master box's state.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        If DGEscolas.Rows.Count = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor

        For Each Linha As DataGridViewRow In DGEscolas.Rows
            Linha.Cells(1).Value = chkTodos.Checked
        Next

        Cursor = Cursors.Default
    End Sub
    Private Sub cmbEscola_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbEscola.SelectedValueChanged
        ' Skips events raised while the combo is being filled and events with no selection.
        If Inicio Or cmbEscola.SelectedItem Is Nothing Then Exit Sub

        ' Reselecting the school already shown does not reload the grid. Tag is updated before the
        ' reload.
        If CInt(cmbEscola.Tag) = CInt(cmbEscola.SelectedValue) Then Exit Sub
        cmbEscola.Tag = cmbEscola.SelectedValue

        PreencheTurmas(cmbEscola.SelectedValue)
    End Sub

End Class
