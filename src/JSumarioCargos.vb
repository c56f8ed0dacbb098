' Creates or edits a charge summary for a class. PopulateForm fills the fields and stores the
' class key. Clicking either hour box opens a JInsereHora dialog, whose NovaHora event writes the
' chosen time to both the box and the summary object. The save button validates the input,
' completes the summary, saves it through DocenteService, closes the form and raises RefreshMe. A
' WarningOnDirty helper is bound on Load to the save button and the form's controls.
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarServices
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarMais.Core.Extensions

Public Class JSumarioCargos : Inherits InovarMais.Core.Web.FormBase
    Public Event RefreshMe() 'Para o Modulo Carga Naõ Lectiva Actualizar a visualização do Sumário de Cargos
    Public Event ActualizaSumarios() 'Para actualizar a lista de Sumários de Cargos
    Private sDocente As New DocenteService()
    ''' <summary>
    ''' Stays a new empty summary unless PopulateForm receives one. Its hours change only through
    ''' the dialog handlers, so a loaded summary keeps its stored hours unless the user picks new
    ''' ones.
    ''' </summary>
    Private sumario As New SumarioCargo
    Dim dirtyWarning As New WarningOnDirty
    Dim idTurma As Integer

    ' A tela pode ser chamada com 2 finalidades
    ' 1 - para cria um novo sumário (s = nothing)
    ' 2 - para actualizar um sumário existente (s = sumário a actualizar)
    Public Sub PopulateForm(ByVal pkTurma As Integer, Optional ByVal s As SumarioCargo = Nothing)
        ' Warnings stay off while the fields are filled from code, so loading a summary does not
        ' count as a user edit. They are switched back on after the class key is stored.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        If s IsNot Nothing Then
            Me.sumario = s
            txtData.Text = s.Data.To_ddmmyyyy_ZeroPadded
            txtHoraInicio.Text = s.HoraInicio
            txtHoraTermo.Text = s.HoraFim
            txtTextoSumario.Text = s.Sumario
        End If
        Me.idTurma = pkTurma
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub


    Private Sub btFechar_Click(sender As Object, e As EventArgs)

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        ' Exemplo para uma REGUA DE CONTROLO
        If Not IsDate(txtData.Text) Then
            MyMsg.W("Data inválida.")
            Exit Sub
        End If

        Dim mensagem_erro As String = ""


        '' Valida os campos obrigatório
        If txtHoraInicio.Text = "" Or txtHoraTermo.Text = "" Or txtTextoSumario.Text = "" Then
            mensagem_erro = "Tem que preencher todos os campo para a criação de um sumário." & vbCrLf

        End If

        ' Only the text before the first colon is checked, and minutes are not checked. For
        ' example, "25:00" gives 25 and is rejected, while "09:30" gives 9 and passes.
        If txtHoraInicio.Text <> "" AndAlso CInt(Split(txtHoraInicio.Text, ":")(0)) >= 24 Then
            mensagem_erro = mensagem_erro & "Hora de inicio inválida." & vbCrLf
        End If

        If txtHoraTermo.Text <> "" AndAlso CInt(Split(txtHoraTermo.Text, ":")(0)) >= 24 Then
            mensagem_erro = mensagem_erro & "Hora de termo inválida." & vbCrLf
        End If

        ' All errors found above are shown together in one message, and nothing is saved.
        If mensagem_erro <> "" Then
            MyMsg.W(mensagem_erro)
            Exit Sub
        End If

        sumario.Sumario = txtTextoSumario.Text
        ' Administrators and EFA coordinators keep whatever teacher key the summary already had.
        ' Every other user is recorded as the teacher.
        If (Not UserHelper.TipoUtilizadorProgramaAdministrador) AndAlso (Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA) Then
            sumario.Fk_Professor = UserHelper.UtilizadorProgramaPKProfessor

        End If

        sumario.Data = CDate(txtData.Text)

        sumario.Fk_Turma = idTurma

        sDocente.GravaSumarioDeCargos(sumario)


        Me.Close()
        Me.Dispose()

        ' Raised after the form is closed and disposed, so the listener refreshes its view only
        ' once the save has finished.
        RaiseEvent RefreshMe()

    End Sub

    Private Sub txtHoraInicio_Click(sender As Object, e As EventArgs) Handles txtHoraInicio.Click
        ' Mostra painel para Editar
        Dim f As New JInsereHora
        f.PopulateForm("Hora Inicio Errada", txtHoraInicio.Text)
        ' Each click creates a new dialog, so the handler is attached to a fresh instance every
        ' time.
        AddHandler f.NovaHora, AddressOf DaHoraInicio
        f.ShowDialog()
    End Sub


    Private Sub DaHoraInicio(ByVal Horas As String)
        txtHoraInicio.Text = Horas
        sumario.HoraInicio = Horas
    End Sub

    Private Sub txtHoraTermo_Click(sender As Object, e As EventArgs) Handles txtHoraTermo.Click
        ' Mostra painel para Editar
        Dim f As New JInsereHora
        f.PopulateForm("Hora Fim Errada", txtHoraTermo.Text)
        AddHandler f.NovaHora, AddressOf DaHoraFim
        f.ShowDialog()
    End Sub

    Private Sub DaHoraFim(ByVal Horas As String)
        txtHoraTermo.Text = Horas
        sumario.HoraFim = Horas
    End Sub

    Private Sub JSumarioCargos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
