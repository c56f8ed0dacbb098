' Lists the modules the class is missing in a grid with a checkbox per row, storing each module's
' DTO in its row Tag. On save, the DTOs of the checked rows go to SaveModulos with the class id,
' then the form closes.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

Public Class JRecuperaModulosEscolares

    Dim s As New InovarServices.EducacaoFormacaoAdultos.RecuperacaoDeModulos
    Dim idTurma As Integer

    Public Sub PopulateForm(ByVal idTurma As Integer)
        Me.idTurma = idTurma
        DG.Clear()
        Dim um As InovarServices.DALDTOs.DTOUnidadesOpcionais
        For Each um In s.GetModulosEmFalta(idTurma)
            DG.Rows.Add(um.Designacao, False)
            ' The Tag carries the DTO back to save, so rows need not be matched by designation.
            DG.LastRow.Tag = um
        Next
    End Sub

    Private Sub btGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuardar.Click
        Dim lista As New List(Of InovarServices.DALDTOs.DTOUnidadesOpcionais)
        Dim row As DataGridViewRow
        For Each row In DG.Rows
            ' A cell whose value is Nothing converts to False, so untouched rows are skipped.
            If CBool(row.Cells(dgtCkb.Name).Value) = False Then Continue For
            lista.Add(row.Tag)
        Next

        ' If nothing is checked, an empty list is still passed.
        s.SaveModulos(idTurma, lista)
        Me.Close()
        Me.Dispose()

    End Sub
End Class
