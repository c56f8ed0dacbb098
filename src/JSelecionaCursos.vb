''' <summary>
''' Fills a grid with short-duration training units and keeps each unit object in its row's Tag.
''' Double-clicking a row closes and disposes the form, then raises PassaNivel with that unit's
''' level and reference.
''' </summary>
Public Class JSelecionaCursos
    Public Event PassaNivel(nivel As Integer, nome As String)

    Public Sub PopulateForm(lista As List(Of InovarServices.DALDTOs.DTOUnidadeFormacaoCurtaDuracao))
        Dim txtAviso As String
        For Each fp In lista
            ' Reset for each unit so one row's notice never carries over to the next.
            txtAviso = ""
            If fp.Nivel = 3 Then : txtAviso = "(Antes de 2010)" : End If
            If fp.Nivel = 5 Then : txtAviso = "(Antes de 2011)" : End If
            ' The notice is appended without a space, so a level 3 unit shows as its Referencial
            ' followed directly by "(Antes de 2010)".
            Me.DGResultadosPesquisa.Rows.Add(fp.CodigoReferencia, fp.Referencial & txtAviso)
            Me.DGResultadosPesquisa.LastRow.Tag = fp
        Next
    End Sub
    Private Sub BtFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Dispose()
    End Sub
    Private Sub DGResultadosPesquisa_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGResultadosPesquisa.CellDoubleClick
        Dim fp As InovarServices.DALDTOs.DTOUnidadeFormacaoCurtaDuracao = Me.DGResultadosPesquisa.CurrentRow.Tag
        Me.Close()
        Dispose()
        ' The event sends the plain Referencial, without the notice text shown in the grid.
        RaiseEvent PassaNivel(fp.Nivel, fp.Referencial)
    End Sub
End Class
