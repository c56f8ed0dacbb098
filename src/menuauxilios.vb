' Builds a cascading picker over summary records. Populate loads them once into _data and lists
' the distinct classes. Picking a class lists that class's distinct subjects, and picking a
' subject fills the grid with the matching summaries. Each grid row keeps its record in Tag and
' has a module column. The save button sends every nonzero module choice, keyed by summary id, to
' UpdateSumario and then closes the form. Populate must run first because every query reads _data.
Imports InovarServices.EducacaoFormacaoAdultos.MigrarSumario
Imports InovarMais.Core.Extensions
Imports Gizmox.WebGUI.Forms

Public Class MenuAuxilios

    Private _data As List(Of DTOSumario)

    Sub Populate()
        _data = InovarServices.EducacaoFormacaoAdultos.MigrarSumario.GetMainData
        Turma()
    End Sub

    Private Sub Turma()
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Distinct reduces the many summary records per class to one entry per id/name pair.
        Dim t = (From l In _data
                Select l.idTurma, l.turma).Distinct

        For Each i In t
            dt.Rows.Add(i.idTurma, i.turma)
        Next

        ' The handler is detached while rebinding, so setting DataSource and SelectedIndex -1
        ' cannot trigger Disciplinas. Reattaching it afterwards means only a real user selection
        ' fills the subjects.
        RemoveHandler cmbTurma.SelectedValueChanged, AddressOf CmbTurmaSelectedValueChanged
        Me.cmbTurma.DataSource = dt
        Me.cmbTurma.DisplayMember = "Value"
        Me.cmbTurma.ValueMember = "Key"
        cmbTurma.SelectedIndex = -1
        AddHandler cmbTurma.SelectedValueChanged, AddressOf CmbTurmaSelectedValueChanged
    End Sub

    Private Sub CmbTurmaSelectedValueChanged(sender As Object, e As EventArgs)
        If cmbTurma.SelectedValue Is Nothing Then
            Return
        End If
        ' Clears rows left from the previous class, since the subject combo starts with no
        ' selection.
        DG.Clear
        Disciplinas()
    End Sub

    Private Sub Disciplinas()
        Dim dt As New DataTable
        dt.Columns.Add("Key", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        Dim t = (From l In _data
                Where l.idTurma = CInt(cmbTurma.SelectedValue)
                Select l.idDisciplina, l.disciplina).Distinct

        For Each i In t
            dt.Rows.Add(i.idDisciplina, i.disciplina)
        Next

        RemoveHandler cmbDisciplina.SelectedValueChanged, AddressOf CmbDisciplinaSelectedValueChanged
        Me.cmbDisciplina.DataSource = dt
        Me.cmbDisciplina.DisplayMember = "Value"
        Me.cmbDisciplina.ValueMember = "Key"
        cmbDisciplina.SelectedIndex = -1
        AddHandler cmbDisciplina.SelectedValueChanged, AddressOf CmbDisciplinaSelectedValueChanged
    End Sub

    Private Sub CmbDisciplinaSelectedValueChanged(sender As Object, e As EventArgs)
        If cmbDisciplina.SelectedValue Is Nothing Then
            Return
        End If
        PreencheDG()
    End Sub


    Private Sub PreencheDG()
        Dim t = (From l In _data
                Where l.idTurma = CInt(cmbTurma.SelectedValue) _
                And l.idDisciplina = CInt(cmbDisciplina.SelectedValue))

        DG.Clear
        ' Returning here keeps t.First from failing on an empty match.
        If Not t.Any Then Return

        Dim dtMod As New DataTable
        dtMod.Columns.Add("Key", GetType(Integer))
        dtMod.Columns.Add("Value", GetType(String))
        dtMod.AcceptChanges()
        dtMod.Rows.Add(0, "--")
        ' Module options come from the first matching record only. Key 0 ("--") means no change.
        t.First.dicMods.ToList.ForEach(Sub(x) dtMod.Rows.Add(x.Key, x.Value))

        dgtModulo.DataSource = dtMod
        dgtModulo.DisplayMember = "Value"
        dgtModulo.ValueMember = "Key"

        For Each i In t
            DG.Rows.Add(
                    i.data.To_ddmmyyyy_ZeroPadded,
                    i.inicio & " - " & i.fim,
                    i.sumario,
                    i.professor,
                    0)
            DG.LastRow.Tag = i
        Next

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim to_mod As New Dictionary(Of Integer, Integer)
        For Each row As DataGridViewRow In DG.Rows
            Dim d As DTOSumario = row.Tag
            Dim v As Integer = CInt(row.Cells(dgtModulo.Index).Value)
            ' Rows left at 0 are skipped. The indexer overwrites, so a repeated idSumario keeps
            ' the last value.
            If v <> 0 Then
                to_mod(d.idSumario) = v
            End If
        Next

        UpdateSumario(to_mod)
        Me.Close
        Me.Dispose
    End Sub
End Class
