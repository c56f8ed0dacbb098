' A drill-down screen for absences. Populate fills a class combo according to the user's program
' role. Choosing a class loads its students into DGAluno; clicking a student lists their subjects
' in DGDisciplina; clicking a subject lists its absences in DGFaltas, newest first. Each grid row
' keeps its DTO in Tag, so each later step reads from the selected row instead of querying again.
' Ticking the justified or recovered checkboxes writes the change to the DTO and to the service at
' once.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Extensions
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos


Public Class MenuInicioPorDisciplina


#Region "Eventos Utilizador"

    Public Sub Populate()
        PreencheTurmas()
    End Sub

    ''' <summary>
    ''' If the user matches none of the role checks, the method exits before binding, so the combo
    ''' keeps whatever it showed before.
    ''' </summary>
    Private Sub PreencheTurmas()
        Dim dtTurmas As New DataTable
        dtTurmas.Columns.Add("IDTurma", GetType(Integer))
        dtTurmas.Columns.Add("Turma", GetType(String))
        dtTurmas.AcceptChanges()

        Dim turmas As List(Of DTOTurma)
        Dim servico As New EFAService
        Dim turmasUtilizadasNesteServico As List(Of Integer) = New List(Of Integer)
        Dim tab As TurmaCollection = New TurmaCollection
        turmas = New List(Of DTOTurma)

        If UserHelper.TipoUtilizadorProgramaProfessor Then
            turmas = servico.DaTurmasDoProfessor(UserHelper.UtilizadorProgramaPKProfessor)
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            turmas = servico.DaTurmas()
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta Then
            turmas = servico.DaTurmasParaConsulta()
        Else
            Exit Sub
        End If


        For Each rw As DTOTurma In turmas
            If Not turmasUtilizadasNesteServico.Contains(rw.Pk_Turma) Then
                turmasUtilizadasNesteServico.Add(rw.Pk_Turma)
            End If
            ' A class with Termo set is shown by NomeTurma with an "(encerrada)" suffix, and an
            ' open class is shown by NomeTurmaSumario.
            If rw.Termo Then
                dtTurmas.Rows.Add(rw.Pk_Turma, rw.NomeTurma & " (encerrada)")
            Else
                dtTurmas.Rows.Add(rw.Pk_Turma, rw.NomeTurmaSumario)
            End If

            dtTurmas.AcceptChanges()
        Next

        ' The handler is detached while the data source is set, so binding cannot fire a class
        ' selection. Removing it before adding it again also stops a second subscription when
        ' Populate runs more than once.
        RemoveHandler cmbTurmas.SelectedValueChanged, AddressOf cmbTurmasSelectedValueChanged

        cmbTurmas.DisplayMember = "Turma"
        cmbTurmas.ValueMember = "IDTurma"
        cmbTurmas.DataSource = dtTurmas.DefaultView

        AddHandler cmbTurmas.SelectedValueChanged, AddressOf cmbTurmasSelectedValueChanged
        ' Clearing the selection leaves no class chosen, so the student grid stays empty until the
        ' user picks one.
        cmbTurmas.SelectedItem = Nothing

    End Sub

    Private Sub cmbTurmasSelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The handler also fires when the selection is cleared, and this guard ignores that case.
        If cmbTurmas.SelectedValue Is Nothing Then Exit Sub
        TurmaSelecionada(CInt(cmbTurmas.SelectedValue))
    End Sub

    Private Sub TurmaSelecionada(idTurma As Integer)

        _IdTurma = idTurma
        PreencheAlunos()

    End Sub

    Private Sub PreencheAlunos()
        DGAluno.Clear()


        Dim listAlunos = InicialPorDisciplinasService.GetAlunos(_IdTurma)


        ' Students are sorted by name when UsaOrdenacaoAlfabetica is set, and otherwise by their
        ' Ordem number.
        For Each aluno As DTOAlunoInicialPorDisciplina In (If(UserHelper.UsaOrdenacaoAlfabetica, listAlunos.OrderBy(Function(x) x.Aluno), listAlunos.OrderBy(Function(x) x.Ordem)))
            DGAluno.Rows.Add(aluno.Ordem, aluno.Aluno, aluno.Situacao, aluno.PercentagemDeFaltas())
            DGAluno.LastRow.Tag = aluno

            ' When Ultrapassou10 is true, every cell of that student's row is painted LightCoral.
            If aluno.Ultrapassou10() Then
                For Each col As DataGridViewColumn In DGAluno.Columns
                    DGAluno.LastRow.Cells(col.Index).Style.BackColor = Drawing.Color.LightCoral
                Next

            End If

        Next

    End Sub

    Private Sub DGAluno_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAluno.CellClick
        If DGAluno.SkipCellClick(e) Then Exit Sub

        PreencheDisciplinas()
    End Sub

    Private Sub PreencheDisciplinas()
        ' This relies on the Tag that PreencheAlunos stores. DGFaltas is cleared too, so the
        ' previous subject's absences don't stay on screen.
        Dim AlunoInicial As DTOAlunoInicialPorDisciplina = CType(DGAluno.CurrentRow.Tag, DTOAlunoInicialPorDisciplina)

        DGDisciplina.Clear()
        DGFaltas.Clear()

        For Each disciplina As DTODisciplinaAlunoInicialPorDisciplina In AlunoInicial.Disciplinas
            DGDisciplina.Rows.Add(disciplina.Disciplina, disciplina.Carga, disciplina.HorasEmFalta(), disciplina.HorasRecuperadas())
            DGDisciplina.LastRow.Tag = disciplina
        Next

    End Sub

    Private Sub DGDisciplina_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDisciplina.CellClick
        If DGDisciplina.SkipCellClick(e) Then Exit Sub
        Dim Disciplina As DTODisciplinaAlunoInicialPorDisciplina = CType(DGDisciplina.CurrentRow.Tag, DTODisciplinaAlunoInicialPorDisciplina)

        DGFaltas.Clear()

        ' The date is shown as a zero-padded day/month/year followed by the hour.
        For Each falta As DTOFaltaAlunoInicial In Disciplina.Faltas.OrderByDescending(Function(x) x.Data)
            DGFaltas.Rows.Add(falta.Data.To_ddmmyyyy_ZeroPadded() & " " & falta.Hora, falta.Ausencia, falta.Justificada, falta.Recuperada)
            DGFaltas.LastRow.Tag = falta
        Next



    End Sub

    Private Sub DGFaltas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGFaltas.CellValueChanged
        If DGFaltas.SkipCellClick(e) Then Exit Sub
        ' The edited row is taken to be CurrentRow. Each checkbox column updates the DTO, so later
        ' refreshes agree with the service call, and then sends the new value keyed by IdAusencia.
        Dim falta As DTOFaltaAlunoInicial = CType(DGFaltas.CurrentRow.Tag, DTOFaltaAlunoInicial)


        If e.ColumnIndex = ckbJF.Index Then
            Dim value As Boolean = CBool(DGFaltas.CurrentRow.Cells(ckbJF.Name).Value)
            falta.Justificada = value
            InicialService.TrataJustificacao(falta.IdAusencia, value)

        End If


        If e.ColumnIndex = ckbR.Index Then
            Dim value As Boolean = CBool(DGFaltas.CurrentRow.Cells(ckbR.Name).Value)
            falta.Recuperada = value
            InicialService.TrataRecuperacao(falta.IdAusencia, value)

        End If
    End Sub

    ''' <summary>
    ''' Shows every unjustified absence across all of the selected student's subjects, newest first
    ''' and without the hour. The rows keep the same Tag, so checkbox edits still save.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If DGAluno.CurrentRow Is Nothing Then Exit Sub
        Dim dado As DTOAlunoInicialPorDisciplina = CType(DGAluno.CurrentRow.Tag, DTOAlunoInicialPorDisciplina)
        Dim faltas As IEnumerable(Of DTOFaltaAlunoInicial) = dado.Disciplinas.SelectMany(Function(x) x.Faltas)

        DGFaltas.Clear()

        For Each falta As DTOFaltaAlunoInicial In faltas.OrderByDescending(Function(x) x.Data)
            If falta.Justificada Then
                Continue For
            End If

            DGFaltas.Rows.Add(falta.Data.To_ddmmyyyy_ZeroPadded(), falta.Ausencia, falta.Justificada, falta.Recuperada)
            DGFaltas.LastRow.Tag = falta
        Next


    End Sub
#End Region

    ''' <summary>
    ''' TurmaSelecionada sets this field and PreencheAlunos reads it; it stays 0 until a class is
    ''' chosen.
    ''' </summary>
    Private _IdTurma As Integer

End Class
