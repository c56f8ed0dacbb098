' Lists the teachers from the classes in one grid and, for the current teacher, the class and
' discipline workload rows in a second grid. PopulateForm fills both grids. A cell click on a
' teacher reloads the workloads. A double-click on a workload row opens a J_CargaHoraria dialog,
' and its PassaCargaHoraria event hands the new value to ActualizaCarga. The teacher row's Tag
' holds the Professor whose Pk_Professor drives both the loading and the dialog.
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarServices.EducacaoFormacaoAdultos, InovarServices.GLOBAL_
Public Class MenuCargaHoraria
    Inherits InovarMais.Core.Web.UserControlBase


    Private sDiversos As New DiversosService
    Private sUtil As New UtilService

    ''' <summary>
    ''' Teachers must be filled first, because the workload fill reads the teacher grid's current
    ''' row and exits when there is none.
    ''' </summary>
    Public Sub PopulateForm()
        PreencheProfessores()
        PreencheCargasHorarias()
    End Sub


    Private Sub PreencheProfessores()
        Dim lstProfessores = sDiversos.DaTodosProfessoresDasTurmas
        Me.DGProfessores.Clear()
        For Each Professor In lstProfessores
            Me.DGProfessores.Rows.Add(Professor.Nome)
            ' The Professor object is kept on the row so later handlers can read Pk_Professor
            ' straight from CurrentRow.Tag.
            CType(Me.DGProfessores.LastRow, Gizmox.WebGUI.Forms.DataGridViewRow).Tag = Professor
        Next
        Me.DGProfessores.Update()
    End Sub

    Private Sub DGProfessores_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGProfessores.CellClick
        If Me.DGProfessores.SkipCellClick(e) Then
            Exit Sub
        End If
        PreencheCargasHorarias()
    End Sub

    Private Sub PreencheCargasHorarias()
        If Me.DGProfessores.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim ProfessorSelecionado As Inovardal.DALIDENT.Professor
        Dim dtCargas As DataTable
        Dim nomeTurma As String

        ProfessorSelecionado = Me.DGProfessores.CurrentRow.Tag
        dtCargas = sDiversos.DaDisciplinasTurmaDoProfessor(ProfessorSelecionado.Pk_Professor)

        Me.DGCargas.Clear()

        For Each RegistoCarga As DataRow In dtCargas.Rows
            ' With NomeTurma "10A" and Nome "Ingles", the label is "10A - Ingles". When NomeTurma
            ' is empty, the label falls back to Nome alone.
            nomeTurma = RegistoCarga("NomeTurma") & " - " & RegistoCarga("Nome")

            If CStr(RegistoCarga("NomeTurma")) = "" Then
                nomeTurma = RegistoCarga("Nome")
            End If

            ' The values follow the grid's column order. The three keys at the end are read back
            ' by column name in the double-click and update handlers.
            Me.DGCargas.Rows.Add(RegistoCarga("Curso"), nomeTurma, RegistoCarga("NomeDisciplina"), RegistoCarga("CargaHoraria"), "", RegistoCarga("PkDisciplina"), RegistoCarga("PkTurma"), RegistoCarga("PkRegistoCargaHaria"))
            CType(Me.DGCargas.LastRow, Gizmox.WebGUI.Forms.DataGridViewRow).Tag = RegistoCarga
        Next
    End Sub

    Private Sub DGCargas_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGCargas.CellDoubleClick
        If Me.DGCargas.SkipCellClick(e) Then
            Exit Sub
        End If

        Dim FormCargaHora As J_CargaHoraria

        Dim Carga As Integer
        Dim PkDisciplina As Integer
        Dim PkTurma As Integer
        Dim PkCarga As Integer
        Dim ProfessorSelecionado As Inovardal.DALIDENT.Professor
        ProfessorSelecionado = Me.DGProfessores.CurrentRow.Tag
        ' Keys and workload are read as cell text and converted through sUtil.CInteger.
        PkTurma = sUtil.CInteger(Me.DGCargas.CurrentRow.Cells(dgtPkTurma.Name).Value.ToString)
        PkDisciplina = sUtil.CInteger(Me.DGCargas.CurrentRow.Cells(dgtPkDisciplina.Name).Value.ToString)
        PkCarga = sUtil.CInteger(Me.DGCargas.CurrentRow.Cells(dgtPkRegisto.Name).Value.ToString)
        Carga = sUtil.CInteger(Me.DGCargas.CurrentRow.Cells(dgtCargaHoraria.Name).Value.ToString)

        FormCargaHora = New J_CargaHoraria
        FormCargaHora.Populateform(PkCarga, PkDisciplina, PkTurma, ProfessorSelecionado.Pk_Professor, Carga)

        ' The handler is attached to this dialog instance before ShowDialog, so the value the
        ' dialog passes back reaches ActualizaCarga.
        AddHandler FormCargaHora.PassaCargaHoraria, AddressOf ActualizaCarga
        FormCargaHora.ShowDialog()

    End Sub

    Private Sub ActualizaCarga(carga As Double, fkDisciplina As Integer, fkTurma As Integer)
        Dim pkDisciplina As Integer
        Dim pkturma As Integer

        ' Rows are matched by both class and discipline key, so for class 5 and discipline 12
        ' every row holding that pair gets the new value.
        For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In Me.DGCargas.Rows
            pkturma = sUtil.CInteger(Linha.Cells(dgtPkTurma.Name).Value.ToString)
            pkDisciplina = sUtil.CInteger(Linha.Cells(dgtPkDisciplina.Name).Value.ToString)
            If pkturma = fkTurma And fkDisciplina = pkDisciplina Then
                Linha.Cells(dgtCargaHoraria.Name).Value = carga
            End If
        Next
        PreencheCargasHorarias() ' reload: a new record's key reaches its row, so a second edit updates it

        Me.DGCargas.Update()
    End Sub
End Class
