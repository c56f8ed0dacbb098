''' <summary>
''' Lets the user record, edit or delete certification data for one enrolment line. The caller first
''' calls PopulateForm for a new record or PopulateToEdit for an existing one. Both store the key,
''' type and habilitation flag in fields, and the save and delete handlers later pass those fields
''' to the EFA service. The Load handler ties the dirty warning to the save button and the form's
''' controls.
''' </summary>
Public Class JDadosCertificacao
    Inherits InovarMais.Core.Web.FormBase

    Dim _Pk_LinhaMatricula As Integer
    Dim _Tipo As String
    Dim _DataInicio As String
    Dim _Habilitacao As Boolean

    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal Pk_LinhaMatricula As Integer, ByVal Tipo As String, ByVal DataInicio As String, ByVal fromHabilitacao As Boolean)
        ' Both populate methods fill the form only between disabling and re-enabling the dirty
        ' warnings, so these programmatic values do not count as user edits.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _Pk_LinhaMatricula = Pk_LinhaMatricula
        _Tipo = Tipo
        _DataInicio = DataInicio
        _Habilitacao = fromHabilitacao
        ' Delete is hidden for a new record because nothing stored exists yet; PopulateToEdit
        ' shows it.
        Me.btnApagar.Visible = False
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Public Sub PopulateToEdit(ByVal Pk_LinhaMatricula As Integer, ByVal Data As String, ByVal Avaliacao As String, ByVal Tipo As String, ByVal DataInicio As String, ByVal fromHabilitacao As Boolean)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _Pk_LinhaMatricula = Pk_LinhaMatricula
        _Tipo = Tipo
        lblData.Text = Data
        txtAvaliacaoDescritiva.Text = Avaliacao
        _DataInicio = DataInicio
        _Habilitacao = fromHabilitacao
        Me.btnApagar.Visible = True
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub BtFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' Saving is refused while lblData.Text does not parse as a date, for example when it is
        ' empty, and the form stays open.
        If IsDate(lblData.Text) = False Then
            MyMsg.W("A data da avaliação é invalida.", "DADOS INVÁLIDOS")
            Exit Sub
        End If

        Dim EFAS As New InovarServices.EducacaoFormacaoAdultos.EFAService
        EFAS.GuardaDadosCertificacao(_Pk_LinhaMatricula, lblData.Text, txtAvaliacaoDescritiva.Text, _Tipo, _Habilitacao)
        Me.Close()
        Dispose()
    End Sub

    Private Sub btnApagar_Click(sender As Object, e As EventArgs) Handles btnApagar.Click
        Dim EFAS As New InovarServices.EducacaoFormacaoAdultos.EFAService
        ' The record to delete is identified only by the enrolment line key and the type.
        EFAS.ApagaDadosCertificacao(_Pk_LinhaMatricula, _Tipo)
        Me.Close()
        Dispose()
    End Sub

    Private Sub JDadosCertificacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
