' Lets the user pick a class and checked students, then exports them to a text file. PopulateForm
' fills the class combo, and each class selection reloads the grid with every student checked.
' Each row keeps its student object in Tag. The save button collects the checked rows and asks the
' export API for a file path. It then sends that file as "ALUNOS.TXT".
Imports InovarDal.DALIDENT
Imports InovarMais.Auxilio

Public Class JExpAlunos

    Dim service As New InovarServices.EducacaoFormacaoAdultos.EFAService()

    Public Sub PopulateForm()

        Dim listaturmas As List(Of InovarServices.DALDTOs.DTOTurma) = service.DaTurmas()
        Dim tbDados As New DataTable()
        tbDados.Columns.Add("id", GetType(Integer))
        tbDados.Columns.Add("val", GetType(String))
        tbDados.AcceptChanges()

        For Each item As InovarServices.DALDTOs.DTOTurma In listaturmas
            tbDados.Rows.Add(item.Pk_Turma, item.NomeTurmaSumario)
        Next
        tbDados.AcceptChanges()

        ' Binding may raise SelectedValueChanged before ValueMember is set, when SelectedValue is
        ' not yet an id, which the IsNumeric guard in cmbTurma_SelectedValueChanged skips.
        cmbTurma.DataSource = tbDados
        cmbTurma.DisplayMember = "val"
        cmbTurma.ValueMember = "id"
    End Sub

    Private Sub BtFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Dim alunosAExportar As New List(Of IdentAluno)

        For Each row As DataGridViewRow In DGAlunos.Rows
            ' The cell value is converted to Boolean, so an empty value counts as unchecked.
            Dim chk As Boolean = row.Cells(dgtCheck.Name).Value

            If Not chk Then
                Continue For
            End If

            ' The Tag was set when the grid was filled from the selected class.
            Dim aluno As IdentAluno = CType(row.Tag, IdentAluno)
            alunosAExportar.Add(aluno)

        Next row

        If alunosAExportar.Count = 0 Then
            MyMsg.W("Tem que selecionar pelo menos um aluno para exportar!")
            Return
        End If

        Dim api As New ExportarAlunosParaCartoesJPMEFA.API(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident,
                                                           InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa
            )

        ' The ids are made distinct before export, and the selected class id goes with them.
        Dim path As String = api.ListarCaminhoFicheiro(alunosAExportar.Select(Function(x) x.Pk_IdentAluno).Distinct().ToList(), _
                                                       CInt(cmbTurma.SelectedValue))

        SendFile(path, "ALUNOS.TXT", InovarMais.Core.Shared.DownloadContentType.Txt)
    End Sub

    Private Sub cmbTurma_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTurma.SelectedValueChanged
        If IsNumeric(cmbTurma.SelectedValue) = False Then
            Return
        End If

        Dim alunos As List(Of IdentAluno) = service.DaAlunosIdent(CInt(cmbTurma.SelectedValue))

        ' Clearing first stops students from a previously selected class from staying in the grid.
        DGAlunos.Clear()

        For Each itm As IdentAluno In alunos
            ' Each student starts checked, so saving without changes exports the whole class.
            DGAlunos.Rows.Add(itm.NumeroProcesso, itm.Nome, True)
            DGAlunos.LastRow().Tag = itm
        Next
    End Sub
End Class
