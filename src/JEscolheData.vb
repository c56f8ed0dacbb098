' Lets the user pick one date recorded for the module under evaluation and returns it through the
' PassaDatas event. Loading fills the combo from enrolment lines, and saving raises the choice and
' closes the form.
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports Gizmox.WebGUI.Forms

Public Class JEscolheData

    Public Event PassaDatas(data As Date)

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' SelectedValue holds the string from the Key column, and VB converts it to the event's
        ' Date parameter.
        RaiseEvent PassaDatas(cmbdatas.SelectedValue)

        ' The event is raised before the form closes, so subscribers run while the selection is
        ' still available.
        Me.Close()
        Me.Dispose()

    End Sub
  

    Private Sub JEscolheIntervaloDeDatas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim iFk_Turma_Avaliacao As Integer = ReportHelper.Reporting_FK_Turma_Avaliacao
        Dim iFk_Modulo_Avaliacao As Integer = ReportHelper.Reporting_FK_Modulo_Avaliacao
        Dim sTipoModulo As String = ReportHelper.Reporting_Tipo_Modulo_Avaliacao


        ''Carregar cmbDatas
        Dim aaDates As DataTable = New DataTable()
        aaDates.Columns.Add("Key", String.Empty.GetType)
        aaDates.Columns.Add("Value", String.Empty.GetType)
        aaDates.AcceptChanges()
        ' Any type other than exactly "Escolar" reads UFCD enrolment lines filtered by
        ' Fk_ModuloUfcdTurma.
        If sTipoModulo = "Escolar" Then
            ' Distinct compares raw strings, so one day written in two formats gives two entries.
            Dim datas As IEnumerable(Of String) = (New LinhaMatriculaCollection).Where(LinhaMatricula.Columns.Fk_ModuloTurma, iFk_Modulo_Avaliacao).Load.Select(Function(x) x.Data).Distinct

            For Each data As String In datas
                If Not IsDate(data) Then Continue For
                Dim dData As Date = CDate(data)
                ' Parsable values in year 1900 or earlier are dropped: a year of 1900 is skipped
                ' and 1901 is kept.
                If dData.Year <= 1900 Then Continue For
                aaDates.Rows.Add(data, data)
            Next
        Else
            Dim datas As IEnumerable(Of String) = (New LinhaMatriculaUfcdCollection).Where(LinhaMatriculaUfcd.Columns.Fk_ModuloUfcdTurma, iFk_Modulo_Avaliacao).Load.Select(Function(x) x.Data).Distinct

            For Each data As String In datas
                If Not IsDate(data) Then Continue For
                Dim dData As Date = CDate(data)
                If dData.Year <= 1900 Then Continue For
                aaDates.Rows.Add(data, data)
            Next
        End If
       
        cmbdatas.DataSource = aaDates
        cmbdatas.DisplayMember = "Value"
        cmbdatas.ValueMember = "Key"

    End Sub

End Class
