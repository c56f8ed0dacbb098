' A dialog edits one clause's number, title and description. PopulateForm copies the public fields
' into the text boxes, and Load ties dirty-change warnings to the save button. Saving requires all
' three trimmed fields to be non-empty, stores them through the contracts service and raises
' GravouDados with the returned id and a new-record flag. It then closes the form and detaches
' every subscriber.
Imports System
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports InovarServices.EducacaoFormacaoAdultos

Partial Public Class JEditarClausula
    Inherits InovarMais.Core.Web.FormBase

    Public idRegulamento As Integer
    Public idMatricula As Integer
    Public clausula As String
    Public tituloClausula As String
    Public descricaoClausula As String
    Public tipoRegulamento As String
    Public Event GravouDados(id As Integer, Clausula As String, Titulo As String, Descricao As String, ByVal novo As Boolean)
    Dim sContratos As New InovarServices.EducacaoFormacaoAdultos.ContratosService
    Private dirtyWarning As New WarningOnDirty()


    Public Sub PopulateForm()
        ' Warnings are off while the boxes are filled, so programmatic assignment does not count
        ' as a user edit; they are turned back on after the fields are set.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        'Configurações
        txtClausula.Text = clausula
        txtTitulo.Text = tituloClausula
        txtDescricao.Text = descricaoClausula

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub DisposeHandlers()
        ' With no subscribers there is nothing to detach.
        If GravouDadosEvent Is Nothing Then Return

        'Remove os handlers
        Dim currentDelegate As GravouDadosEventHandler

        ' Each delegate in the invocation list is removed, so the event keeps no references to the
        ' forms that subscribed.
        For Each currentDelegate In GravouDadosEvent.GetInvocationList
            RemoveHandler GravouDados, currentDelegate
        Next
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)
        'Dispose e fecha form
        Me.Dispose()
        Me.Close()

        'Dispose dos Handlers associados
        DisposeHandlers()
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        Dim NaoPermitirPassar As New Dictionary(Of String, Boolean)

        ' Each key is an error message whose value is True when its field trims to empty; for
        ' example "   " becomes "" and is flagged.
        NaoPermitirPassar("Não existe Cláusula.") = Trim(txtClausula.Text) = ""
        NaoPermitirPassar("Não existe Título da Cláusula.") = Trim(txtTitulo.Text) = ""
        NaoPermitirPassar("Não existe Descrição da Cláusula.") = Trim(txtDescricao.Text) = ""

        ' When BadDataOn returns True, nothing is saved and the form stays open.
        If Utils.BadDataOn(NaoPermitirPassar, "Validação de Campos") Then Exit Sub

        ' This is taken before the call replaces idRegulamento with the service's returned id; 0
        ' means the clause is new.
        Dim novo As Boolean = (idRegulamento = 0)
        idRegulamento = sContratos.GravaRegulamento(idRegulamento, Me.idMatricula, UserHelper.IDDaEscola, Trim(txtClausula.Text), Trim(txtTitulo.Text), Trim(txtDescricao.Text))

        RaiseEvent GravouDados(idRegulamento, Trim(txtClausula.Text), Trim(txtTitulo.Text), Trim(txtDescricao.Text), novo)
        Me.Dispose()
        Me.Close()
        ' Handlers are removed only after the event is raised, so subscribers still receive the
        ' saved data.
        DisposeHandlers()
    End Sub

    Private Sub JEditarClausula_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub
End Class
