' Lets the user pick a turma and manage its actas: choosing a turma loads ListagemActas3, choosing
' an acta there loads or clears Convocatoria1, and a refresh from Convocatoria1 reloads the
' listing. Every handler reads the combo's selected value as the current turma. PopulateForm must
' run first to fill the combo, hook the refresh and set up the EFA17 and EFA18 reports.
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.EducacaoFormacaoAdultos.EFAService
Imports InovarServices.Mensagens
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports Relatorios.EFA
Imports InovarServices.DALDTOs

Public Class MenuActas
    Inherits InovarMais.Core.Web.UserControlBase

    Public Event ActualizaMenuActas()

    Public Sub PopulateForm()

        PreencheComboTurmas()
        AddHandler Convocatoria1.FazRefresh, AddressOf FazRefresh
        BarraImpressoes1.PopulateForm(New IAmReportButton() {New EFA17, New EFA18})
    End Sub


    Private Sub FazRefresh()

        ' Keeps the listing on the turma still selected in the combo.
        ListagemActas3.PopulateForm(cmbTurma.SelectedValue)

    End Sub


    Private Sub ListagemActas_ActaSeleccionadaChanged(pkacta As Integer) Handles ListagemActas3.ActaSeleccionadaChanged

        ' A key of 0 means no acta is selected, so the editor is emptied rather than loaded.
        If pkacta = 0 Then
            Convocatoria1.Clean()
        Else
            Convocatoria1._PK_Acta = pkacta
            Convocatoria1.PopulateForm(cmbTurma.SelectedValue)
        End If
    End Sub

    Private Sub ListagemActas1_CriarNovaActa() Handles ListagemActas3.CriarNovaActa

        ' Key 0 separates creation from the selection path above, which passes a real key.
        Convocatoria1._PK_Acta = 0
        Convocatoria1.PopulateForm(cmbTurma.SelectedValue)
    End Sub

    Private Sub PreencheComboTurmas()

        Dim dtTurmas As DataTable = New DataTable()
        dtTurmas.Columns.Add("IDTurma", GetType(Integer))
        dtTurmas.Columns.Add("Turma", GetType(String))
        dtTurmas.AcceptChanges()
        Dim ListaDTOTurmas As List(Of DTOTurma)
        Dim ListaPkTurmas As List(Of Integer)
        Dim eFAService As New EFAService
        ListaPkTurmas = New List(Of Integer)
        Dim TurmaCollection As New InovarDal.DALEducacaoFormacaoAdultos.TurmaCollection
        ListaDTOTurmas = New List(Of DTOTurma)

        ' Professors get only their assigned turmas, administrators and EFA coordinators get all,
        ' and any other user leaves the combo unbound.
        If UserHelper.TipoUtilizadorProgramaProfessor Then
            'Se Professor, então filtra nas turmas atribuidas
            ListaDTOTurmas = eFAService.DaTurmasDoProfessor(UserHelper.UtilizadorProgramaPKProfessor)
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            ListaDTOTurmas = eFAService.DaTurmas
        Else
            Exit Sub
        End If

        For Each dto As DTOTurma In ListaDTOTurmas

            If Not ListaPkTurmas.Contains(dto.Pk_Turma) Then
                ListaPkTurmas.Add(dto.Pk_Turma)
            End If

            dtTurmas.Rows.Add(dto.Pk_Turma, dto.NomeTurmaSumario)
            dtTurmas.AcceptChanges()
        Next

        ' Lowering the flag stops binding events from loading the listing, and no turma is
        ' preselected.
        jaPreencheuComboTurmas = False
        cmbTurma.DisplayMember = "Turma"
        cmbTurma.ValueMember = "IDTurma"
        cmbTurma.DataSource = dtTurmas.DefaultView
        cmbTurma.SelectedItem = Nothing
        jaPreencheuComboTurmas = True
    End Sub
    Private jaPreencheuComboTurmas As Boolean = False

    Private Sub cmbTurma_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTurma.SelectedValueChanged
        ' Nothing or 0 is ignored, while IDTurma 12 loads that turma's actas.
        If jaPreencheuComboTurmas AndAlso cmbTurma.SelectedValue IsNot Nothing AndAlso CInt(cmbTurma.SelectedValue) <> 0 Then
            ListagemActas3.PopulateForm(cmbTurma.SelectedValue)
        End If
    End Sub
End Class
