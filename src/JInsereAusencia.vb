' Dialog for entering one student's absence time on a lesson summary. PopulateForm fills the hour
' box from the stored value or from the lesson length, with change tracking off while it does so.
' The save button checks the text as hh:mm within the lesson length, then raises NovaHora, stores
' the absence through the summary service, closes the form and raises Refresh.
Option Strict Off
Public Class JInsereAusencia

    Public Delegate Sub NovaHoraEventHandler(Hora As String)
    Public Event NovaHora As NovaHoraEventHandler

    Public Delegate Sub RefreshEventHandler()
    Public Event Refresh As RefreshEventHandler

    Private _ValorAusencia As String
    Private _NomeLabel As String
    Private _CampoObrigatorio As Boolean
    Private _Tag As InovarServices.DALDTOs.DTOAlunosSumario
    Private _Fk_Sumario As Integer
    Private _DadoParaCalculoPresenca As String

    Private _Duracao As TimeSpan

    ''' <summary>
    ''' Shared by Load, which registers the save button and the form's controls, and PopulateForm,
    ''' which switches tracking off and back on around its own writes.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(NomeLabelMostraNoErro As String, ValorMostraEmHora As String, HoraObrigatoria As Boolean, tag As InovarServices.DALDTOs.DTOAlunosSumario, Fk_Sumario As Integer, duracao As TimeSpan)

        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        _Duracao = duracao

        _NomeLabel = NomeLabelMostraNoErro
        _ValorAusencia = ValorMostraEmHora
        _CampoObrigatorio = HoraObrigatoria
        _Tag = tag
        _Fk_Sumario = Fk_Sumario

        ' Only the Hours and Minutes parts are used, zero-padded to two digits, so a 1h05 lesson
        ' shows "01:05".
        Dim horas = _Duracao.Hours.ToString()
        Dim minutos = _Duracao.Minutes.ToString()

        If horas.Length = 1 Then
            horas = "0" & horas
        End If

        If minutos.Length = 1 Then
            minutos = "0" & minutos
        End If


        'verificar se já existe uma hora definida
        If tag.Pk_Ausencia = 0 Then
            txtHora.Text = horas & ":" & minutos
        Else
            txtHora.Text = _ValorAusencia
        End If


        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        _ValorAusencia = txtHora.Text

        Dim fimTimeSpan As Date

        ' TimeSpan text such as "01:30:00" is parsed as a time of day so it can be compared with
        ' the typed value.
        fimTimeSpan = CDate(_Duracao.ToString())

        'validações
        Dim validacao = Split(txtHora.Text, ":")
        Dim validarHoras As Integer
        Dim validarMinutos As Integer
        ' NumberStyles.None rejects signs and spaces, so "-1:30" or " 1:30" fails here.
        If validacao.Length <> 2 OrElse
            Not Integer.TryParse(validacao(0), Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, validarHoras) OrElse
            Not Integer.TryParse(validacao(1), Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, validarMinutos) Then
            MyMsg.W("Introduza uma hora de ausencia válida.")
            Exit Sub
        End If
        If validarMinutos > 59 Then
            MyMsg.W("Introduziu uma quantidade de minutos superior a 60.")
            Exit Sub
        End If

        ' With Option Strict Off the typed text is converted to a Date, so "01:45" against a 01:30
        ' lesson is refused.
        If _ValorAusencia > fimTimeSpan Then
            MyMsg.W("Horas de ausencia invalidas. A hora de ausencia que introduziu é maior que a duração da aula.")
            Exit Sub
        End If

        RaiseEvent NovaHora(_ValorAusencia)

        Dim sumarioService As New InovarServices.EducacaoFormacaoAdultos.SumarioService

        sumarioService.GuardaAusencia(_Tag.Pk_Ausencia, _Fk_Sumario, _Tag.Fk_aluno, _ValorAusencia)

        Me.Close()
        Dispose()

        ' Raised only after the save and close, so listeners reload data that already includes
        ' this absence.
        RaiseEvent Refresh()

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub JInsereAusencia_Load(sender As Object, e As EventArgs) Handles Me.Load

        dirtyWarning.SetWarningControl(btGravar)

        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub
End Class
