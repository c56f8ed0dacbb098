' Manages enrolments in adult-education classes: the left grid lists classes, and the right grid
' lists the students enrolled in the selected class. PopulateForm must run first, because it
' creates the EFAService that every other method uses. Clicking a class stores its id and course
' dates in fields, and the enrolment, date, order and delete actions then read those fields.
' Changes are announced on the Bus under the control's SessionId, and the control also registers
' itself for NovaTurma and DataConclusao messages so it can rebuild its grids. The selected class
' and enrolment ids are also written to ReportHelper for the report bar.
Imports System.ComponentModel
Imports InovarDal.DALMISI
Imports InovarMais.Auxilio
Imports InovarMais.Core.Bus
Imports InovarMais.Core.Styles.SelectedRowStyle
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.DALDTOs
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT

Public Class MenuTurmasMatriculas
    Inherits UserControlBase
    Implements IHandle(Of EducacaoFormacaoAdultos.Msg.NovaTurma)
    Implements IHandle(Of EducacaoFormacaoAdultos.Msg.DataConclusao)

#Region "Declaracoes"

    ''' <summary>
    ''' Created in PopulateForm, so it is Nothing until that method has run.
    ''' </summary>
    Private Service As EFAService
    ''' <summary>
    ''' Class whose students are shown; set on class click and reused by every reload after a
    ''' change.
    ''' </summary>
    Private _Fk_Turma As Integer
    ''' <summary>
    ''' Enrolment chosen by the last double-click; GuardaDataConclusao and PassaData both rely on
    ''' it.
    ''' </summary>
    Private _Pk_Matricula As Integer
    ''' <summary>
    ''' Start date of the selected class, used as the start of new enrolments; it keeps the previous
    ''' class's value when the new class's Inicio is not a date.
    ''' </summary>
    Private _DataInicioCurso As Date
    Private _DataFimCurso As Date
    ''' <summary>
    ''' Student last looked up by enrolment entry, single click or double-click, and shared with the
    ''' date handlers.
    ''' </summary>
    Dim _AlunoIdent As IdentAluno

#End Region

    Public Sub PopulateForm()
        FillRpts()
        Service = New EFAService

        ' Only administrators, EFA coordinators and services staff may delete students or type a
        ' process number; all other users get both controls disabled.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos Then
            btApagar.Enabled = False
            txtNumeroProcesso.Enabled = False
        End If

        PreencheTurmas()
    End Sub

    Private Sub FillRpts()
        BarraImpressoes1.PopulateForm({New EFA01, New EFA08, New EFA09, New EFA10, New EFA11, New EFA12, New EFA14})
    End Sub

#Region "Preenche Ecrã"

    Private Sub PreencheTurmas()
        Dim turmas = Service.DaTurmas()
        DGTurmasPorCurso.Clear()
        For Each dto In turmas
            ' Non-privileged users see only the classes that VerificaUtilizador accepts for them.
            If Not VerificaUtilizador(dto.Pk_Turma) Then
                Continue For
            End If

            ' Classes with Termo set are hidden unless ckbMostrar is checked, and toggling the box
            ' rebuilds this list.
            If ckbMostrar.Checked = False And dto.Termo = True Then Continue For

            Dim desig = dto.Designacao
            ' A blank designation is shown as "Escolar".
            If desig = "" Then desig = "Escolar"
            ' Keeps only the text before the first "(", so "Percurso A (x)" is shown as "Percurso
            ' A ".
            Dim percurso = Split(dto.Percurso, "(")(0)

            DGTurmasPorCurso.Rows.Add(percurso, desig, dto.NomeTurma, dto.Inicio, dto.Fim)
            DGTurmasPorCurso.LastRow.Tag = dto
        Next
    End Sub

    ''' <summary>
    ''' Privileged users pass without any lookup; for everyone else, a new DocenteService checks
    ''' whether the class belongs to the user's professor key, once per class row.
    ''' </summary>
    Private Function VerificaUtilizador(Pk_Turma As Integer) As Boolean

        If UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Or UserHelper.TipoUtilizadorProgramaServicos Then
            Return True
        End If

        Return (New DocenteService).VerificaTurmaDoProfessor(UserHelper.UtilizadorProgramaPKProfessor, Pk_Turma)

    End Function

    Private Sub PreencheAlunos(ByVal Fk_Turma As Integer)
        Dim alunos = Service.DaAlunos(Fk_Turma, UserHelper.UsaOrdenacaoAlfabetica, UserHelper.UsaNumeracao)
        ' Situation codes are loaded once per reload so each student's code can be turned into its
        ' abbreviation.
        Dim sits = New SituacaoMatriculaCollection().Load.GetList()

        DGMatricularAluno.Clear()
        For Each dto In alunos
            Dim co = dto.Situacao
            ' Age is the difference of the year numbers only, so the month and day of birth are
            ' ignored.
            Dim idade = Now.Date.Year - dto.DataNascimento.Year
            Dim abb = ""

            Dim sit = sits.Find(Function(x) x.Pk_SituacaoMatricula = co)

            ' An unknown situation code leaves the abbreviation column blank.
            If sit IsNot Nothing Then abb = sit.Abreviatura

            Dim processo = dto.Processo
            ' With numbering enabled, the number column shows the class order number instead of
            ' the process number.
            If UserHelper.UsaNumeracao Then processo = dto.NumOrdem
            DGMatricularAluno.Rows.Add(dto.Nome, idade, processo, dto.Data, abb, dto.DataSituacao, dto.DataConclusao)
            DGMatricularAluno.LastRow.Tag = dto
        Next
        ' The number column becomes editable only under numbering, and CellEndEdit then saves the
        ' typed values.
        If UserHelper.UsaNumeracao Then dgtNumeroProcesso.ReadOnly = False
    End Sub

#End Region

    Private Sub DGTurmasPorCurso_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGTurmasPorCurso.CellClick
        If DGTurmasPorCurso.SkipCellClick(e) Then Exit Sub

        Dim dto As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag
        ReportHelper.Reporting_FK_Turma = dto.Pk_Turma

        ' IsDate guards each date, so a non-date value leaves the previous field value in place.
        If IsDate(dto.Inicio) Then _DataInicioCurso = CDate(dto.Inicio)
        If IsDate(dto.Fim) Then _DataFimCurso = CDate(dto.Fim)

        btOrdem.Visible = False
        If UserHelper.UsaNumeracao Then
            dgtNumeroProcesso.HeaderText = "Nº"
            btOrdem.Visible = True
        End If

        _Fk_Turma = dto.Pk_Turma

        PreencheAlunos(dto.Pk_Turma)
    End Sub

    ''' <summary>
    ''' Serves both the process-number box and the archive-number box; Enter in either enrols the
    ''' student into the selected class.
    ''' </summary>
    Private Sub txtNumeroProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtNumeroProcesso.EnterKeyDown, txtNArquivo.EnterKeyDown
        If DGTurmasPorCurso.CurrentRow Is Nothing Then Exit Sub
        If Trim(txtNumeroProcesso.Text) = "" And Trim(txtNArquivo.Text) = "" Then Exit Sub

        Dim dtn As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag

        Dim numProcesso As Integer
        If Trim(txtNumeroProcesso.Text) <> "" Then
            ' Text that is not an integer is reported with the same message as a process that does
            ' not exist.
            If Not Integer.TryParse(Trim(txtNumeroProcesso.Text), numProcesso) Then
                MyMsg.W("O processo do aluno inserido não existe.")
                Exit Sub
            End If
            _AlunoIdent = Service.DaDadosAlunoMatricula(numProcesso)
        End If
        ' Checked after the process number, so when both boxes are filled the archive number
        ' decides which student is used.
        If Trim(txtNArquivo.Text) <> "" Then _AlunoIdent = New IdentAluno(IdentAluno.Columns.NArquivoMorto, Trim(txtNArquivo.Text))

        ' A lookup that finds nobody yields Pk_IdentAluno 0, so that is treated as not found.
        If _AlunoIdent.Pk_IdentAluno = 0 Then
            MyMsg.W("O processo do aluno inserido não existe.")
            Exit Sub
        End If

        ' A student already in the class is refused, so no duplicate enrolment is created.
        Dim jaMatriculado As Boolean = Service.VerificaSeAlunoEstaMatriculadoNaTurma(_AlunoIdent.Pk_IdentAluno, dtn.Pk_Turma)

        If jaMatriculado Then
            MyMsg.W("O Aluno já está matriculado nesta turma!")
            Exit Sub
        End If

        ' The new enrolment starts on the class start date captured on class click.
        Dim matricula = Service.GuardaNovoAluno(_AlunoIdent, dtn.Pk_Turma, _DataInicioCurso)

        Dim Dto As New DTOAvaliacaoPorModulo(matricula.Pk_Matricula, _AlunoIdent.Nome, False, "", "", _AlunoIdent.NumeroProcesso, _AlunoIdent.Pk_IdentAluno, False)
        ' Other views on the same session are told about the new student through the published
        ' DTO.
        Bus.Publish(Of Msg.AlunoMatriculado)(New Msg.AlunoMatriculado(SessionId, Dto, _AlunoIdent.Pk_IdentAluno))

        PreencheAlunos(_Fk_Turma)
        txtNumeroProcesso.Text = ""
    End Sub

    Private Sub GuardaDataConclusao(ByVal data As String)
        Dim Dtoccur As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag
        Dim mat = New Matricula(_Pk_Matricula)

        ' Text that IsDate rejects is stored as the fixed 1900 date instead of being refused.
        Service.GuardaDaConclusaoDoCurso(mat.Fk_Aluno, Dtoccur.Pk_Turma, If(Not IsDate(data), New Date(1900, 1, 1), CDate(data)))

        PreencheAlunos(_Fk_Turma)

        ' This control is registered for DataConclusao itself, so React1 reloads the student grid
        ' a second time.
        Bus.Publish(Of Msg.DataConclusao)(New Msg.DataConclusao(SessionId))
    End Sub

    Private Sub PassaData(Data As String)
        Dim dadosaluno As IdentAluno = Service.DaDadosAlunoMatricula(_AlunoIdent.Pk_IdentAluno)
        Dim dtn As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag


        ' Uses _Pk_Matricula and _AlunoIdent as set by the double-click that opened the date
        ' dialog.
        Service.GuardaDataMatricula(_Pk_Matricula, dtn.Pk_Turma, _AlunoIdent.Pk_IdentAluno, Data)

        PreencheAlunos(_Fk_Turma)
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGMatricularAluno.CurrentRow Is Nothing Then Exit Sub
        ' Deletion runs only if the user confirms; ApagaAluno is passed as the callback.
        MyMsg.YN("Deseja apagar este aluno?", AddressOf ApagaAluno)
    End Sub

    Private Sub ApagaAluno()
        Dim Dtomatric As DTOAlunosMatricula = DGMatricularAluno.CurrentRow.Tag
        Service.ApagarAlunoMatriculado(Dtomatric.Pk_Matricula, _Fk_Turma, "")
        PreencheAlunos(_Fk_Turma)
    End Sub

#Region "React"

    Private ReadOnly Property IHandleNovaTurma_Identity As String Implements IHandle(Of EducacaoFormacaoAdultos.Msg.NovaTurma).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' On a new class, the student grid is cleared and the class list is rebuilt, so no stale
    ''' students stay on screen.
    ''' </summary>
    Public Sub React(message As Msg.NovaTurma) Implements IHandle(Of Msg.NovaTurma).React
        Me.DGMatricularAluno.Clear()
        PreencheTurmas()
    End Sub

#End Region

    Private Sub MenuTurmasMatriculas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Bus.Register(Of Msg.NovaTurma)(Me)
        Bus.Register(Of Msg.DataConclusao)(Me)
    End Sub

    Private Sub DGMatricularAluno_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGMatricularAluno.CellClick
        If DGMatricularAluno.SkipCellClick(e) Then Exit Sub

        Dim Dtomatric As DTOAlunosMatricula = DGMatricularAluno.CurrentRow.Tag
        ' Publishes the chosen student so other views on the session can follow the selection.
        _AlunoIdent = Service.DaDadosAlunoMatricula(Dtomatric.Processo)
        ReportHelper.Reporting_Pk_Matricula = Dtomatric.Pk_Matricula

        Bus.Publish(Of Msg.AlunoEscolhido)(New Msg.AlunoEscolhido(SessionId, _AlunoIdent.Nome, _AlunoIdent.NumeroProcesso, _AlunoIdent.Pk_IdentAluno))
    End Sub

    Private Sub DGMatricularAluno_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGMatricularAluno.CellDoubleClick
        If DGMatricularAluno.SkipCellClick(e) Then Exit Sub
        ' Only administrators and services staff can edit on double-click; the number column is
        ' skipped so its inline edit still works.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaServicos Then Exit Sub
        If DGMatricularAluno.Columns(e.ColumnIndex).Name = dgtNumeroProcesso.Name Then Exit Sub

        If DGMatricularAluno.CurrentRow Is Nothing Then Exit Sub
        Dim Dtomatric As DTOAlunosMatricula = DGMatricularAluno.CurrentRow.Tag
        _AlunoIdent = Service.DaDadosAlunoMatricula(Dtomatric.Processo)
        ' Kept in fields because the date dialogs report back through the NovaData handlers, which
        ' receive only the date text.
        _Pk_Matricula = Dtomatric.Pk_Matricula

        ' The conclusion-date column and the enrolment-date column open a date dialog; any other
        ' column opens the situation form.
        If e.ColumnIndex = dgtDataConc.Index Then
            Dim jin = New JInsereData
            jin.PopulateForm("Data de conclusão invalida.", Dtomatric.DataConclusao, False)
            AddHandler jin.NovaData, AddressOf GuardaDataConclusao
            jin.ShowDialog()
            jin.Dispose()
        ElseIf e.ColumnIndex = dgtData.Index Then
            Dim JInsereData = New JInsereData
            JInsereData.PopulateForm("Data da matricula invalida.", Dtomatric.Data, True)
            AddHandler JInsereData.NovaData, AddressOf PassaData
            JInsereData.ShowDialog()
            JInsereData.Dispose()
        Else
            Dim frm = New EducacaoFormacaoAdultos.J_InserirSituacao
            frm.Populateform(Dtomatric)
            ' The student grid is reloaded when the situation form closes, so the edited situation
            ' is shown.
            AddHandler frm.FormClosed, AddressOf RefrescaAlunos
            frm.ShowDialog()
            frm.Dispose()
        End If

    End Sub

    Private Sub RefrescaAlunos(sender As Object, e As EventArgs)
        RefrescaAlunos()
    End Sub

    Private Sub RefrescaAlunos()
        PreencheAlunos(_Fk_Turma)
    End Sub

    Private Sub btnDetalhes_Click(sender As Object, e As EventArgs) Handles btDetalhes.Click
        MyMsg.W("Devido as últimas alterações na exportação para a MISI, as alterações aos dados do encarregados de educação devem ser feitas no Galmelio Alunos.")
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of Msg.DataConclusao).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React1(ByVal message As Msg.DataConclusao) Implements IHandle(Of Msg.DataConclusao).React
        ' Does nothing when no class is selected.
        If DGTurmasPorCurso.Rows.Count = 0 Then Exit Sub
        If DGTurmasPorCurso.CurrentRow Is Nothing Then Exit Sub

        Dim dto As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag
        PreencheAlunos(dto.Pk_Turma)
    End Sub

    Private Sub btOrdem_Click(sender As Object, e As EventArgs) Handles btOrdem.Click
        ' Renumbers by name: after sorting A to Z, rows get 1, 2, 3 in order, both on screen and
        ' in each row's DTO, and then the whole list is saved in a single call.
        DGMatricularAluno.Sort(dgtNomeAluno, ComponentModel.ListSortDirection.Ascending)

        Dim lista As New List(Of DTOAlunosMatricula)
        Dim cont = 1
        Dim dtoX As DTOAlunosMatricula

        For Each original As DataGridViewRow In DGMatricularAluno.Rows
            dtoX = original.Tag
            dtoX.NumOrdem = cont
            original.Cells(dgtNumeroProcesso.Name).Value = cont
            lista.Add(dtoX)

            cont += 1
        Next

        Service.GuardaOrdem(lista)
    End Sub

    Private Sub btContratos_Click(sender As Object, e As EventArgs) Handles btContratos.Click
        If DGMatricularAluno.CurrentRow Is Nothing Then Exit Sub

        Dim dtoOriginal As DTOAlunosMatricula = DGMatricularAluno.CurrentRow.Tag
        Dim frm As New JConfigContratos

        frm.PopulateForm(dtoOriginal.Pk_Matricula)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fires for any edited cell but reads the number column of the current row.
    ''' </summary>
    Private Sub DGMatricularAluno_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGMatricularAluno.CellEndEdit
        If DGMatricularAluno.CurrentRow Is Nothing Then Exit Sub

        Dim valor = DGMatricularAluno.CurrentRow.Cells(dgtNumeroProcesso.Name).Value

        Dim dto As DTOAlunosMatricula = DGMatricularAluno.CurrentRow.Tag
        Dim processo = dto.Processo
        If UserHelper.UsaNumeracao Then processo = dto.NumOrdem

        ' A non-numeric entry is reverted to the value the grid showed before, and nothing is
        ' saved.
        If Not IsNumeric(valor) Then
            DGMatricularAluno.CurrentRow.Cells(dgtNumeroProcesso.Name).Value = processo
            Exit Sub
        End If

        Dim numero = CInt(valor)
        Service.GuardaOrdemIndividual(dto.Pk_Matricula, numero)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If DGTurmasPorCurso.CurrentRow Is Nothing Then Exit Sub
        ' Shows or hides the date-shift panel, but only while a class is selected.
        PADatas.Visible = Not PADatas.Visible
    End Sub

    Private Sub btCorrer_Click(sender As Object, e As EventArgs) Handles btCorrer.Click
        If DGTurmasPorCurso.CurrentRow Is Nothing Then Exit Sub

        Dim turma As DTOTurma = DGTurmasPorCurso.CurrentRow.Tag

        ' Passes both picker dates and the class to AlteraDatas, then reloads the students and
        ' hides the panel.
        Service.AlteraDatas(dtpDe.Value, dtpPara.Value, turma.Pk_Turma)
        PreencheAlunos(turma.Pk_Turma)

        PADatas.Visible = False
    End Sub

    Private Sub ckbMostrar_CheckedChanged(sender As Object, e As EventArgs) Handles ckbMostrar.CheckedChanged
        PreencheTurmas()
    End Sub

End Class
