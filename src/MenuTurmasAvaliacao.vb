' Lets a user choose a class, then an area or discipline, then a module, and shows and edits each
' student's evaluation for that module. Choosing a class copies its data into fields and rebuilds
' the area combo. Choosing an area sends the request to one of three module loaders, picked by the
' area key. Clicking a module row stores its key and type in fields and in ReportHelper, then
' loads the evaluation grid. The InicioTurma and InicioArea flags mute the combo change handlers
' while the combos are rebound, and bus messages refresh the class list or append newly enrolled
' students.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions.Collections

Public Class MenuTurmasAvaliacao
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoMatriculado)
    Implements InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma)

    ''' <summary>
    ''' Set to True only while PreencheComboTurmas rebinds cmbTurma, so that
    ''' cmbTurma_SelectedValueChanged ignores the changes the binding itself raises.
    ''' </summary>
    Dim InicioTurma As Boolean
    ''' <summary>
    ''' Same role for cmbArea while PreencheAreas rebinds it; without it, setting DataSource could
    ''' start a module load.
    ''' </summary>
    Dim InicioArea As Boolean

    ''' <summary>
    ''' _Pk_ModuloTurma and _TipoModulo are set when a module row is clicked and are read by
    ''' PreencheAvaliacao, React and the certification dialogs; 0 means no module is chosen yet, and
    ''' PreencheAvaliacao then does nothing.
    ''' </summary>
    Dim _Pk_ModuloTurma As Integer
    ''' <summary>
    ''' The Profissional flag of the selected class's course; it decides which synthetic "Formação
    ''' Tecnológica" entry PreencheAreas may add.
    ''' </summary>
    Dim _Tipo As Boolean
    Dim _TipoModulo As String
    ''' <summary>
    ''' _LE, _DataInico, _Niveis and _CodigoUFCD are copied from the chosen class; _Niveis and
    ''' _CodigoUFCD filter module queries, _LE labels LE units and _DataInico goes to the
    ''' certification dialogs.
    ''' </summary>
    Dim _LE As String
    Dim _DataInico As String
    Dim _Niveis As String
    Dim _CodigoUFCD As Integer = 0

    Dim sEFA As New InovarServices.EducacaoFormacaoAdultos.EFAService

    ''' <summary>
    ''' Holds the classes bound to cmbTurma; the selection handler finds the chosen class here by
    ''' key, so it must stay in step with the combo contents.
    ''' </summary>
    Dim _listaTurmas As New List(Of InovarServices.DALDTOs.DTOTurma)
    Dim _listaDisciplinas As New List(Of InovarServices.DALDTOs.DTODisciplinasEFA)

    Dim sDocente As New InovarServices.EducacaoFormacaoAdultos.DocenteService

    ''' <summary>
    ''' Entry point: sets up the print bar with the EFA19 report and loads classes; areas, modules
    ''' and evaluations load only as the user makes selections.
    ''' </summary>
    Public Sub PopulateForm()
        BarraImpressoes1.PopulateForm({New EFA19}.ToList())
        PreencheComboTurmas()
    End Sub

    ''' <summary>
    ''' Builds a Key/Value table of the class's disciplines for cmbArea, plus synthetic keys: 3000
    ''' when VerificaProfessorModuloPro is true and the course is professional, 4000 when the course
    ''' is not professional and no disciplines came back. Example: a non-professional class with
    ''' zero disciplines shows only key 4000, which routes to PreencheTurmaModuloPPT.
    ''' </summary>
    Private Sub PreencheAreas(ByVal Fk_Turma As Integer, ByVal Niveis As String)
        Dim dtDisciplinas As New DataTable
        dtDisciplinas.Columns.Add("Key", GetType(Integer))
        dtDisciplinas.Columns.Add("Value", GetType(String))
        dtDisciplinas.AcceptChanges()

        ' Starts from the user's own professor key; administrators, EFA coordinators and anyone
        ' for whom VerificaSeProfessorEDT is true for the selected class get 0 instead.
        Dim FK_Professor As Integer = UserHelper.UtilizadorProgramaPKProfessor
        If UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            FK_Professor = 0
        End If

        If (sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, cmbTurma.SelectedValue)) Then
            FK_Professor = 0
        End If

        ' Receives FK_Professor after the role overrides, so it may be called with 0.
        Dim VerificaProfessorModuloPro As Boolean = (New InovarServices.EducacaoFormacaoAdultos.DocenteService()).VerificaProfessorDeModulosPro(FK_Professor)

        _listaDisciplinas = sEFA.DaDisciplinasPorTurma(Fk_Turma, FK_Professor)

        For Each d In _listaDisciplinas
            dtDisciplinas.Rows.Add(d.Pk_Disciplina, d.Disciplina)
        Next

        If VerificaProfessorModuloPro Then
            If _Tipo Then
                dtDisciplinas.Rows.Add(3000, "Formação Tecnológica")
            End If
        End If

        If (Not _Tipo And _listaDisciplinas.Count = 0) Then
            dtDisciplinas.Rows.Add(4000, "Formação Tecnológica")
        End If

        dtDisciplinas.AcceptChanges()

        ' SelectedIndex -1 leaves no area chosen, so the user must pick one; InicioArea keeps
        ' these assignments from triggering cmbArea_SelectedValueChanged.
        Me.InicioArea = True

        cmbArea.DataSource = dtDisciplinas.DefaultView
        cmbArea.DisplayMember = "Value"
        cmbArea.ValueMember = "Key"
        cmbArea.SelectedIndex = -1

        Me.InicioArea = False
    End Sub

    ''' <summary>
    ''' Services, administrator and coordinator users get every class; professors get their own. The
    ''' professor check runs second, so a user with both roles ends up with the professor list. A
    ''' user with neither keeps whatever _listaTurmas already held, which starts as an empty list.
    ''' </summary>
    Private Sub PreencheComboTurmas()
        Dim dtTurmas As New DataTable
        dtTurmas.Columns.Add("IDTurma", GetType(Integer))
        dtTurmas.Columns.Add("Turma", GetType(String))
        dtTurmas.AcceptChanges()

        If (UserHelper.TipoUtilizadorProgramaServicos Or UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA) Then

            _listaTurmas = sEFA.DaTurmas()

        End If

        If (UserHelper.TipoUtilizadorProgramaProfessor) Then
            _listaTurmas = sEFA.DaTurmasDoProfessor(UserHelper.UtilizadorProgramaPKProfessor)
        End If

        For Each Turma In _listaTurmas
            dtTurmas.Rows.Add(Turma.Pk_Turma, Turma.NomeTurma)
            dtTurmas.AcceptChanges()
        Next

        ' Display and value members are set before DataSource, and SelectedItem is cleared so no
        ' class starts selected; InicioTurma suppresses the handler for all of it.
        Me.InicioTurma = True
        ' Preenche as turmas
        cmbTurma.DisplayMember = "Turma"
        cmbTurma.ValueMember = "IDTurma"
        cmbTurma.DataSource = dtTurmas.DefaultView
        cmbTurma.SelectedItem = Nothing

        Me.InicioTurma = False
    End Sub

    ''' <summary>
    ''' Finds the chosen class in _listaTurmas, loads its course to read Profissional, and copies
    ''' the class fields used by later loaders. It then refills the areas and clears both grids,
    ''' since they belonged to the previous class.
    ''' </summary>
    Private Sub cmbTurma_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTurma.SelectedValueChanged
        If Me.cmbTurma.SelectedValue Is Nothing Or Me.InicioTurma Then
            Exit Sub
        End If

        Dim Turma As InovarServices.DALDTOs.DTOTurma = _listaTurmas.Find(Function(x) x.Pk_Turma = CInt(cmbTurma.SelectedValue))

        Dim cur As New InovarDal.DALEducacaoFormacaoAdultos.Curso(Turma.Pk_Curso)

        _Tipo = cur.Profissional

        _LE = Turma.Disciplina
        _DataInico = Turma.Inicio
        _Niveis = Turma.Niveis
        _CodigoUFCD = Turma.CodigoReferenciaUFCD
        PreencheAreas(Turma.Pk_Turma, Turma.Niveis)

        Me.DGListagemAreas_Unidades.Clear()
        Me.DGHabilitacoesPorTurma.Clear()
    End Sub

    Private Sub cmbArea_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbArea.SelectedValueChanged
        ' InicioArea is checked first, so changes made while PreencheAreas rebinds the combo are
        ' ignored.
        If Me.InicioArea Or Me.cmbArea.SelectedValue Is Nothing Then
            Exit Sub
        End If

        ' 3000 and 4000 are the synthetic keys added in PreencheAreas; any other value is taken as
        ' a real discipline key.
        If CInt(Me.cmbArea.SelectedValue) = 3000 Then
            PreencheTurmaModuloProfissional(Me.cmbTurma.SelectedValue)
        ElseIf CInt(Me.cmbArea.SelectedValue) = 4000 Then
            PreencheTurmaModuloPPT(Me.cmbTurma.SelectedValue)
        Else
            PreencheTurmaModulo(Me.cmbTurma.SelectedValue, Me.cmbArea.SelectedValue)
        End If

        ' The evaluation grid is emptied because it showed a module from the previous area.
        Me.DGHabilitacoesPorTurma.Clear()
    End Sub

    ''' <summary>
    ''' Lists the modules DaModulosPPT returns for the class. Each row reads "Unidade (HorasH)" and
    ''' keeps its DTO in Tag for the click handler; for example, Horas 25 gives a suffix of "
    ''' (25H)". Rows end sorted by the name column.
    ''' </summary>
    Private Sub PreencheTurmaModuloPPT(ByVal Fk_Turma As Integer)
        Dim FK_Professor As Integer = UserHelper.UtilizadorProgramaPKProfessor

        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Or UserHelper.TipoUtilizadorProgramaServicos) Then
            FK_Professor = 0
        End If

        If (sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, cmbTurma.SelectedValue)) Then
            FK_Professor = 0
        End If

        Dim dadosM As List(Of InovarServices.DALDTOs.DTOModulos) = sEFA.DaModulosPPT(Fk_Turma)

        Me.DGListagemAreas_Unidades.Clear()
        For Each D In dadosM
            With DGListagemAreas_Unidades.Rows
                .Add(D.Unidade & " (" & D.Horas & "H)")
            End With
            Me.DGListagemAreas_Unidades.LastRow.Tag = D
        Next
        DGListagemAreas_Unidades.Sort(Me.dgtNomeArea_Unidade, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Same row building as the PPT loader, but modules come from DaModuloUFCD filtered by the
    ''' class's UFCD code and the professor key, which is 0 for privileged roles.
    ''' </summary>
    Private Sub PreencheTurmaModuloProfissional(ByVal Fk_Turma As Integer)
        Dim FK_Professor As Integer = UserHelper.UtilizadorProgramaPKProfessor

        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Or UserHelper.TipoUtilizadorProgramaServicos) Then
            FK_Professor = 0
        End If

        If (sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, cmbTurma.SelectedValue)) Then
            FK_Professor = 0
        End If

        Dim dadosM As List(Of InovarServices.DALDTOs.DTOModulos) = sEFA.DaModuloUFCD(Fk_Turma, _CodigoUFCD, FK_Professor)

        Me.DGListagemAreas_Unidades.Clear()
        For Each D In dadosM
            With DGListagemAreas_Unidades.Rows
                .Add(D.Unidade & " (" & D.Horas & "H)")
            End With
            Me.DGListagemAreas_Unidades.LastRow.Tag = D
        Next
        DGListagemAreas_Unidades.Sort(Me.dgtNomeArea_Unidade, System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    ''' <summary>
    ''' Loads modules for the class, levels, discipline and professor and builds each row label. The
    ''' label adds the module designation and, for the four LE units, the class's _LE. Example: unit
    ''' LC_B2_LE_A with 50 hours gives "LC_B2_LE_A - designation (LE value) (50H)".
    ''' </summary>
    Private Sub PreencheTurmaModulo(ByVal Fk_Turma As Integer, ByVal Disciplina As Integer)
        Dim FK_Professor As Integer = UserHelper.UtilizadorProgramaPKProfessor

        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Or UserHelper.TipoUtilizadorProgramaServicos) Then
            FK_Professor = 0
        End If

        If (sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, cmbTurma.SelectedValue)) Then
            FK_Professor = 0
        End If

        Dim dadosM As List(Of InovarServices.DALDTOs.DTOModulos) = sEFA.DaModulos(Fk_Turma, _Niveis, Disciplina, FK_Professor)

        ' Collects distinct Fk_Modulo values so DaListaModulos fetches all designations in one
        ' call rather than once per row.
        Dim ModuloIds As List(Of Integer) = dadosM.Distinct(Of Integer)("Fk_Modulo").ToList()

        Dim ModuloList As List(Of InovarDal.DALEducacaoFormacaoAdultos.Modulo) = sEFA.DaListaModulos(ModuloIds).GetList()

        Me.DGListagemAreas_Unidades.Clear()
        For Each D In dadosM
            Dim FK_Modulo As Integer = D.Fk_Modulo
            Dim Modulo_Unidade As String = D.Unidade

            ' When a professor filter is active (non-zero key), rows with no assigned professor
            ' are hidden; with key 0 nothing is skipped.
            If FK_Professor <> 0 And D.Professor = "" Then
                Continue For
            End If

            Dim DalModulo As InovarDal.DALEducacaoFormacaoAdultos.Modulo = ModuloList.Find(Function(x) x.Pk_Modulo = FK_Modulo)

            ' With no matching Modulo record, the label keeps just the unit name.
            If DalModulo IsNot Nothing Then
                Modulo_Unidade = Modulo_Unidade & " - " & DalModulo.Designacao
            End If


            If (D.Unidade = "LC_B2_LE_A" Or D.Unidade = "LC_B2_LE_B" Or D.Unidade = "LC_B3_LE_A" Or D.Unidade = "LC_B3_LE_B") Then
                Modulo_Unidade = Modulo_Unidade & " (" & _LE & ")"
            End If

            With DGListagemAreas_Unidades.Rows
                .Add(Modulo_Unidade & " (" & D.Horas & "H)")
            End With

            Me.DGListagemAreas_Unidades.LastRow.Tag = D
        Next

        DGListagemAreas_Unidades.Sort(Me.dgtNomeArea_Unidade, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Has the FormClosed handler signature, so the certification dialogs can reload the grid when
    ''' they close.
    ''' </summary>
    Private Sub PreencheAvaliacao(sender As Object, e As FormClosedEventArgs)
        PreencheAvaliacao()
    End Sub

    ''' <summary>
    ''' Loads the chosen module's evaluations and orders them by name, by number or by process
    ''' number, per the user's setting. Rows with Habiliacao set become read-only, coral and get a
    ''' tooltip; the click handlers also ignore them. For alphabetical order the grid is sorted
    ''' again by the student column so its sort state matches.
    ''' </summary>
    Private Sub PreencheAvaliacao()
        If _Pk_ModuloTurma = 0 Then
            Exit Sub
        End If

        Dim Avaliacao As List(Of InovarServices.DALDTOs.DTOAvaliacaoPorModulo) = sEFA.DaAvaliacao(_Pk_ModuloTurma, _TipoModulo, cmbTurma.SelectedValue)

        If UserHelper.UsaOrdenacaoAlfabetica Then
            Avaliacao = Avaliacao.OrderBy(Of String)(Function(x) x.NomeAluno).ToList()
        ElseIf UserHelper.UsaNumeracao Then
            Avaliacao = Avaliacao.OrderBy(Of Integer)(Function(x) x.ordem).ToList()
        Else
            Avaliacao = Avaliacao.OrderBy(Of Integer)(Function(x) x.Processo).ToList()
        End If

        Me.DGHabilitacoesPorTurma.Clear()
        For Each A In Avaliacao
            With DGHabilitacoesPorTurma.Rows
                ' Column order is name, percentage, an empty third column, certified flag, date
                ' and descriptive evaluation; Tag keeps the DTO that the click handlers read.
                Dim NRowIndex = .Add(A.NomeAluno, A.percentagemDeFormacao, "", A.Certificacao, A.Data, A.AvaliacaoDescritiva)
                Me.DGHabilitacoesPorTurma.LastRow.Tag = A
                If (A.Habiliacao) Then
                    For Each Coluna As DataGridViewColumn In DGHabilitacoesPorTurma.Columns
                        DGHabilitacoesPorTurma.Rows(NRowIndex).Cells(Coluna.Index).ReadOnly = True
                        DGHabilitacoesPorTurma.Rows(NRowIndex).Cells(Coluna.Index).ToolTipText = "Avaliação administrativa"
                        DGHabilitacoesPorTurma.Rows(NRowIndex).Cells(Coluna.Index).Style.BackColor = Drawing.Color.LightCoral
                    Next
                End If
            End With
        Next

        If UserHelper.UsaOrdenacaoAlfabetica Then
            DGHabilitacoesPorTurma.Sort(dgtAluno, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub


    ''' <summary>
    ''' Stores the module key and type, copies the class, module, type and discipline into
    ''' ReportHelper so reports use the same selection, then loads the evaluations.
    ''' </summary>
    Private Sub DGListagemAreas_Unidades_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListagemAreas_Unidades.CellClick
        If SkipCellClick(Me.DGListagemAreas_Unidades, e) Then
            Exit Sub
        End If

        Dim Modulo As InovarServices.DALDTOs.DTOModulos = DGListagemAreas_Unidades.CurrentRow.Tag

        Me._TipoModulo = Modulo.TipoModulo
        Me._Pk_ModuloTurma = Modulo.Pk_ModuloTurma

        ReportHelper.Reporting_FK_Turma_Avaliacao = cmbTurma.SelectedValue
        ReportHelper.Reporting_FK_Modulo_Avaliacao = _Pk_ModuloTurma
        ReportHelper.Reporting_Tipo_Modulo_Avaliacao = _TipoModulo
        ReportHelper.Reporting_FK_Disciplina_Avaliacao = cmbArea.SelectedValue

        PreencheAvaliacao()
    End Sub

    ''' <summary>
    ''' Both bus handler interfaces share one identity, the control's SessionId.
    ''' </summary>
    Public ReadOnly Property Identity1 As String Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoMatriculado).Identity, InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' Asks the service for the new student's evaluation in the current module (from _TipoModulo
    ''' and _Pk_ModuloTurma) and appends one row without re-sorting; if the service returns Nothing,
    ''' the grid is left as is. The local sEFA hides the field of the same name.
    ''' </summary>
    Public Sub React(message As Msg.AlunoMatriculado) Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoMatriculado).React
        Dim sEFA As New InovarServices.EducacaoFormacaoAdultos.EFAService

        Dim avaliacao = sEFA.DaDadosAvaliacao(message.DadosNovoAluno.Pk_LinhaMatricula, _TipoModulo, _Pk_ModuloTurma, message.DadosNovoAluno.NomeAluno, message.DadosNovoAluno.Processo, message.DadosNovoAluno.PKAluno)

        If avaliacao Is Nothing Then Exit Sub

        With DGHabilitacoesPorTurma.Rows
            .Add(avaliacao.NomeAluno, avaliacao.percentagemDeFormacao, "", avaliacao.Certificacao, avaliacao.Data, avaliacao.AvaliacaoDescritiva)
            Me.DGHabilitacoesPorTurma.LastRow.Tag = avaliacao
        End With
    End Sub
    ''' <summary>
    ''' A new class only rebuilds the class combo, which also clears its selection.
    ''' </summary>
    Public Sub React1(message As Msg.NovaTurma) Implements InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma).React
        PreencheComboTurmas()
    End Sub

    ''' <summary>
    ''' Bus handlers are registered when the control loads.
    ''' </summary>
    Private Sub MenuTurmasAvaliacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Bus.register(Of Msg.NovaTurma)(Me)
        Bus.register(Of Msg.AlunoMatriculado)(Me)
    End Sub

    ''' <summary>
    ''' Publishes AlunoEscolhido with this session's id and the row's student so other listeners can
    ''' follow the selection.
    ''' </summary>
    Private Sub DGHabilitacoesPorTurma_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGHabilitacoesPorTurma.CellClick
        If SkipCellClick(Me.DGHabilitacoesPorTurma, e) Then
            Exit Sub
        End If

        Dim DadoAvaliacao As InovarServices.DALDTOs.DTOAvaliacaoPorModulo = DGHabilitacoesPorTurma.CurrentRow.Tag
        Bus.Publish(New Msg.AlunoEscolhido(SessionId, DadoAvaliacao.NomeAluno, DadoAvaliacao.Processo, DadoAvaliacao.PKAluno))
    End Sub

    ''' <summary>
    ''' Administrative rows are ignored; only the final-evaluation button column opens its dialog,
    ''' modally.
    ''' </summary>
    Private Sub DGHabilitacoesPorTurma_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGHabilitacoesPorTurma.CellContentClick
        If SkipCellClick(Me.DGHabilitacoesPorTurma, e) Then
            Exit Sub
        End If

        Dim DadoAvaliacao As InovarServices.DALDTOs.DTOAvaliacaoPorModulo = DGHabilitacoesPorTurma.CurrentRow.Tag

        If (DadoAvaliacao.Habiliacao) Then
            Exit Sub
        End If

        If e.ColumnIndex = Me.dgbtDadosInteresseAvaliacaoFinal.Index Then
            Dim formDadosCertificacao As New JDadosAvaliacaoFinal
            formDadosCertificacao.PopulateForm(DadoAvaliacao.Pk_LinhaMatricula, _TipoModulo)
            formDadosCertificacao.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' On the percentage column, shows hours of training and absence. On the certified column of an
    ''' uncertified row, opens a new certification. On other columns, edits the existing
    ''' certification only when Data is not empty. Certification dialogs reload the grid on close
    ''' through the FormClosed overload.
    ''' </summary>
    Private Sub DGHabilitacoesPorTurma_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGHabilitacoesPorTurma.CellDoubleClick
        If SkipCellClick(Me.DGHabilitacoesPorTurma, e) Then
            Exit Sub
        End If

        Dim DadoAvaliacao As InovarServices.DALDTOs.DTOAvaliacaoPorModulo = DGHabilitacoesPorTurma.CurrentRow.Tag

        If (DadoAvaliacao.Habiliacao) Then
            Exit Sub
        End If

        If e.ColumnIndex = Me.dgtPercentagem.Index Then
            Dim frm As New JFormacao
            frm.PopulateForm(DadoAvaliacao.horasDeFormacao.ToString() & " hora(s) de formação ", DadoAvaliacao.horasDeFalta.ToString() & " hora(s) de falta")
            frm.ShowDialog()
        ElseIf e.ColumnIndex = Me.dgckbCertificada.Index And DadoAvaliacao.Certificacao = False Then
            Dim formDadosCertificacao As New JDadosCertificacao
            formDadosCertificacao.PopulateForm(DadoAvaliacao.Pk_LinhaMatricula, _TipoModulo, _DataInico, False)
            AddHandler formDadosCertificacao.FormClosed, AddressOf Me.PreencheAvaliacao
            formDadosCertificacao.ShowDialog()
        Else
            If DadoAvaliacao.Data <> "" Then
                Dim formDadosCertificacao As New JDadosCertificacao
                formDadosCertificacao.PopulateToEdit(DadoAvaliacao.Pk_LinhaMatricula, DadoAvaliacao.Data, DadoAvaliacao.AvaliacaoDescritiva, _TipoModulo, _DataInico, False)
                AddHandler formDadosCertificacao.FormClosed, AddressOf Me.PreencheAvaliacao
                formDadosCertificacao.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Import needs a class, because JImpAvals is populated with the selected class key; otherwise
    ''' the user is warned and nothing opens.
    ''' </summary>
    Private Sub btImport_Click(sender As Object, e As EventArgs) Handles btImport.Click
        If cmbTurma.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar a turma para onde pretende importar.")
            Exit Sub
        End If

        Dim frm As New JImpAvals
        frm.Populate(cmbTurma.SelectedValue)
        frm.ShowDialog()
    End Sub
End Class
