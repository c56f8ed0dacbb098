' Edits a timetable of class periods in a grid. PopulateForm builds a view model from a
' configuration and a minutes-per-period value, then adds one row per period and keeps each
' RegistoHorario in that row's Tag. Cell edits and the add button change those tagged records. The
' minutes box sends its value to the view model. Save collects the tags in row order and returns
' the view model's configuration, so PopulateForm must run first.
Imports InovarServices.EducacaoFormacaoAdultos
Imports Gizmox.WebGUI.Forms

Public Class CCGrelhaHoraria
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Stays Nothing until PopulateForm runs; only the minutes handlers check for that.
    ''' </summary>
    Dim vm As GrelhaHorariaVM

    Public Sub PopulateForm(ByVal config As ConfigTurmaGrelhaHoraria, ByVal numMinutos As Integer)
        vm = New GrelhaHorariaVM(config, numMinutos)
        txtMinutos.Text = numMinutos
        PreencheDGTempos()
    End Sub

    Private Sub PreencheDGTempos()
        DGtempoLectivo.Clear()
        For Each tempo As RegistoHorario In vm.ListaGrelhaHoraria
            DGtempoLectivo.Rows.Add(tempo.Ordem, tempo.Inicio, tempo.Fim)
            ' The record itself sits in the Tag, so edits change it in place and Save reads it
            ' back.
            DGtempoLectivo.LastRow.Tag = tempo
        Next
    End Sub

    Private Sub DGtempoLectivo_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGtempoLectivo.CellBeginEdit

    End Sub

    Private Sub DGtempoLectivo_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGtempoLectivo.CellEndEdit
        GetManualDefinedTimes(e.ColumnIndex)
    End Sub

    Private Sub GetManualDefinedTimes(ByVal cIndex As Integer)
        Dim tempo As RegistoHorario = DGtempoLectivo.CurrentRow.Tag

        If (DGtempoLectivo.Columns(cIndex).Name = dgtInicio.Name) Then
            Dim hora As String = DGtempoLectivo.CurrentRow.Cells(dgtInicio.Name).Value
            ' The first value becomes the start; the last fills the end only when tempo.Fim is
            ' still empty.
            Dim horas As List(Of String) = vm.GetTime(hora)
            tempo.Inicio = horas.First
            DGtempoLectivo.CurrentRow.Cells(dgtInicio.Name).Value = tempo.Inicio

            hora = DGtempoLectivo.CurrentRow.Cells(dgtTermo.Name).Value
            If tempo.Fim = "" Then
                tempo.Fim = horas.Last
                DGtempoLectivo.CurrentRow.Cells(dgtTermo.Name).Value = tempo.Fim
            End If
        Else
            Dim hora As String = DGtempoLectivo.CurrentRow.Cells(dgtTermo.Name).Value
            Dim horas As List(Of String) = vm.GetTime(hora)
            tempo.Fim = horas.First
            DGtempoLectivo.CurrentRow.Cells(dgtTermo.Name).Value = tempo.Fim
        End If

        DGtempoLectivo.CurrentRow.Tag = tempo
    End Sub

    Private Sub btAddTempo_Click(sender As Object, e As EventArgs) Handles btAddTempo.Click
        ' Numbering follows the row count, so with 3 rows the new one gets order 4; only Ordem is
        ' set on the new record.
        Dim num As Integer = DGtempoLectivo.Rows.Count + 1
        DGtempoLectivo.Rows.Add(num, "", "")
        Dim nova As RegistoHorario = New RegistoHorario
        nova.Ordem = num
        DGtempoLectivo.LastRow.Tag = nova
    End Sub

    Public Function Save() As ConfigTurmaGrelhaHoraria
        Dim list As List(Of RegistoHorario) = New List(Of RegistoHorario)
        For Each row As DataGridViewRow In DGtempoLectivo.Rows
            list.Add(row.Tag)
        Next

        ' The view model receives the tags in grid order before it builds the configuration.
        vm.SetListaGrelhaHoraria(list)

        Return vm.GetConfiguracao
    End Function

    Private Sub txtMinutos_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtMinutos.EnterKeyDown
        ' Resetting to "0" raises TextChanged again, which sends 0 to the view model once vm
        ' exists.
        If Not IsNumeric(txtMinutos.Text) Then
            txtMinutos.Text = "0"
        Else
            If vm Is Nothing Then
                Return
            End If
            vm.SetMinPorTempo(CInt(txtMinutos.Text))
        End If
    End Sub

    Private Sub txtMinutos_TextChanged(sender As Object, e As EventArgs) Handles txtMinutos.TextChanged
        If Not IsNumeric(txtMinutos.Text) Then
            txtMinutos.Text = "0"
        Else
            If vm Is Nothing Then
                Return
            End If
            vm.SetMinPorTempo(CInt(txtMinutos.Text))
        End If
    End Sub

    Public Function GetNumMinutos() As Integer
        ' Depends on the handlers having replaced non-numeric text with "0", or CInt throws.
        Return CInt(txtMinutos.Text)
    End Function
End Class
