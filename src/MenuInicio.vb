' Builds a drill-down screen in which the class list comes from a service call chosen by the
' user's role. Picking a class loads its students, clicking a student shows their subjects, a
' subject shows its modules, and a module shows its absences. Each grid row's Tag holds the DTO it
' displays, and each lower level reads the parent grid's current row Tag, so selections flow from
' top to bottom. Checkbox edits on absences update both the DTO and the service.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos

Public Class MenuInicio
    Inherits UserControlBase

#Region "Properties"
    ''' <summary>
    ''' Id of the class picked in the combo; TurmaSelecionada sets it before PreencheAlunos reads
    ''' it.
    ''' </summary>
    Dim _IdTurma As Integer
#End Region

    ''' <summary>
    ''' Must be called before the combo has items or a selection handler.
    ''' </summary>
    Public Sub Populate()
        PreencheTurmas()
    End Sub

    Private Sub PreencheTurmas()
        ' Two-column table bound to the combo: IDTurma is the value and Turma the displayed text.
        Dim dt As DataTable = New DataTable()

        dt.Columns.Add("IDTurma", GetType(Integer))
        dt.Columns.Add("Turma", GetType(String))
        dt.AcceptChanges()

        Dim turmas As List(Of DTOTurma)
        Dim _EFAService = New EFAService
        Dim idsTurmas As List(Of Integer) = New List(Of Integer)()
        Dim Tcoll = New InovarDal.DALEducacaoFormacaoAdultos.TurmaCollection

        turmas = New List(Of DTOTurma)

        ' Roles are tested in order, so a professor who also holds another role gets only their
        ' own classes. A user matching no role exits before binding, leaving the combo empty.
        If UserHelper.TipoUtilizadorProgramaProfessor Then
            turmas = _EFAService.DaTurmasDoProfessor(UserHelper.UtilizadorProgramaPKProfessor)
        ElseIf (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA) Then
            turmas = _EFAService.DaTurmas()
        ElseIf (UserHelper.TipoUtilizadorProgramaConsulta) Then
            turmas = _EFAService.DaTurmasParaConsulta()
        Else
            Exit Sub
        End If

        ' idsTurmas drops repeated Pk_Turma values, so the first occurrence wins; for example, ids
        ' 5, 5, 7 give two rows. Closed classes (Termo) show NomeTurma plus " (encerrada)", while
        ' the others show NomeTurmaSumario.
        For Each t As DTOTurma In turmas
            If Not idsTurmas.Contains(t.Pk_Turma) Then

                idsTurmas.Add(t.Pk_Turma)

                If t.Termo Then
                    dt.Rows.Add(t.Pk_Turma, t.NomeTurma & " (encerrada)")
                Else
                    dt.Rows.Add(t.Pk_Turma, t.NomeTurmaSumario)

                End If
            End If

            dt.AcceptChanges()

        Next

        ' The handler is detached while rebinding so that setting DataSource doesn't load
        ' students. Removing it first also avoids attaching it twice when Populate runs again.
        RemoveHandler cmbTurmas.SelectedValueChanged, AddressOf cmbTurmasSelectedValueChanged

        cmbTurmas.DisplayMember = "Turma"
        cmbTurmas.ValueMember = "IDTurma"
        cmbTurmas.DataSource = dt.DefaultView

        AddHandler cmbTurmas.SelectedValueChanged, AddressOf cmbTurmasSelectedValueChanged
        ' Clearing the selection can leave SelectedValue as Nothing, which the guard in the
        ' handler ignores.
        cmbTurmas.SelectedItem = Nothing
    End Sub

    Private Sub cmbTurmasSelectedValueChanged(sender As Object, e As EventArgs)
        If cmbTurmas.SelectedValue Is Nothing Then
            Return
        End If

        TurmaSelecionada(cmbTurmas.SelectedValue)
    End Sub

    Private Sub TurmaSelecionada(idTurma As Integer)
        _IdTurma = idTurma
        PreencheAlunos()
    End Sub

    Private Sub PreencheAlunos()
        DGAluno.Clear()

        Dim alunos As List(Of DTOAlunoInicial) = InicialService.GetAlunos(_IdTurma)

        ' Students are sorted by name or by Ordem, depending on the user setting.
        For Each Item In If(UserHelper.UsaOrdenacaoAlfabetica, alunos.OrderBy(Function(x) x.Aluno), alunos.OrderBy(Function(x) x.Ordem))
            DGAluno.Rows.Add(Item.Ordem, Item.Aluno, Item.Situacao, Item.PercentagemDeFaltas())
            ' The stored DTO is read back by PreencheDisciplinas and Button1_Click.
            DGAluno.LastRow.Tag = Item

            ' Students flagged by Ultrapassou10 get every cell of their row coloured LightCoral.
            If Item.Ultrapassou10() Then
                For Each col As DataGridViewColumn In DGAluno.Columns
                    DGAluno.LastRow.Cells(col.Index).Style.BackColor = Color.LightCoral
                Next
            End If

        Next
    End Sub

    Private Sub DGAluno_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAluno.CellClick
        ' When SkipCellClick is true, the lower grids keep their current content.
        If DGAluno.SkipCellClick(e) Then
            Return
        End If
        PreencheDisciplinas()
    End Sub

    Private Sub PreencheDisciplinas()
        Dim aluno As DTOAlunoInicial = DGAluno.CurrentRow.Tag

        ' The modules and absences grids are cleared too, so nothing from the previously selected
        ' student stays visible.
        DGDisciplina.Clear()
        DGModulos.Clear()
        DGFaltas.Clear()

        For Each item As DTODisciplinaAlunoInicial In aluno.Disciplinas
            DGDisciplina.Rows.Add(item.Disciplina, item.Carga, item.HorasEmFalta(), item.HorasRecuperadas())
            DGDisciplina.LastRow.Tag = item
        Next
    End Sub

    Private Sub DGDisciplina_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDisciplina.CellClick
        If DGDisciplina.SkipCellClick(e) Then
            Return
        End If
        PreencheModulos()
    End Sub


    Private Sub PreencheModulos()
        Dim disc As DTODisciplinaAlunoInicial = DGDisciplina.CurrentRow.Tag
        DGModulos.Clear()
        DGFaltas.Clear()

        For Each item As DTOModuloAlunoInicial In disc.Modulos
            DGModulos.Rows.Add(item.CodModulo, item.Modulo, item.NumFaltas(), item.NumFaltasJustificadas())
            DGModulos.LastRow.Tag = item
        Next

        ' Rows are sorted by the dgtUFCD column after all of them are added.
        DGModulos.Sort(dgtUFCD, System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub DGModulos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGModulos.CellClick
        If DGModulos.SkipCellClick(e) Then
            Return
        End If
        Dim mod1 As DTOModuloAlunoInicial = DGModulos.CurrentRow.Tag
        DGFaltas.Clear()


        ' Absences are listed newest first, each shown as a zero-padded day-month-year date
        ' followed by the time.
        For Each item As DTOFaltaAlunoInicial In mod1.Faltas.OrderByDescending(Function(x) x.Data)
            DGFaltas.Rows.Add(item.Data.To_ddmmyyyy_ZeroPadded() & " " & item.Hora, item.Ausencia, item.Justificada, item.Recuperada)
            DGFaltas.LastRow.Tag = item
        Next

    End Sub

    ''' <summary>
    ''' Only the justified (ckbJF) and recovered (ckbR) columns are handled. The DTO is changed in
    ''' memory and the change is also sent to InicialService, so grids rebuilt from the same DTO
    ''' show the new value without a reload.
    ''' </summary>
    Private Sub DGFaltas_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGFaltas.CellValueChanged
        If DGFaltas.SkipCellClick(e) Then

            Return
        End If

        Dim falt As DTOFaltaAlunoInicial = DGFaltas.CurrentRow.Tag
        Dim ckbbool As Boolean

        If e.ColumnIndex = ckbJF.Index Then
            ckbbool = DGFaltas.CurrentRow.Cells(ckbJF.Name).Value
            falt.Justificada = ckbbool

            InicialService.TrataJustificacao(falt.IdAusencia, ckbbool)

        End If

        If e.ColumnIndex = ckbR.Index Then
            ckbbool = DGFaltas.CurrentRow.Cells(ckbR.Name).Value
            falt.Recuperada = ckbbool

            InicialService.TrataRecuperacao(falt.IdAusencia, ckbbool)

        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Returns when no student row is selected or the row carries no DTO.
        If DGAluno.CurrentRow Is Nothing OrElse DGAluno.CurrentRow.Tag Is Nothing Then
            Return
        End If
        Dim Aluno As DTOAlunoInicial = DGAluno.CurrentRow.Tag
        ' Flattens every absence across all of the student's subjects and modules.
        Dim lstFaltasInjust As IEnumerable(Of DTOFaltaAlunoInicial) = (From disc As DTODisciplinaAlunoInicial In Aluno.Disciplinas
                                                                      From mod1 As DTOModuloAlunoInicial In disc.Modulos
                                                                      From falt As DTOFaltaAlunoInicial In mod1.Faltas
                                                                      Select falt)

        DGFaltas.Clear()

        For Each item As DTOFaltaAlunoInicial In lstFaltasInjust.OrderByDescending(Function(x) x.Data)
            ' Justified absences are skipped, so the grid lists only unjustified ones, newest
            ' first; each row keeps its DTO so checkbox edits still work here.
            If item.Justificada Then Continue For
            DGFaltas.Rows.Add(item.Data.To_ddmmyyyy_ZeroPadded() & " " & item.Hora, item.Ausencia, item.Justificada, item.Recuperada)
            DGFaltas.LastRow.Tag = item
        Next
    End Sub
End Class
