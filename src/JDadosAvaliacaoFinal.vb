''' <summary>
''' Form that shows an enrolment's "informações com interesse" text and saves edits back through the
''' EFA service. PopulateForm must run before saving, because it creates the service and resolves
''' the enrolment key from the enrolment line key and type, and btGravar_Click uses both. Dirty
''' warnings are switched off while the text box is filled, so loading the text does not count as an
''' edit, and are switched back on afterwards. On Load the save button becomes the warning control
''' and the form's controls are hooked for changes. Saving closes and disposes the form.
''' </summary>
Public Class JDadosAvaliacaoFinal
    Inherits InovarMais.Core.Web.FormBase


    Private _Pk_LinhasMatricula As Integer
    Private _Pk_Matricula As Integer
    Private Service As InovarServices.EducacaoFormacaoAdultos.EFAService
    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal Pk_LinhaMatricula As Integer, ByVal Tipo As String)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me._Pk_LinhasMatricula = Pk_LinhaMatricula

        Service = New InovarServices.EducacaoFormacaoAdultos.EFAService

        _Pk_Matricula = Service.DaPk_Matricula(Pk_LinhaMatricula, Tipo)
        PreencheTextBox()

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub PreencheTextBox()
        Dim m As InovarDal.DALEducacaoFormacaoAdultos.Matricula

        m = Service.DaLinhaMatricula(_Pk_Matricula)

        txtDadosAvaliacaoFinal.Text = m.InformacoesComInteresse
    End Sub

    Private Sub BtFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravar.Click

        Service.GuardaInfoInteresse(Me._Pk_Matricula, txtDadosAvaliacaoFinal.Text)

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub JDadosAvaliacaoFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(Me.btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
