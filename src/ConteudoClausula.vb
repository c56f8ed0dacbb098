' Displays and edits the description of one clause. The host sets the public fields and then calls
' PopulateForm, and Load attaches the dirty-edit warning to the save button. Saving rejects blank
' text, stores the clause through ContratosService, raises GravouDados with the new text, and
' keeps save disabled until the text changes again.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.EducacaoFormacaoAdultos

Public Class ConteudoClausula
    Inherits InovarMais.Core.Web.UserControlBase


    Public idRegulamento As Integer
    Public idMatricula As Integer
    Public clausula As String
    Public TituloClausula As String
    Public DescricaoClausula As String

    Private sContratos As New ContratosService
    Private dirtyWarning As New WarningOnDirty

    Public Event GravouDados(Descricao As String)

    Public Sub PopulateLabels()
        LblNomeClausula.Text = clausula & " - " & TituloClausula
    End Sub

    Public Sub PopulateForm()

        ' Warnings stay off while the fields are filled, so the loaded text is not treated as an
        ' unsaved edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        PopulateLabels()

        txtDescricaoClausula.Text = DescricaoClausula
        ' This must come after the text assignment, because TextChanged enables the button.
        BtGravar.Enabled = False
        ' Users of neither permitted type get read-only text and no save button.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            BtGravar.Visible = False
            txtDescricaoClausula.ReadOnly = True
        End If

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub BtGravar_Click(sender As Object, e As System.EventArgs) Handles BtGravar.Click
        ' Text made only of whitespace counts as empty.
        If Trim(txtDescricaoClausula.Text) = "" Then
            MyMsg.W("Não existe Descrição da Clausula.", "Validação de Campos")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        sContratos.GravaRegulamento(idRegulamento, idMatricula, UserHelper.IDDaEscola, clausula, TituloClausula, txtDescricaoClausula.Text)
        RaiseEvent GravouDados(txtDescricaoClausula.Text)
        BtGravar.Enabled = False
        Cursor = Cursors.Default
    End Sub

    Private Sub txtDescricaoClausula_TextChanged(sender As Object, e As System.EventArgs) Handles txtDescricaoClausula.TextChanged
        BtGravar.Enabled = True
    End Sub

    Private Sub ConteudoClausula_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dirtyWarning.SetWarningControl(Me.BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
