Imports InovarMais.Core
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports SubSonic
Public Class J_CargaHoraria
    Inherits InovarMais.Core.Web.FormBase
#Region "EVENTO"
    Public Delegate Sub PassaCargaHorariaEventHandler(Carga As Double, fkDisciplina As Integer, fkTurma As Integer)
    Public Event PassaCargaHoraria As PassaCargaHorariaEventHandler
#End Region
#Region "Variaveis Goblais"
    Dim idRegisto As Integer
    Dim idDisciplina As Integer
    Dim idTurma As Integer
    Dim idProfessor As Integer
#End Region
    Dim dirtyWarning As New WarningOnDirty
#Region "FUNCOES"

    ''' <summary>
    ''' Call before showing the form; dirty warnings are switched off while the fields are filled,
    ''' so loading the values does not count as a user edit, and are switched back on at the end.
    ''' </summary>
    Sub Populateform(pkRegisto As Integer, fkDisciplina As Integer, fkTurma As Integer, fkProfessor As Integer, carga As Double)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        idRegisto = pkRegisto
        idDisciplina = fkDisciplina
        idTurma = fkTurma
        idProfessor = fkProfessor
        txtCarga.Text = carga
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub btGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click

        ' Only empty text is rejected here; the number format depends on the PositiveDecimal
        ' validator set on load.
        If txtCarga.Text = "" Then
            MyMsg.W("Tem que selecionar uma situação!")
            Exit Sub
        End If

        ' A nonzero idRegisto updates that record's workload only; discipline, class and teacher
        ' keep their stored values. Zero inserts a new record from the ids given to Populateform.
        If idRegisto <> 0 Then
            Dim etd As New CargaHorariaProfessor(idRegisto)
            etd.CargaHoraria = CDbl(txtCarga.Text)
            etd.Save()
        Else

            Dim etd As New CargaHorariaProfessor
            etd.Pk_CargaHorariaProfessor = 0
            etd.Fk_Disciplina = idDisciplina
            etd.Fk_Professor = idProfessor
            etd.Fk_Turma = idTurma
            etd.CargaHoraria = CDbl(txtCarga.Text)
            etd.Save()
        End If

        ' Raised only after Save returns, so listeners receive the stored workload together with
        ' the discipline and class it belongs to.
        RaiseEvent PassaCargaHoraria(CDbl(txtCarga.Text), idDisciplina, idTurma)

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_CargaHoraria_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        txtCarga.Validator = Utils.PositiveDecimal

        ' The save button is linked to the dirty tracking, and every control on the form is hooked
        ' to report changes.
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub


#End Region

End Class
