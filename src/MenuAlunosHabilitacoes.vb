' Shows, for one student, their classes, the subject areas of the chosen class, the module
' evaluations in the chosen area and the certified hours per area, and lets the user save or
' delete the course completion date. PopulateForm resets the controls, fills the class combo and
' then loads the selected class explicitly. Loading a class fills the area combo, then the hours
' grid, then the modules grid. Two flags make the combo change handlers ignore events raised while
' a combo is being rebound. Saving or deleting the date publishes a DataConclusao message, and
' this control registers for that message on load and reacts by reloading the same student.
Imports InovarMais.Core.Bus
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports ES = EducacaoFormacaoAdultos
Public Class MenuAlunosHabilitacoes
    Inherits UserControlBase
    Implements IHandle(Of ES.Msg.DataConclusao)

#Region " Objectos de Dados "
    ''' <summary>
    ''' Key of the student being shown; 0 means no student, and both PopulateForm and React stop
    ''' early on it.
    ''' </summary>
    Private _Pk_Aluno As Integer

    Private Service As New AlunoService

    Private sEFA As New InovarServices.EducacaoFormacaoAdultos.EFAService

    ''' <summary>
    ''' Tracks edits to the date field and flags btGuardar as the warning control; both are wired up
    ''' in the Load handler.
    ''' </summary>
    Dim dirtyWarnig As New WarningOnDirty
#End Region

#Region "Propriedades"
    Dim jaPreencheuCombo As Boolean
    Dim jaPreencheuComboPercursos As Boolean
    Dim _listaDisciplinas As List(Of DTODisciplinasEFA)
    Dim _listaTurmaDoAlunos As List(Of DTOTurma)
    Dim _turma As DTOTurma

#End Region

#Region "Métodos Públicos"
    ''' <summary>
    ''' Warnings are switched off while the controls are reset and refilled, so programmatic changes
    ''' do not count as user edits. They are switched back on at both exit points.
    ''' </summary>
    Public Sub PopulateForm(ByVal Pk_Aluno As Integer)
        dirtyWarnig.SetWarningsToEnableTo(False)
        dirtyWarnig.SetOriginalWarningControlTemplate()

        _Pk_Aluno = Pk_Aluno

        mskDataConclusaoCurso.Text = ""
        cmbAreas.DataSource = Nothing
        DGHabilitacoesPorAluno.Clear()
        DGTotalHorasCertificadas.Clear()
        btApagaData.Enabled = False
        btGuardar.Enabled = False

        If Pk_Aluno = 0 Then
            dirtyWarnig.SetWarningsToEnableTo(True)
            Exit Sub
        End If

        PreenchePercursos()
        ' This call is needed because PreenchePercursos keeps jaPreencheuComboPercursos False
        ' while binding, so the SelectedValueChanged raised then is ignored.
        cmbCurriculoSelectedValueChanged()
        dirtyWarnig.SetWarningsToEnableTo(True)
    End Sub
#End Region

#Region "Métodos Privados"

    Private Sub PreenchePercursos()
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("Key", GetType(System.Int32))
        dt.Columns.Add("Value", GetType(System.String))
        dt.AcceptChanges()

        _listaTurmaDoAlunos = sEFA.DaTurmasDoFormando(_Pk_Aluno)

        For Each line As DTOTurma In _listaTurmaDoAlunos
            dt.Rows.Add(line.Pk_Turma, line.NomeTurma)
        Next

        dt.AcceptChanges()
        jaPreencheuComboPercursos = False

        cmbCurriculo.DataSource = dt.DefaultView
        cmbCurriculo.DisplayMember = "Value"
        cmbCurriculo.ValueMember = "Key"
        jaPreencheuComboPercursos = True
    End Sub

    Private Sub cmbCurriculo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurriculo.SelectedValueChanged
        If jaPreencheuComboPercursos = False Then Exit Sub

        cmbCurriculoSelectedValueChanged()
    End Sub
    ''' <summary>
    ''' The class list is fetched again here rather than reused, so the completion date shown
    ''' reflects saves and deletions that were just made.
    ''' </summary>
    Private Sub cmbCurriculoSelectedValueChanged()

        _listaTurmaDoAlunos = sEFA.DaTurmasDoFormando(_Pk_Aluno)
        ' When nothing is selected, CInt(Nothing) gives 0, and if no class has that key the method
        ' exits with both buttons still disabled from PopulateForm.
        _turma = _listaTurmaDoAlunos.Find(Function(x) x.Pk_Turma = CInt(cmbCurriculo.SelectedValue))
        If _turma Is Nothing Then
            Exit Sub
        End If
        btApagaData.Enabled = True
        btGuardar.Enabled = True
        ' 1900-01-01 means no completion date is stored, so the field is cleared.
        If _turma.DataFinalizacaoDeCurso <> New DateTime(1900, 1, 1) Then mskDataConclusaoCurso.Text = _turma.DataFinalizacaoDeCurso.To_ddmmyyyy_ZeroPadded Else mskDataConclusaoCurso.Text = ""

        ' A nonzero CodigoReferenciaUFCD marks the class as professional, which adds the synthetic
        ' area 3000 to the area combo.
        PreencheComboAreas(_turma.Pk_Turma, _turma.Niveis, If(_turma.CodigoReferenciaUFCD = 0, False, True))
        DGHabilitacoesPorAluno.Clear()
        ' This must run after PreencheComboAreas, because it reads the _listaDisciplinas that
        ' PreencheComboAreas has just loaded.
        PreencheDGHorasCertificacao(_Pk_Aluno, _turma)
        ' The area combo's own events were ignored during binding, so the modules for its current
        ' selection are loaded here.
        cmbAreasSelectedValueChanged()
    End Sub

    Private Sub PreencheComboAreas(ByVal Pk_Turma As Integer, ByVal Niveis As String, ByVal EProfissional As Boolean)
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Value", GetType(System.String))
        dt.AcceptChanges()

        _listaDisciplinas = sEFA.DaDisciplinasPorTurma(Pk_Turma, 0)

        For Each line As DTODisciplinasEFA In _listaDisciplinas
            dt.Rows.Add(line.Pk_Disciplina, line.Disciplina)
        Next

        ' 3000 is a pseudo-key for the technological training area. PreencheModulosPorDisciplina
        ' and PreencheDGHorasCertificacao test for the same value.
        If EProfissional Then dt.Rows.Add(3000, "Formação Tecnológica")

        dt.AcceptChanges()

        ' The flag stays False while the combo is rebound, so the SelectedValueChanged events
        ' raised during binding are ignored. cmbCurriculoSelectedValueChanged loads the first
        ' selection itself.
        jaPreencheuCombo = False

        cmbAreas.DisplayMember = "Value"
        cmbAreas.ValueMember = "ID"
        cmbAreas.DataSource = dt.DefaultView

        jaPreencheuCombo = True
    End Sub

    Private Sub cmbAreas_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAreas.SelectedValueChanged
        If jaPreencheuCombo = False Then Exit Sub

        cmbAreasSelectedValueChanged()
    End Sub
    ''' <summary>
    ''' This overload has the event-handler signature so it can be attached to the dialog's
    ''' FormClosed at the double-click handler, refreshing the modules grid when the dialog closes.
    ''' </summary>
    Private Sub cmbAreasSelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PreencheModulosPorDisciplina(cmbAreas.SelectedValue)
    End Sub
    Private Sub cmbAreasSelectedValueChanged()
        PreencheModulosPorDisciplina(cmbAreas.SelectedValue)
    End Sub
    ''' <summary>
    ''' SelectedValue is converted implicitly to Int32. An ID of 0 means no area and leaves the grid
    ''' as it is.
    ''' </summary>
    Private Sub PreencheModulosPorDisciplina(ByVal idDisciplina As Int32)
        If idDisciplina = 0 Then Exit Sub
        Dim idturma As Integer = cmbCurriculo.SelectedValue
        ' For area 3000, the professional evaluations are loaded for the whole class instead of
        ' for one discipline.
        If idDisciplina = 3000 Then
            Dim listaHabilitacoesProfissional As List(Of DTOHablitacoes) = Service.CarregaAvaliacaoAlunoProfissionalEFA(_Pk_Aluno, idturma)
            ' The grid is cleared first, so an empty result leaves it empty.
            DGHabilitacoesPorAluno.Clear()
            If listaHabilitacoesProfissional.Count = 0 Then Exit Sub

            For Each line As DTOHablitacoes In listaHabilitacoesProfissional
                DGHabilitacoesPorAluno.Rows.Add(line.Modulo, line.Certificacao, line.Data, line.AvaliacaoDescritivas)
                DGHabilitacoesPorAluno.LastRow.Tag = line
            Next

            DGHabilitacoesPorAluno.Sort(dgtArea_Unidade, System.ComponentModel.ListSortDirection.Ascending)
        Else
            Dim listaHabilitacoes As List(Of DTOHablitacoes) = Service.CarregaAvaliacaoAlunoEFA(_Pk_Aluno, idDisciplina, idturma)
            DGHabilitacoesPorAluno.Clear()
            If listaHabilitacoes.Count = 0 Then Exit Sub

            For Each line As DTOHablitacoes In listaHabilitacoes
                DGHabilitacoesPorAluno.Rows.Add(line.Modulo, line.Certificacao, line.Data, line.AvaliacaoDescritivas)
                DGHabilitacoesPorAluno.LastRow.Tag = line
            Next

            DGHabilitacoesPorAluno.Sort(dgtArea_Unidade, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Builds the hours grid. Areas returned by the service come first, with their hours, then each
    ''' class discipline not yet listed is added with 0. For example, if the service returns 12 and
    ''' 3000 and the class has 12 and 15, the rows are 12, Formação Tecnológica, then 15 with 0.
    ''' </summary>
    Private Sub PreencheDGHorasCertificacao(ByVal Pk_Aluno As Int32, ByVal turma As DTOTurma)
        If Pk_Aluno = 0 Then Exit Sub

        Dim dt As System.Data.DataTable = Service.CarregaTotalHorasCertificacao(Pk_Aluno)

        DGTotalHorasCertificadas.Clear()

        Dim listadeAreasComTotalHoras As New List(Of Integer)
        For Each dr As System.Data.DataRow In dt.Rows
            Dim horas As Double
            ' The first column of the service's table holds the discipline key; the hours are read
            ' from CargaHoraria.
            Dim pk_Disciplina As Integer = dr(0)
            Dim designacao = ""

            If pk_Disciplina = 3000 Then
                designacao = "Formação Tecnológica"
                listadeAreasComTotalHoras.Add(3000)
            Else
                designacao = New InovarServices.EducacaoFormacaoAdultos.EFAService().DaDisciplina(pk_Disciplina).Designacao
                listadeAreasComTotalHoras.Add(pk_Disciplina)
            End If

            horas = New UtilService().CDouble(dr("CargaHoraria"))

            DGTotalHorasCertificadas.Rows.Add(designacao, horas)
        Next

        For Each dto As DTODisciplinasEFA In _listaDisciplinas
            If listadeAreasComTotalHoras.Contains(dto.Pk_Disciplina) Then
                Continue For
            End If
            DGTotalHorasCertificadas.Rows.Add(dto.Disciplina, 0)
        Next
        ' The technological training row is added with 0 hours only for professional classes that
        ' had no hours returned for key 3000.
        If turma.CodigoReferenciaUFCD <> 0 AndAlso Not listadeAreasComTotalHoras.Contains(3000) Then
            DGTotalHorasCertificadas.Rows.Add("Formação Tecnológica", 0)
        End If

    End Sub

    Private Sub GravaDataDeFinalizacaoCurso()
        ' The text is validated with IsDate and then passed as the string itself, so the service
        ' receives exactly what was typed.
        If Not IsDate(mskDataConclusaoCurso.Text) Then
            MyMsg.W("Data inválida!") : Exit Sub
        End If

        sEFA.GuardaDaConclusaoDoCurso(_Pk_Aluno, cmbCurriculo.SelectedValue, mskDataConclusaoCurso.Text)

        MyMsg.W("Data guardada com sucesso!")

        ' The publish reaches this control's own React, which reloads the form so the stored date
        ' is shown.
        Bus.Publish(New ES.Msg.DataConclusao(SessionId))
    End Sub

    Private Sub btGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuardar.Click
        GravaDataDeFinalizacaoCurso()
    End Sub

    Private Sub btApagaData_Click(sender As Object, e As EventArgs) Handles btApagaData.Click
        ' If there is no date there is nothing to delete. Otherwise the deletion runs only through
        ' the confirmation callback.
        If mskDataConclusaoCurso.Text = "" Then Exit Sub

        MyMsg.YN("Deseja apagar a data de conclusão do curso?", AddressOf ApagaData)
    End Sub
    Private Sub ApagaData()
        sEFA.ApagaDataConclusao(_Pk_Aluno, cmbCurriculo.SelectedValue)
        mskDataConclusaoCurso.Text = ""
        Bus.Publish(New ES.Msg.DataConclusao(SessionId))
    End Sub


#End Region

#Region " Subscrições de Eventos "

    ''' <summary>
    ''' The bus identifies this handler by the session id.
    ''' </summary>
    Public ReadOnly Property Identity() As String Implements IHandle(Of ES.Msg.DataConclusao).Identity
        Get
            Return Me.SessionId
        End Get
    End Property

    Public Sub React(message As ES.Msg.DataConclusao) Implements IHandle(Of ES.Msg.DataConclusao).React
        If _Pk_Aluno = 0 Then Exit Sub

        PopulateForm(_Pk_Aluno)
    End Sub

#End Region

#Region " Eventos "

    Private Sub MenuAlunosHabilitacoes_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Registering on load is what makes React run after saves and deletions published on the
        ' bus.
        Bus.Register(Of ES.Msg.DataConclusao)(Me)
        dirtyWarnig.SetWarningControl(btGuardar)
        dirtyWarnig.SetControlsToHandlerWhenDirty(mskDataConclusaoCurso)
    End Sub

    ''' <summary>
    ''' Opens the certification dialog for the double-clicked module. An uncertified module opens as
    ''' a new entry; a certified one opens for editing with its stored date and evaluation. In both
    ''' cases the class start date is passed from _turma.
    ''' </summary>
    Private Sub DGHabilitacoesPorAluno_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGHabilitacoesPorAluno.CellDoubleClick

        If DGHabilitacoesPorAluno.SkipCellClick(e) Then Exit Sub

        ' The row Tag holds the DTO that was stored when the modules grid was filled.
        Dim habilitacao = CType(DGHabilitacoesPorAluno.CurrentRow.Tag, DTOHablitacoes)
        Dim form As New JDadosCertificacao
        If habilitacao.Certificacao = False Then
            form.PopulateForm(habilitacao.Pk_Matricula, habilitacao.TipoModulo, _turma.Inicio, True)
        Else
            form.PopulateToEdit(habilitacao.Pk_Matricula, habilitacao.Data, habilitacao.AvaliacaoDescritivas, habilitacao.TipoModulo, _turma.Inicio, True)
        End If

        AddHandler form.FormClosed, AddressOf cmbAreasSelectedValueChanged
        form.ShowDialog()
    End Sub
#End Region

End Class
