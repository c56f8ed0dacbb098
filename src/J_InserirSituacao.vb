' Edits one enrolment's situation, situation date and MISI export flag in a form. Populateform
' must be called with the enrolment first, because it fills the situation list and the controls
' and stores the enrolment that the save handler later reads. The save handler checks the input,
' reloads the record by its key, writes the three fields, saves, and closes the form.
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Reporting
Imports Gizmox.WebGUI.Forms
Imports InovarDal

Public Class J_InserirSituacao
    Inherits FormBase 

#Region "Class Members"

    Private _Matricula As DTOAlunosMatricula
    Private dirtyWarning As New WarningOnDirty
#End Region

#Region "Populate"

    Public Sub Populateform(Matricula As DTOAlunosMatricula)

        ' Warnings stay off while the controls are filled in code, and are turned back on at the
        ' end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _Matricula = Matricula

        PreencheTiposSituacao()

        cmbSituacao.SelectedValue = _Matricula.Situacao

        If IsDate(_Matricula.DataSituacao) Then
            mskDataSit.Text = _Matricula.DataSituacao
        End If

        ckbExpMISI.Checked = Matricula.ExportarMISI

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheTiposSituacao()
        Dim pPeriodos As New DataTable
        pPeriodos.Columns.Add("Key", Type.GetType("System.Int32"))
        pPeriodos.Columns.Add("Value", Type.GetType("System.String"))
        pPeriodos.AcceptChanges()

        ' The loaded collection is filtered so that only keys 1, 2, 3, 4 and 11 are offered.
        For Each p As DALMISI.SituacaoMatricula In (New DALMISI.SituacaoMatriculaCollection).Load

            Select Case p.Pk_SituacaoMatricula
                Case 1, 2, 3, 4, 11
                    pPeriodos.Rows.Add(p.Pk_SituacaoMatricula, p.Descricao)
            End Select

        Next
        pPeriodos.AcceptChanges()

        Me.cmbSituacao.DataSource = pPeriodos
        Me.cmbSituacao.DisplayMember = "Value"
        Me.cmbSituacao.ValueMember = "Key"

    End Sub

#End Region

#Region "Generic funcions"


    Private Sub btGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        If cmbSituacao.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar uma situação!")
            Exit Sub
        End If

        ' Only situation 1 may be saved without a valid date; for example, situation 2 with a
        ' blank date is rejected here.
        If CInt(cmbSituacao.SelectedValue) <> 1 AndAlso Not IsDate(mskDataSit.Text) Then
            MyMsg.W("Data situação inválida!")
            Exit Sub
        End If

        ' Only the three fields set below are written from the form before Save.
        Dim m As New DALEducacaoFormacaoAdultos.Matricula(_Matricula.Pk_Matricula)
        If IsDate(mskDataSit.Text) Then
            m.DataSituacao = Utils.CDateMinha(mskDataSit.Text)
        Else
            ' This branch is reached only for situation 1 with no date, and it clears any stored
            ' date.
            m.DataSituacaoHasValue = False
        End If
        m.Fk_Situacao = CInt(cmbSituacao.SelectedValue)
        m.ExportarMISI = ckbExpMISI.Checked
        m.Save()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub J_InserirSituacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btnGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub
#End Region
End Class
