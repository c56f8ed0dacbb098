' Lists the docentes returned by DiversosService in a grid and lets the user add, edit or delete
' one. Each row keeps its DTODocentes in Tag, and the edit and delete paths read it back from
' there. Add and edit open a dialog and hook its Disposed event to the grid-refill handler, so the
' list reloads from the service when the dialog closes. Refills run with the dirty warnings off,
' so that filling rows is not treated as user edits.
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.DALDTOs

Public Class MenuDiversosDocentes
    Inherits InovarMais.Core.Web.UserControlBase
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Set after the first fill, so later calls to the parameterless PopulateForm return at once
    ''' without reloading.
    ''' </summary>
    Private Preenchido As Boolean

    Private Sub PopulateForm(ByVal sender As Object, ByVal e As EventArgs)
        PopulateForm()
    End Sub

    Sub PopulateForm()
        If Preenchido Then Exit Sub

        ' Warnings stay off while the original template is reset and the grid is filled, then are
        ' switched back on.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        PreencheGrid()
        dirtyWarning.SetWarningsToEnableTo(True)

        Preenchido = True
    End Sub

    Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
        Dim novoItem As New JAdiconarDocente
        novoItem.PopulateForm()
        AddHandler novoItem.Disposed, AddressOf PreencheGrid
        novoItem.ShowDialog()
    End Sub

    Private Sub PreencheGrid(ByVal sender As Object, ByVal e As EventArgs)
        dirtyWarning.SetWarningsToEnableTo(False)
        PreencheGrid()
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheGrid()
        ' Clearing first makes each refill replace the rows, and if the service returns Nothing
        ' the grid stays empty.
        DGListaDocentes.Clear()
        Dim docentes As List(Of DTODocentes)
        Dim servico As New DiversosService()
        docentes = servico.DaDocentes()
        If docentes Is Nothing Then
            Exit Sub
        End If
        For Each dto In docentes
            DGListaDocentes.Rows.Add(dto.Nome, dto.NomeReduzido, dto.NIF, dto.BI, dto.Email, dto.Telefone, dto.Processo)
            DGListaDocentes.LastRow.Tag = dto
        Next
    End Sub

    Private Sub DGListaDocentes_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaDocentes.CellDoubleClick

        If SkipCellClick(DGListaDocentes, e) Then Exit Sub

        ' Tag holds the DTODocentes set in PreencheGrid, and BI goes through CInt before it
        ' reaches the edit dialog.
        Dim dto As DTODocentes = DGListaDocentes.CurrentRow.Tag

        Dim editarPopup As New JEditarDocente
        editarPopup.PopulateForm(dto.Pk_Docente, dto.Nome, dto.NomeReduzido, dto.NIF, CInt(dto.BI), dto.Email, dto.Telefone, dto.Processo)

        AddHandler editarPopup.Disposed, AddressOf PreencheGrid
        editarPopup.ShowDialog()
    End Sub

    Private Sub btApagar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btApagar.Click
        If Me.DGListaDocentes.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar um docente antes de o apagar.")
            Exit Sub
        End If
        ' ApagarDocente is passed to the confirmation prompt as its callback.
        MyMsg.YN("Pretende apagar este docente?", AddressOf ApagarDocente)
    End Sub

    Private Sub ApagarDocente()
        Dim dto As DTODocentes = DGListaDocentes.CurrentRow.Tag
        If dto Is Nothing Then
            Exit Sub
        End If
        Dim servico As New DiversosService()
        servico.ApagaDocente(dto)
        Me.DGListaDocentes.Rows.Remove(DGListaDocentes.CurrentRow)
        DGListaDocentes.Update()
        PopulateForm()
    End Sub

    Private Sub MenuDiversosDocentes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
