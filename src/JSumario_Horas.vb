' A dialog for creating or editing a summary's date, start and end times, text and teacher for a
' class module. Callers fill it with PopulateForm for a new record or PopulateToEdit for an
' existing one. Both load the configuration through PreencheCmbTempos, read the class's start and
' end dates, and fill the teacher list through PreencheProfessores, with the dirty-change warning
' switched off while they do so. btGravar_Click validates the input against the class dates and
' the time list, blocks duplicates for new records, saves through either the per-discipline or the
' per-module service call, then closes and raises ActualizaSumarios.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Web.Interfaces
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions

Public Class JSumario_Horas
    Inherits FormBase

    ''' <summary>
    ''' When zero, PreencheProfessores looks teachers up by class, discipline and module type
    ''' instead of by module; it is also passed to the duplicate check and to the save.
    ''' </summary>
    Public _Fk_Modulo As Integer

    ''' <summary>
    ''' Stays 0 unless PopulateToEdit sets it; 0 marks a new record, which is the only case where
    ''' btGravar_Click blocks a duplicate summary.
    ''' </summary>
    Private _Pk_Sumario As Integer
    ''' <summary>
    ''' Together with _DataFimTurma, this is the inclusive range a summary date must fall in when
    ''' saving.
    ''' </summary>
    Private _DataInicioTurma As Date
    Private _DataFimTurma As Date
    Private _TipoModulo As String
    Private _FkDisciplina As Integer
    Private _FkTurma As Integer
    Private dirtyWarning As New WarningOnDirty

    Private sSumario As New InovarServices.EducacaoFormacaoAdultos.SumarioService

    ''' <summary>
    ''' Set only by PreencheCmbTempos, so both Populate methods must run before the UsaGrelha checks
    ''' in PopulateToEdit and btGravar_Click.
    ''' </summary>
    Private config As InovarServices.DALDTOs.DTOConfiguracoes

    Public Sub PopulateForm(ByVal NomeModulo As String, ByVal NumeroSumario As Integer, ByVal Fk_Modulo As Integer, ByVal Fk_Turma As Integer, ByVal TipoModulo As String, ByVal Fk_Disciplina As Integer)
        ' Filling the controls here would otherwise count as user edits; warnings are switched
        ' back on as the last step.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        PreencheCmbTempos()

        lblNomeModulo.Text = NomeModulo
        lblNumeroSumario.Text = NumeroSumario
        Me._Fk_Modulo = Fk_Modulo
        Me._FkDisciplina = Fk_Disciplina
        Me._FkTurma = Fk_Turma
        Dim Turma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(Fk_Turma)
        _DataFimTurma = Turma.Fim
        _DataInicioTurma = Turma.Inicio
        Me._TipoModulo = TipoModulo
        ' A new summary defaults to today's date.
        txtData.Text = Now.Date.To_ddmmyyyy_ZeroPadded

        ' Only users without a teacher key (0) get to pick a teacher; everyone else saves under
        ' their own key.
        cmbProfessor.Visible = UserHelper.UtilizadorProgramaPKProfessor = 0


        PreencheProfessores()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    Public Sub PopulateToEdit(ByVal Pk_Sumario As Integer, ByVal Fk_Modulo As Integer, ByVal NomeModulo As String, ByVal NumeroSumario As Integer, ByVal Data As Date, ByVal HoraInicio As Date, ByVal HoraFim As Date, ByVal Sumario As String, ByVal Fk_Turma As Integer, ByVal TipoModulo As String, ByVal Fk_Disciplina As Integer, ByVal fkProfessor As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        PreencheCmbTempos()

        ' The list's keys are "Inicio - Fim" texts, so the stored times only reselect an entry
        ' when ToShortTimeString yields the same text, e.g. "08:30 - 09:20"; a count above 1 means
        ' there is more than the "--" placeholder.
        If (config.UsaGrelha And cmbTempos.Items.Count > 1) Then
            cmbTempos.SelectedValue = HoraInicio.ToShortTimeString & " - " & HoraFim.ToShortTimeString
        End If

        Dim Turma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(Fk_Turma)
        _DataFimTurma = Turma.Fim
        _DataInicioTurma = Turma.Inicio
        _TipoModulo = TipoModulo
        _FkTurma = Fk_Turma
        _FkDisciplina = Fk_Disciplina
        Me._Fk_Modulo = Fk_Modulo
        Me._Pk_Sumario = Pk_Sumario

        lblNomeModulo.Text = NomeModulo
        lblNumeroSumario.Text = NumeroSumario
        txtData.Text = Data.ToShortDateString
        txtHoraInicio.Text = HoraInicio.ToShortTimeString
        txtHoraTermo.Text = HoraFim.ToShortTimeString
        txtTextoSumario.Text = Sumario

        cmbProfessor.Visible = UserHelper.UtilizadorProgramaPKProfessor = 0


        PreencheProfessores()

        ' The stored teacher is shown only when the user can choose one.
        If cmbProfessor.Visible Then cmbProfessor.SelectedValue = fkProfessor


        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    ''' <summary>
    ''' Builds a Key/Value table in which each grid entry holds the same "Inicio - Fim" text in both
    ''' columns, then shows either the list panel or the manual-entry panel according to
    ''' config.UsaGrelha.
    ''' </summary>
    Private Sub PreencheCmbTempos()
        config = (New InovarServices.EducacaoFormacaoAdultos.DiversosService()).DaConfiguracoes()

        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' The placeholder row with key "0" is what btGravar_Click treats as "no time chosen".
        dt.Rows.Add("0", "--")
        For Each registo As InovarServices.EducacaoFormacaoAdultos.RegistoHorario In config.Grelha.Grelha
            ' Entries with an empty start or end are skipped, so they never appear as choices.
            If registo.Inicio = "" Or registo.Fim = "" Then
            Else
                dt.Rows.Add(registo.Inicio & " - " & registo.Fim, registo.Inicio & " - " & registo.Fim)
            End If

        Next

        cmbTempos.DataSource = dt.DefaultView
        cmbTempos.DisplayMember = "Value"
        cmbTempos.ValueMember = "Key"
        cmbTempos.SelectedValue = 0

        PATempos.Visible = config.UsaGrelha
        PAManual.Visible = Not config.UsaGrelha
    End Sub


    ''' <summary>
    ''' The two branches differ only in which service overload supplies the entries; each entry then
    ''' costs one Professor lookup, and repeated teachers are added as repeated rows.
    ''' </summary>
    Private Sub PreencheProfessores()
        If _Fk_Modulo = 0 Then
            Dim modulos = (New InovarServices.EducacaoFormacaoAdultos.EFAService()).DaDadosRegistoProfessores(_FkTurma, _FkDisciplina, _TipoModulo)
            Dim dt As New DataTable
            dt.Columns.Add("Key", GetType(Integer))
            dt.Columns.Add("Value", GetType(String))
            dt.AcceptChanges()
            modulos.ForEach(
                Sub(x)
                    Dim Prof = New InovarDal.DALIDENT.Professor(x.Fk_Professor)
                    dt.Rows.Add(Prof.Pk_Professor, Prof.Nome)
                End Sub)
            cmbProfessor.DataSource = dt
            cmbProfessor.ValueMember = "Key"
            cmbProfessor.DisplayMember = "Value"
        Else
            Dim modulos = (New InovarServices.EducacaoFormacaoAdultos.EFAService()).DaDadosRegistoProfessores(_Fk_Modulo, _TipoModulo)
            Dim dt As New DataTable
            dt.Columns.Add("Key", GetType(Integer))
            dt.Columns.Add("Value", GetType(String))
            dt.AcceptChanges()
            modulos.ForEach(
                Sub(x)
                    Dim Prof = New InovarDal.DALIDENT.Professor(x.Fk_Professor)
                    dt.Rows.Add(Prof.Pk_Professor, Prof.Nome)
                End Sub)
            cmbProfessor.DataSource = dt
            cmbProfessor.ValueMember = "Key"
            cmbProfessor.DisplayMember = "Value"
        End If
    End Sub


    Private Sub btAnexos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAnexos.Click
        Dim JAnexo As New JAnexos()
        JAnexo.Pk_Sumario = _Pk_Sumario
        JAnexo.PopulateForm()
        JAnexo.ShowDialog()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub btGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGravar.Click
        If Not IsDate(txtData.Text) Then
            MyMsg.W("A data do sumário é inválida.")
            Exit Sub
        End If

        Dim Mensagem As String = ""
        If config.UsaGrelha Then
            ' Key "0" is the "--" placeholder added by PreencheCmbTempos.
            If cmbTempos.SelectedValue Is Nothing OrElse CStr(cmbTempos.SelectedValue) = "0" Then
                MyMsg.W("Tem que selecionar um tempo.")
                Exit Sub
            Else
                ' The displayed text is split on "-", so "08:30 - 09:20" puts "08:30 " and "
                ' 09:20" into the time boxes, keeping the surrounding spaces.
                Dim tempos = cmbTempos.GetItemText(cmbTempos.SelectedItem)
                Dim horas = tempos.Split("-"c)
                txtHoraInicio.Text = horas(0)
                txtHoraTermo.Text = horas(1)
            End If
        End If

        ' The messages are collected, so every failed check is reported together in one warning.
        If txtHoraInicio.Text = "" Or txtHoraTermo.Text = "" Or txtTextoSumario.Text = "" Then
            Mensagem = "Tem que preencher todos os campo para a criação de um sumário." & vbCrLf
        End If
        ' Only the hour before the first colon is compared, e.g. "24:10" yields 24 and is
        ' rejected.
        If txtHoraInicio.Text <> "" AndAlso CInt(Split(txtHoraInicio.Text, ":")(0)) >= 24 Then
            Mensagem += "Hora de inicio inválida."
        End If
        If txtHoraTermo.Text <> "" AndAlso CInt(Split(txtHoraTermo.Text, ":")(0)) >= 24 Then
            Mensagem += "Hora de termo inválida."
        End If
        If CDate(txtData.Text).Date < _DataInicioTurma Or CDate(txtData.Text).Date > _DataFimTurma Then
            Mensagem += "A data do sumário é inválida."
        End If
        If cmbProfessor.Visible Then
            If cmbProfessor.SelectedValue Is Nothing Then
                Mensagem += ""
            End If
        End If

        If Mensagem <> "" Then
            MyMsg.W(Mensagem)
            Exit Sub
        End If

        'valida a existência de sumários iguais
        Dim ExisteSumarioRepetido = sSumario.ExisteSumarioIgual(txtData.Text, txtHoraInicio.Text, txtHoraTermo.Text, _FkTurma, _Fk_Modulo, _TipoModulo, _FkDisciplina, UserHelper.SumariosPorDisciplina)
        ' The duplicate check runs on every save, but its message only blocks new records; an edit
        ' may keep the same slot.
        If _Pk_Sumario = 0 AndAlso ExisteSumarioRepetido <> "" Then
            MyMsg.W(ExisteSumarioRepetido)
            Exit Sub
        End If


        ' Starts as the current user's teacher key and is replaced by the chosen teacher when the
        ' list is shown.
        Dim ID As Integer = UserHelper.UtilizadorProgramaPKProfessor

        If cmbProfessor.Visible Then
            ID = CInt(cmbProfessor.SelectedValue)
        End If


        Dim NomeReduzidoProfessor As String = ""
        ' With ID 0 no teacher is looked up and the short name stays empty.
        If ID <> 0 Then
            NomeReduzidoProfessor = (New InovarDal.DALIDENT.Professor(ID)).NomeReduzido
        End If
        ' UserHelper.SumariosPorDisciplina decides whether the record is stored per discipline and
        ' class or per module; the same flag was passed to the duplicate check above.
        If UserHelper.SumariosPorDisciplina Then
            sSumario.GuardaSumarioDisciplina(_Pk_Sumario, CInt(lblNumeroSumario.Text), _FkDisciplina, _FkTurma, CDate(txtData.Text), txtHoraInicio.Text, txtHoraTermo.Text, 0, txtTextoSumario.Text, _TipoModulo, NomeReduzidoProfessor, ID)
        Else
            sSumario.GuardaSumario(_Pk_Sumario, CInt(lblNumeroSumario.Text), _Fk_Modulo, CDate(txtData.Text), txtHoraInicio.Text, txtHoraTermo.Text, 0, txtTextoSumario.Text, _TipoModulo, NomeReduzidoProfessor, ID, _FkDisciplina, _FkTurma)
        End If

        ' The event is raised after closing so that listeners can reload their summary list.
        Me.Close()
        Dispose()
        RaiseEvent ActualizaSumarios()
    End Sub

    ''' <summary>
    ''' Opens the time dialog seeded with the current start text; its NovaHora event writes the
    ''' chosen value back through DaHoraInicio.
    ''' </summary>
    Private Sub txtHoraInicio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoraInicio.Click
        Dim JHora As New JInsereHora()
        JHora.PopulateForm("Hora Inicio Errada", txtHoraInicio.Text)
        AddHandler JHora.NovaHora, AddressOf DaHoraInicio
        JHora.ShowDialog()
    End Sub
    Private Sub DaHoraInicio(ByVal Horas As String)
        txtHoraInicio.Text = Horas
    End Sub

    ''' <summary>
    ''' Same flow as the start time, with NovaHora routed to DaHoraFim.
    ''' </summary>
    Private Sub txtHoraTermo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHoraTermo.Click
        Dim JHora As New JInsereHora()
        JHora.PopulateForm("Hora Fim Errada", txtHoraTermo.Text)
        AddHandler JHora.NovaHora, AddressOf DaHoraFim
        JHora.ShowDialog()
    End Sub
    Private Sub DaHoraFim(ByVal Horas As String)
        txtHoraTermo.Text = Horas
    End Sub

    ''' <summary>
    ''' Copies the module's most recent summary text; an empty result leaves the current text
    ''' untouched.
    ''' </summary>
    Private Sub btRecuperar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRecuperar.Click
        Dim sumario As String = sSumario.DaUltimoSumarioDoModulo(Me._Fk_Modulo, Me._TipoModulo)

        If sumario <> "" Then txtTextoSumario.Text = sumario
    End Sub

    ''' <summary>
    ''' Registers the save button as the warning target and hooks every control on the form for
    ''' dirty tracking.
    ''' </summary>
    Private Sub JSumario_Horas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    ''' <summary>
    ''' Raised only after a successful save.
    ''' </summary>
    Public Event ActualizaSumarios()
End Class
