' Builds a yearly PDF report for the turma held in ReportHelper.Reporting_FK_Turma_Sumarios,
' behind a report button. A click checks that a turma is chosen and opens a year picker. The
' picker's AnoEscolhido event runs ImprimeMapa, which loads the turma, its logos and the report
' rows, fills the formulas and subreport data, and sends the result as EFA06.pdf. Print goes
' through the same click path.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Extensions

Public Class EFA06
    Implements IAmReportButton

    ''' <summary>
    ''' One ReportService is kept for the control's lifetime and reused by every ImprimeMapa call.
    ''' </summary>
    Dim sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService

    Private Sub btEFA06_Click(sender As System.Object, e As System.EventArgs) Handles btEFA06.Click
        ' A zero key means no turma is selected, so the warning is shown and no dialog opens.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then MyMsg.W("Tem que selecionar uma turma.") : Exit Sub
        Dim f As New J_EscolheAnoParaImpressao
        f.PopulateForm()
        ' The handler is attached only to this new dialog instance. ImprimeMapa reads the year
        ' from ReportHelper, not from the event, so that value must be current when AnoEscolhido
        ' fires.
        AddHandler f.AnoEscolhido, AddressOf ImprimeMapa
        f.ShowDialog()
    End Sub
    Private Sub ImprimeMapa()
        Dim t As New InovarDal.DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        Dim dtLogos As DataTable = LogotiposHelper.GetDTLogos(t.Financiamento)
        Dim dt As DataTable = sReports.DaDadosReport06(t.Pk_Turma, ReportHelper.Reporting_Ano_Escolhido_Para_Impressao, False)

        ' Using disposes the report when the block ends, so SendFile must be done with it before
        ' returning.
        Using r As New EFA007_RelacaoHorasFrequentadasAlunosAnual
            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)

            r.SetFormula("Curso", t.Designacao)
            r.SetFormula("DataInicio", t.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("DataFim", t.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("NomeTurma", t.Nome)
            r.SetFormula("Ano", ReportHelper.Reporting_Ano_Escolhido_Para_Impressao.ToString)

            r.Database.Tables(0).SetDataSource(dt)

            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''
            r.Subreports(1).SetFormula("NomeMod", "EFA06")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim bytearraynull As Byte() = Nothing
            ' The first six columns get no image and the seventh gets
            ' UserHelper.ImagemFundoSocialEuropeu. Rows.Add throws if dtLogos has fewer than seven
            ' columns. The row is added after subreport 0 was bound, and the same table then feeds
            ' the licensing subreport.
            dtLogos.Rows.Add(bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, UserHelper.ImagemFundoSocialEuropeu)

            r.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)
            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''

            SendFile(r, "EFA06.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using
    End Sub

    ''' <summary>
    ''' The long name is the button's tooltip and the short name is its caption, so editing either
    ''' in the designer changes what IAmReportButton callers get.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA06)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA06.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' PerformClick makes the selection check and year dialog run exactly as for a manual
        ' click.
        btEFA06.PerformClick()
    End Sub
End Class
