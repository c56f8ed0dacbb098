' Student menu control that searches students by process number or name, loads the chosen student
' into the identification and qualifications tabs, starts a blank student record and runs a
' student data synchronisation with the Winga program. PopulateForm must run first because it
' creates the service the synchronisation uses. A search raises EscolheuElemento into
' MandaProcesso, which stores the keys, refreshes both tabs and publishes the choice on the bus.
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions.UI
Imports InovarMais.Core
Imports InovarServices.GLOBAL_
Imports InovarDal

Public Class MenuAlunos
    Inherits UserControlBase

    ''' <summary>
    ''' Process number and student key of the current selection; zero means a new student.
    ''' </summary>
    Private _Processo As Integer
    Private _Nome As String = ""
    Private _Pk_Aluno As Integer

    Private ServicoAluno As AlunoService

    Public Sub PopulateForm()

        ' Instancia serviço
        ServicoAluno = New AlunoService()

        txtProcurar.Text = ""
        btNovo.Visible = True
        MenuAlunosIdentificacao1.btGravar.Visible = True

        ' The synchronisation button stays hidden, so its handler only runs if something shows it
        ' again.
        btnSincronisacao.Visible = False

    End Sub

    Private Sub txtProcurar_EnterKeyDown(sender As Object, e As EventArgs) Handles txtProcurar.EnterKeyDown

        ' A blank or whitespace-only search does nothing.
        If Trim(txtProcurar.Text) = "" Then
            Exit Sub
        End If

        Dim ResultadosProcura As New JResultadosDaProcura()

        ResultadosProcura.TextoProcura = txtProcurar.Text

        If ckbTodosOsAlunos.Checked Then
            ResultadosProcura.TodosOsAlunos = True
        End If

        ' Verifica se esta a procurar um Numero/Processo ou Nome
        If IsNumeric(txtProcurar.Text) Then
            ResultadosProcura.PesquisarNumero = True
        End If

        AddHandler ResultadosProcura.EscolheuElemento, AddressOf MandaProcesso

        ResultadosProcura.PopulateForm()

        ' With exactly one match, the tabs load from the stored _Processo and _Pk_Aluno without
        ' showing the dialog.
        If ResultadosProcura.NumeroRegistos = 1 Then
            ' Quando so existe um utilizador populate e nao chama a form
            MenuAlunosIdentificacao1.PopulateForm(_Processo)
            MenuAlunosHabilitacoes1.PopulateForm(_Pk_Aluno)
        Else

            If ResultadosProcura.NumeroRegistos = 0 Then
                MyMsg.W("Foram encontrados 0 registos.")
                Exit Sub
            End If

            ResultadosProcura.ShowDialog()
        End If

    End Sub

    Private Sub MandaProcesso(ProcessoEvento As Integer, Nome As String, Pk_Aluno As Integer)
        _Processo = ProcessoEvento
        _Pk_Aluno = Pk_Aluno

        'Atualizar o separador de identificação do aluno
        MenuAlunosIdentificacao1.PopulateForm(_Processo)

        'Atualizar o separador de habilitações do aluno
        MenuAlunosHabilitacoes1.PopulateForm(_Pk_Aluno)

        ' Other listeners learn of the selection only through this bus message, sent after both
        ' tabs are refreshed.
        Bus.Publish(New Msg.AlunoEscolhido(SessionId, Nome, ProcessoEvento, _Pk_Aluno))

    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        txtProcurar.Text = ""

        ' Inserir novo aluno
        _Processo = 0
        _Pk_Aluno = 0

        ' Both tabs receive key zero.
        MenuAlunosIdentificacao1.PopulateForm(_Processo)
        MenuAlunosHabilitacoes1.PopulateForm(_Pk_Aluno)
    End Sub

    Private Sub btnSincronisacao_Click(sender As Object, e As EventArgs) Handles btnSincronisacao.Click

        Dim mens As String

        mens = "actualizar identificações dos alunos com o programa winga ?"
        mens += vbCrLf + "(esta operação pode ser demorada consoante o número de alunos existentes)"

        ' The synchronisation runs only after the user confirms.
        MyMsg.YN(mens, AddressOf sincronizardados)

    End Sub

    Private Sub sincronizardados()

        ' The wait cursor covers the blocking service call; the updated-record count is then
        ' shown.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim regupdate As Integer = ServicoAluno.SincronizaDadosAlunosWinga(UserHelper.IDDaEscola, UserHelper.NomeUtilizador, General.GetCallerIP(Me))

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        MyMsg.W("Foram Actualizados '" & regupdate & "' Registos.")

    End Sub


    Private Sub btSige_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSige.Click
        MyMsg.W("A exportação para o SIGE deve ser feita no Inovar Alunos.")
    End Sub
End Class
