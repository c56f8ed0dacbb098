' A dialog that takes a numeric reference code and resolves it to a level through a UFCD code
' lookup. It then calls the recovery service with the class id, the code and that level, closes,
' and raises ModulosRecuperados. PopulateForm must be called first to set idTurma. Pressing Enter
' or saving with no resolved level runs CheckCurso. A single match sets idNivel directly; several
' matches open JSelecionaCursos, whose PassaNivel callback sets idNivel and clicks save again. Any
' edit to the code resets idNivel to 0, so saving needs a fresh lookup.
Imports Gizmox.WebGUI.Forms
Imports System.Collections.Generic
Imports InovarMais.Core.Web


Public Class JRecuperaModulos
    Inherits FormBase

    Public Event ModulosRecuperados()

    ''' <summary>
    ''' Used both for the code lookup in CheckCurso and for the recovery call in DoTheWork.
    ''' </summary>
    Dim sRec As New InovarServices.RecuperaModulosUFCD
    Dim dirtyWarning As New WarningOnDirty

    Dim idTurma As Integer
    ''' <summary>
    ''' Zero means the typed code has not been resolved to a level yet.
    ''' </summary>
    Dim idNivel As Integer


    Public Sub PopulateForm(ByVal idTurma As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Me.idTurma = idTurma
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub


    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click


        If txtCodigoReferencial.Text = "" Then
            MyMsg.W("Tem que preencher introduzir um código referêncial")
            Exit Sub
        End If

        If Not IsNumeric(txtCodigoReferencial.Text) Then
            MyMsg.W("O código referêncial tem que ser um valor numérico")
            Exit Sub
        End If

        ' With one match, CheckCurso only stores the level, so the user must click save again;
        ' with several, recebeNivel clicks save once a level is chosen.
        If idNivel = 0 Then
            CheckCurso()
            Exit Sub
        End If

        Dim service As New InovarServices.EducacaoFormacaoAdultos.EFAService
        Dim codRefAlunoDaTurma As Integer
        codRefAlunoDaTurma = service.DaCodigoReferencialDaTurma(idTurma)

        ' If the class has code 123 and 456 is typed, the user must confirm; a class code of 0
        ' skips the question.
        If codRefAlunoDaTurma <> CInt(Trim(txtCodigoReferencial.Text)) And codRefAlunoDaTurma <> 0 Then
            MyMsg.YN("O código introduzido é diferente do código original da turma, deseja continuar com a operação?", AddressOf DoTheWork)
            Exit Sub
        End If

        DoTheWork()

    End Sub

    Private Sub DoTheWork()

        sRec.Recupera(idTurma, CInt(txtCodigoReferencial.Text), idNivel)
        Me.Close()

        Me.Dispose()
        ' The event is raised after Close and Dispose, so subscribers should not rely on this
        ' form's state.
        RaiseEvent ModulosRecuperados()

    End Sub

    Private Sub txtCodigoReferencial_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCodigoReferencial.EnterKeyDown

        If Not IsNumeric(txtCodigoReferencial.Text) Then
            MyMsg.W("O código referêncial tem que ser um valor numérico")
            Exit Sub
        End If

        CheckCurso()

    End Sub

    Private Sub txtCodigoReferencial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoReferencial.TextChanged

        ' Any edit drops the resolved level, so a save always uses a level found for the current
        ' text.
        idNivel = 0

    End Sub


    Private Sub CheckCurso()
        Dim efa = New InovarServices.EducacaoFormacaoAdultos.EFAService
        Dim lista As List(Of InovarServices.DALDTOs.DTOUnidadeFormacaoCurtaDuracao)

        lista = sRec.PesquisaCodigoUFCD(CInt(Trim(txtCodigoReferencial.Text)))


        If lista Is Nothing OrElse lista.Count = 0 Then
            MyMsg.W("Não existe este código de curso.")


            ' Clearing the text makes the next save stop at the empty-code check.
            txtCodigoReferencial.Text = ""
            Exit Sub
        End If


        If lista.Count > 1 Then

            Dim j As New JSelecionaCursos
            j.PopulateForm(lista)
            AddHandler j.PassaNivel, AddressOf recebeNivel
            j.ShowDialog()

            Exit Sub
        End If


        idNivel = lista.Item(0).Nivel


    End Sub

    Private Sub recebeNivel(ByVal nivel As Integer, ByVal nome As String)

        idNivel = nivel
        ' Re-runs the whole save path, now with a nonzero level, so it reaches the code comparison
        ' and the recovery.
        btnGuardar.PerformClick()


    End Sub
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

        Me.Dispose()
    End Sub

    
    Private Sub JRecuperaModulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dirtyWarning.SetWarningControl(Me.btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub
End Class
