' Lets the user pick which MISI discipline a course's EFA discipline corresponds to, and saves
' that link. PopulateForm must be called with the course and discipline: it fills the combo from
' the service list, preselects any stored link and sets the title label. Load ties the dirty
' tracker to the save button. Saving needs a selection, stores the link through the service, then
' closes and disposes the form.
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALMISI
Imports InovarDal

Public Class J_CorrespondensiaDisciplinaMISI
    '#Region "Atributos"
    Dim servico As New InovarServices.EducacaoFormacaoAdultos.EFAService
    Dim _Curso As InovarServices.DALDTOs.DTOTurma
    Dim _Disciplina As InovarServices.DALDTOs.DTODisciplinasEFA
    Dim dirtyWarning As New WarningOnDirty()
    '#End Region

    '#Region "Métodos"
    Public Sub PopulateForm(ByVal Curso As InovarServices.DALDTOs.DTOTurma, ByVal Disciplina As InovarServices.DALDTOs.DTODisciplinasEFA)
        ' Warnings stay off while the form is filled in code, so setting the combo and label does
        ' not mark it dirty; they are turned back on at the end.
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        Me._Disciplina = Disciplina
        Me._Curso = Curso

        ' The list must be bound before the stored link is applied, or SelectedValue has no key to
        ' match.
        Me.PreencheDisciplinasMISI()
        Dim lig = Me.servico.DaLigacaoDisciplinaMisi(Curso.Pk_Turma, Disciplina.Pk_Disciplina)
        If lig IsNot Nothing Then
            cmbCursosMISI.SelectedValue = lig.CodigoMisi
        End If

        LblNomeCurso.Text = Curso.Percurso & " - " & Curso.Designacao & " - " & Disciplina.Disciplina
        Me.dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    '#End Region

    Private Sub J_CorrespondensiaDisciplinaMISI_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.dirtyWarning.SetWarningControl(btnGuardar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub PreencheDisciplinasMISI()
        Dim dt As New DataTable()
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        Dim listaCursosMisi = servico.DaListaDisciplinasEFAMisi()
        For Each misi In listaCursosMisi
            dt.Rows.Add(misi.CodDisc, misi.Disciplina)
        Next
        dt.AcceptChanges()
        Me.cmbCursosMISI.DataSource = dt
        Me.cmbCursosMISI.ValueMember = "Key"
        Me.cmbCursosMISI.DisplayMember = "Value"

        ' Starts with nothing selected, so a discipline with no stored link shows empty and saving
        ' is refused until one is chosen.
        Me.cmbCursosMISI.SelectedIndex = -1
    End Sub

    Private Sub btGravar_Click(sender As Object, e As System.EventArgs) Handles btnGuardar.Click
        If Me.cmbCursosMISI.SelectedValue Is Nothing Then
            MyMsg.W("Tem que escolher uma correspondencia!")
            Return
        End If

        ' Relies on PopulateForm having set _Curso and _Disciplina first.
        Me.servico.GuardaLigacaoDisciplinaMisi(Me._Curso.Pk_Turma, Me._Disciplina.Pk_Disciplina, CInt(Me.cmbCursosMISI.SelectedValue))
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub
End Class
