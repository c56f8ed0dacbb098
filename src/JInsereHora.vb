''' <summary>
''' Dialog for entering an hh:mm time for a named field. PopulateForm loads the field name and
''' starting value into txtHora while dirty warnings are switched off, then switches them back on.
''' On save, the entry is checked and sent to subscribers through NovaHora, and the form then closes
''' and disposes itself. Load links dirty tracking to the save button.
''' </summary>
Public Class JInsereHora

#Region "Variável de Instância"
    Dim _ValorHora As String
    Dim _NomeLabel As String
    Dim dirtyWarning As New WarningOnDirty

#End Region

#Region "Eventos"
    Public Event NovaHora(ByVal Hora As String)
#End Region

#Region "Métodos"
    Public Sub PopulateForm(ByVal NomeLabelMostraNoErro As String, ByVal ValorMostraEmHora As String)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _NomeLabel = NomeLabelMostraNoErro
        _ValorHora = ValorMostraEmHora
        txtHora.Text = _ValorHora
        txtHora.Focus()

        If Trim(_ValorHora) <> "" Then
            Dim Horas As String
            Dim Minutos As String
            Horas = Trim(Split(_ValorHora, ":")(0))
            Minutos = Trim(Split(_ValorHora, ":")(1))
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
#End Region

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' A blank entry, a colon-only entry or an untouched "__:__" mask skips validation and is
        ' stored as "__:__"; for example "" gives "__:__".
        If txtHora.Text = "__:__" Or Trim(Replace(txtHora.Text, ":", "")) = "" Or Trim(Replace(txtHora.Text, "_", "")) = "" Then
            _ValorHora = "__:__"
        Else
            If Not Utils.ValidaHorasCaixas("", txtHora, False) Then
                ' On an invalid time, the message names _NomeLabel, and the sub returns without
                ' raising NovaHora, so the form stays open.
                MyMsg.W("A hora inserida para '" & _NomeLabel & "' é inválida !" & Chr(13) & Chr(10) & "Formato da hora : hh:mm .")
                Exit Sub
            End If
            _ValorHora = txtHora.Text
        End If
        ' NovaHora is raised before Close, while the form still exists.
        RaiseEvent NovaHora(_ValorHora)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub JInsereHora_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
