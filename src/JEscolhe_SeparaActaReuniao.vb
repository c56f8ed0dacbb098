' Lets the user choose how meeting minutes are produced: on separate sheets or not, with or
' without a footer, as PDF or ZIP, and for which teachers. CheckBox1 decides whether the grid
' lists the teachers of the class stored by PopulateForm or a general teacher list, and each row
' keeps its Professor in the row Tag. On save, the choices go to subscribers through
' SelecionouOpcoes, then the form closes and detaches every handler.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Public Class JEscolhe_SeparaActaReuniao
    Inherits InovarMais.Core.Web.FormBase


    Public Event SelecionouOpcoes(folhaSeparada As Boolean, comrodape As Boolean, tipo As DownloadContentType, extensao As String, lDisciplinas As List(Of Integer))
    Private idTurma As Integer
    Private Sub JEscolhe_SeparaActaReuniao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        rbtNao.Checked = True
        rbtPDF.Checked = True
    End Sub

    Public Sub PopulateForm(ByVal idTurma As Integer)
        Me.idTurma = idTurma
        ' Setting the box fires CheckBox1_CheckedChanged, which fills the grid, but only if its
        ' state actually changes; idTurma is stored first because FillDGV reads it.
        CheckBox1.Checked = True
    End Sub

    Private Sub FillDGV()
        DGDisciplinas.Rows.Clear()
        Dim listProfessores As New List(Of InovarDal.DALIDENT.Professor)
        If CheckBox1.Checked = True Then
            listProfessores = (New InovarServices.EducacaoFormacaoAdultos.DocenteService).GetListProfessoresTurma(idTurma)
        Else
            listProfessores = (New InovarServices.EducacaoFormacaoAdultos.DocenteService).DaListaProfessores(1, True)
        End If
        For Each professor In listProfessores
            DGDisciplinas.Rows.Add(False, professor.Nome)
            ' The Tag carries the Professor so GetDisciplinasSelecionadas can read its key back
            ' from the row.
            DGDisciplinas.LastRow.Tag = professor
        Next
    End Sub
    Private Sub JEscolhe_SeparaActaReuniao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        DisposeHandlers()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim tipo As DownloadContentType = DownloadContentType.CSV
        Dim extensao As String = ""

        ' Select Case True runs the first Case whose radio button is checked; if neither is
        ' checked, the output stays CSV with an empty extension.
        Dim valor As Boolean = True
        Select Case valor

            Case rbtPDF.Checked
                tipo = DownloadContentType.Pdf
                extensao = ".pdf"

            Case rbtDoc.Checked
                tipo = DownloadContentType.ZIP
                extensao = ".zip"

        End Select

        ' The event is raised before Close, so subscribers get the options while the form still
        ' exists; the list holds Pk_Professor values.
        RaiseEvent SelecionouOpcoes(rbtSim.Checked, rbtnRodapeSim.Checked, tipo, extensao, GetDisciplinasSelecionadas)
        Me.Close()

        Me.Dispose()
        DisposeHandlers()
    End Sub
    Private Function GetDisciplinasSelecionadas() As List(Of Integer)
        Dim r As New List(Of Integer)
        For Each v As DataGridViewRow In DGDisciplinas.Rows
            Dim selecionado = v.Cells(0).Value
            If selecionado Then
                r.Add(TryCast(CType(v, DataGridViewBand).Tag, InovarDal.DALIDENT.Professor).Pk_Professor)
            End If
        Next
        Return r
    End Function

    Private Sub DisposeHandlers()
        If Not SelecionouOpcoesEvent Is Nothing Then

            ' Each subscriber is removed individually, so no outside object stays attached after
            ' the form is disposed.
            Dim delegates As [Delegate]() = SelecionouOpcoesEvent.GetInvocationList()

            For i As Integer = 0 To delegates.Length - 1
                RemoveHandler Me.SelecionouOpcoes, CType(delegates(i), SelecionouOpcoesEventHandler)
            Next
        End If
    End Sub

    Private Sub cbxAll_CheckedChanged(sender As Object, e As EventArgs) Handles cbxAll.CheckedChanged
        Dim checked As Boolean = cbxAll.Checked
        For Each row As DataGridViewRow In DGDisciplinas.Rows
            row.Cells(0).Value = checked
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        FillDGV()
    End Sub
End Class
