' Collects a date range, a minute count, one of a class's disciplines and an Excel or PDF choice,
' and hands them back through PassaDatas. Callers fill the discipline list with Populate. The load
' handler sets both dates to today and may prefill the minutes from configuration. The save button
' raises the event with the chosen values.
#Region "Imports"

Imports Telerik.Reporting.Processing
Imports Telerik.Reporting

Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Ext

Imports InovarDal.DALEducacaoFormacaoAdultos

Imports InovarServices.EducacaoFormacaoAdultos.DiversosService
Imports InovarServices.EducacaoFormacaoAdultos.PlanoEstudoService
Imports InovarServices.DALDTOs

Imports System.Data.SqlClient
Imports SubSonic
#End Region

Public Class JEscolheIntervaloDeDatasEDisciplina
    Inherits InovarMais.Core.Web.FormBase

#Region "Eventos"
    Event PassaDatas(ByVal inicio As Date, ByVal termo As Date, ByVal numMinutos As Integer, ByVal disciplina As String, ByVal tipo As DownloadContentType)

#End Region

    Public Sub Populate(ByVal idTurma As Integer)

        Dim turma As New Turma(idTurma)

        ' Key and display are both the designation, so SelectedValue later carries the discipline
        ' name itself. DISTINCT keeps one row per name when several modules of the class share a
        ' discipline.
        Dim table As DataTable = DB.Select("DISTINCT " & Disciplina.DesignacaoColumn.QualifiedName & " AS K, " & Disciplina.DesignacaoColumn.QualifiedName & " AS V") _
                    .From(Disciplina.Schema) _
                    .InnerJoin(Modulo.Fk_DisciplinaColumn, Disciplina.Pk_DisciplinaColumn) _
                    .InnerJoin(ModuloTurma.Fk_ModuloColumn, Modulo.Pk_ModuloColumn) _
                    .Where(ModuloTurma.Columns.Fk_Turma).IsEqualTo(idTurma) _
                    .ExecuteDataSet().Tables(0)


        ' A non-zero UFCD reference adds an extra entry whose key and label are both this literal
        ' text, so it reaches PassaDatas like any discipline name.
        If turma.CodigoReferenciaUFCD <> 0 Then
            table.Rows.Add(New Object() {"Formação Tecnológica", "Formação Tecnológica"})
        End If

        ComboBox1.DataSource = table
        ComboBox1.DisplayMember = "V"
        ComboBox1.ValueMember = "K"
    End Sub

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Me.Close()
        Me.Dispose()

        Dim downloadType As DownloadContentType
        ' Excel unchecked means a PDF download.
        If ckbExcel.Checked = True Then
            downloadType = DownloadContentType.Excel
        Else
            downloadType = DownloadContentType.PDF
        End If

        ' The minutes text is converted implicitly to the Integer parameter of the event.
        RaiseEvent PassaDatas(dtpInicio.Value, dtpTermo.Value, TextBox1.Text, ComboBox1.SelectedValue, downloadType)
    End Sub

    Private Sub JEscolheIntervaloDeDatas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpInicio.Value = Now.Date
        dtpTermo.Value = Now.Date
        TextBox1.Validator = Utils.PositiveInteger

        Dim confs As DTOConfiguracoes = New InovarServices.EducacaoFormacaoAdultos.DiversosService().DaConfiguracoes()
        If confs.UsaGrelha Then TextBox1.Text = confs.NumMinutos.ToString()

    End Sub
End Class
