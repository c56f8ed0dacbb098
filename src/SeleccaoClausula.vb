' Lists the EFA regulation clauses of one enrolment in a grid and lets administrators or EFA
' coordinators add, edit, recover and delete them. PopulateForm must run first, because it stores
' the enrolment id used by loading, new clauses and recovery. Each grid row keeps its ContratosEFA
' record in Tag, and currentRow holds the record last clicked, saved or deleted. Selections are
' published through ClausulaSelecionadaChanged, and EscondeDescricao is raised when the grid is
' reloaded or a row is removed. Edits happen in a modal JEditarClausula, whose GravouDados event
' feeds ActualizaDados.
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Web
Imports InovarServices.EducacaoFormacaoAdultos

Public Class SeleccaoClausula
  Inherits UserControlBase

    Public Event ClausulaSelecionadaChanged(ByVal idRegulamento As Integer, ByVal clausula As String, ByVal titulo As String, ByVal descricao As String)
    Public Event EscondeDescricao()

    Private sContratos As New ContratosService
    ''' <summary>
    ''' ActualizarDescricaoClausula and the edit branch of ActualizaDados write into this record, so
    ''' they rely on a clause having been clicked or saved first.
    ''' </summary>
    Private currentRow As ContratosEFA
    Private _IDMatricula As Integer

    Public Sub PopulateForm(ByVal idMatricula As Integer)
    Me.Cursor = Cursors.WaitCursor
    _IDMatricula = idMatricula
    ' Delete stays disabled until a cell click or a save picks a clause.
    BtApagar.Enabled = False
    FillDGSeleccaoClausula()
        ' Users who are neither administrator nor EFA coordinator get a read-only grid with no New
        ' or Delete buttons; the double-click handler repeats this check before opening the
        ' editor.
        If UserHelper.TipoUtilizadorProgramaAdministrador = False AndAlso UserHelper.TipoUtilizadorProgramaCoordenadorEFA = False Then
      BtApagar.Visible = False
      BtNovo.Visible = False
            DGSeleccaoClausula.ReadOnly = True
        End If

    Me.Cursor = Cursors.Default
  End Sub

    Private Sub FillDGSeleccaoClausula()
        DGSeleccaoClausula.Clear()
        ' The service filters by the current school and the stored enrolment; Tag keeps the full
        ' record, including the description, which the grid does not show.
        For Each oContratosEFA As ContratosEFA In sContratos.DaListaRegulamentosEFA(UserHelper.IDDaEscola, _IDMatricula)
            DGSeleccaoClausula.Rows.Add(oContratosEFA.Clausula, oContratosEFA.Titulo)
            DGSeleccaoClausula.LastRow.Tag = oContratosEFA
        Next
        DGSeleccaoClausula.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGSeleccaoClausula.AutoResizeRows()

        ' A reload leaves no clause selected, so listeners are told to hide the description.
        RaiseEvent EscondeDescricao()
    End Sub

    Sub DGSeleccaoClausula_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGSeleccaoClausula.CellClick
        If DGSeleccaoClausula.SkipCellClick(e) Then Exit Sub

        Dim row = DGSeleccaoClausula.Rows(e.RowIndex)

        currentRow = DirectCast(row.Tag, ContratosEFA)

        BtApagar.Enabled = True

        RaiseEvent ClausulaSelecionadaChanged(currentRow.Pk_ContratosEFA, currentRow.Clausula, currentRow.Titulo, currentRow.Descricao)
    End Sub

    Private Sub DGSeleccaoClausula_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGSeleccaoClausula.CellDoubleClick
        If (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA) = False Then Exit Sub
        If DGSeleccaoClausula.SkipCellClick(e) Then Exit Sub

        Dim row = DGSeleccaoClausula.Rows(e.RowIndex)

        currentRow = DirectCast(row.Tag, ContratosEFA)

        Dim jEditarClausula As JEditarClausula
        jEditarClausula = New JEditarClausula With {
            .idRegulamento = currentRow.Pk_ContratosEFA,
            .idMatricula = currentRow.Fk_Matricula,
            .clausula = currentRow.Clausula,
            .tituloClausula = currentRow.Titulo,
            .tipoRegulamento = "EFA",
            .descricaoClausula = currentRow.Descricao
        }

        ' Saving in the dialog calls ActualizaDados, which patches the grid in place instead of
        ' reloading it.
        AddHandler jEditarClausula.GravouDados, AddressOf ActualizaDados
        jEditarClausula.PopulateForm()
        jEditarClausula.ShowDialog()
    End Sub

    Private Sub BtNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtNovo.Click
        ' Recovery is offered only when this enrolment has no rows and the school already has
        ' records; answering no still opens an empty new clause.
        If DGSeleccaoClausula.Rows.Count = 0 And sContratos.VerificaSeExistemRegistos(UserHelper.IDDaEscola) Then
            MyMsg.YN("Quer recuperar as cláusulas?", AddressOf RecuperaClausula, AddressOf newClausula)
        Else
            newClausula()
        End If
    End Sub

    Private Sub newClausula()
        Dim jEditarClausula As JEditarClausula
        jEditarClausula = New JEditarClausula With {
            .idRegulamento = 0,
            .idMatricula = _IDMatricula,
            .clausula = "",
            .tituloClausula = "",
            .tipoRegulamento = "EFA",
            .descricaoClausula = ""
        }

        AddHandler jEditarClausula.GravouDados, AddressOf ActualizaDados
        jEditarClausula.PopulateForm()
        jEditarClausula.ShowDialog()
    End Sub

    Private Sub RecuperaClausula()
        sContratos.DuplicaClausulas(_IDMatricula)

        ' The grid is reloaded after the service call so the recovered clauses appear, which also
        ' hides the description.
        FillDGSeleccaoClausula()
    End Sub

    Sub ActualizarDescricaoClausula(ByVal descricao As String)
        ' The record is written back to the grid's current row, which assumes that row and
        ' currentRow still refer to the same clause.
        currentRow.Descricao = descricao
        DGSeleccaoClausula.CurrentRow.Tag = currentRow
    End Sub

    Sub ActualizaDados(ByVal id As Integer, ByVal clausula As String, ByVal titulo As String, ByVal descricao As String, ByVal novo As Boolean)
        Dim row As DataGridViewRow

        ' When novo is true, a row and a fresh record are built from the dialog's values;
        ' otherwise the existing record and the current grid row are overwritten.
        If novo Then
            DGSeleccaoClausula.Rows.Add(clausula, titulo)
            row = DGSeleccaoClausula.LastRow

            currentRow = New ContratosEFA
            currentRow.Pk_ContratosEFA = id
            currentRow.Clausula = clausula
            currentRow.Descricao = descricao
            currentRow.Titulo = titulo

        Else
            currentRow.Clausula = clausula
            currentRow.Titulo = titulo
            currentRow.Descricao = descricao


            row = DGSeleccaoClausula.CurrentRow

            row.Cells(dgtClausula.Name).Value = clausula
            row.Cells(dgtTitulo.Name).Value = titulo

        End If

        row.Tag = currentRow
        DGSeleccaoClausula.Update()
        BtApagar.Enabled = Not (DGSeleccaoClausula.CurrentRow Is Nothing)
        ' Making the saved row current turns it into the target of a later delete or description
        ' update.
        DGSeleccaoClausula.CurrentCell = row.Cells(dgtClausula.Name)

        ' Listeners then show the saved clause as if it had been clicked.
        RaiseEvent ClausulaSelecionadaChanged(id, clausula, titulo, descricao)
    End Sub

    Private Sub BtApagar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtApagar.Click
        If DGSeleccaoClausula.CurrentRow Is Nothing Then
            MyMsg.W("Não indicou a Cláusula que pretende apagar.", "Apagar")
            Exit Sub
        End If

        MyMsg.YN("Apagar a Cláusula seleccionada?", "Apagar Cláusula", AddressOf ApagaClausula)
    End Sub

    Private Sub ApagaClausula()
        Me.Cursor = Cursors.WaitCursor


        ' The clause deleted is the grid's current row, the one removed below.
        currentRow = DirectCast(DGSeleccaoClausula.CurrentRow.Tag, ContratosEFA)
        ' The database record is deleted before the grid row, so if the service call fails, the
        ' grid is left unchanged.
        sContratos.ApagaContratosEFA(currentRow.Pk_ContratosEFA)

        DGSeleccaoClausula.Rows.Remove(DGSeleccaoClausula.CurrentRow)
        DGSeleccaoClausula.Update()

        ' With the row gone, no clause is selected, so the description is hidden and Delete is
        ' disabled again.
        RaiseEvent EscondeDescricao()
        BtApagar.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub

End Class
