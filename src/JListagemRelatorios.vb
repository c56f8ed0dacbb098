' Shows the available reports in a grid and prints the one the user double-clicks. PopulateForm
' adds one row per Relatorio and stores it in the row Tag, and the double-click handler casts it
' back to reach its print button.
Imports InovarMais.Core.Web
Public Class JListagemRelatorios


    Public Sub PopulateForm(lista As List(Of Relatorio))

        Dim btnSrv As New InovarServices.EnsinoBasico.BotaoImpressaoService

        DGListagemRelatorios.Clear()

        For Each item In lista
            Dim _certified = btnSrv.Get_ButtonCertified(item.FullName)

            DGListagemRelatorios.Rows.Add(item.Codigo, item.Nome, _certified, item.Visivel)
            ' The Tag is the only link from a grid row back to its Relatorio.
            DGListagemRelatorios.LastRow.Tag = item

        Next

        DGListagemRelatorios.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGListagemRelatorios.AutoResizeRows()

    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Dispose()
        Me.Close()
    End Sub

    Private Sub DGListagemRelatorios_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListagemRelatorios.CellDoubleClick
        ' Clicks that SkipCellClick rejects return here, before row.Tag is read.
        If (Me.DGListagemRelatorios.SkipCellClick(e)) Then Return

        Dim row = Me.DGListagemRelatorios.Rows(e.RowIndex)
        Dim rel = CType(row.Tag, Relatorio)
        Me.Close()
        Dispose()
        rel.Printer.Print(True)


    End Sub

End Class
