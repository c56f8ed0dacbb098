' Produces the EFA07.pdf yearly report for the turma in ReportHelper.Reporting_FK_Turma_Sumarios.
' The button checks for a selection and opens a year picker whose AnoEscolhido event calls
' ImprimeMapa. That method fetches rows from DaDadosReport07 for the turma and year, then fills
' the report formulas, the logo subreport and the licensing subreport before sending the file.
' Print reuses the click.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Extensions

Public Class EFA07
    Implements IAmReportButton

    Private Sub btEFA07_Click(sender As System.Object, e As System.EventArgs) Handles btEFA07.Click
        ' Zero in the turma key stops here with a warning, before any dialog is created.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then MyMsg.W("Tem que selecionar uma disciplina antes de tentar imprimir o report.") : Exit Sub
        Dim f As New J_EscolheAnoParaImpressao
        f.PopulateForm()
        ' ImprimeMapa takes no arguments, so the chosen year has to be in
        ' ReportHelper.Reporting_Ano_Escolhido_Para_Impressao by the time this event is raised.
        AddHandler f.AnoEscolhido, AddressOf ImprimeMapa
        f.ShowDialog()
    End Sub
    Private Sub ImprimeMapa()
        Dim t As New InovarDal.DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        Dim dtLogos As DataTable = LogotiposHelper.GetDTLogos(t.Financiamento)

        ' A new ReportService is created for each print. The query receives the turma key and the
        ' chosen year.
        Dim dt As DataTable = (New InovarServices.EducacaoFormacaoAdultos.ReportService).DaDadosReport07(ReportHelper.Reporting_FK_Turma_Sumarios, ReportHelper.Reporting_Ano_Escolhido_Para_Impressao)
        Using r As New EFA006_RelacaoHorasLeccionadasDocentesAnual
            ' Subreport 0 receives the logo table and the school name shown on the report header.
            r.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)
            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.SetFormula("Curso", t.Designacao)
            r.SetFormula("DataInicio", t.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("DataFim", t.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("NomeTurma", t.Nome)
            ' The same year that drove the query is printed, so the heading matches the rows.
            r.SetFormula("Ano", ReportHelper.Reporting_Ano_Escolhido_Para_Impressao.ToString)

            r.Database.Tables(0).SetDataSource(dt)

            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''
            r.Subreports(1).SetFormula("NomeMod", "EFA07")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim bytearraynull As Byte() = Nothing
            ' The added row leaves six image columns empty and puts
            ' UserHelper.ImagemFundoSocialEuropeu in the seventh. Rows.Add needs at least seven
            ' columns in dtLogos.
            dtLogos.Rows.Add(bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, UserHelper.ImagemFundoSocialEuropeu)

            r.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)
            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''

            SendFile(r, "EFA07.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using
    End Sub

    ''' <summary>
    ''' Both names come from the button itself: the tooltip for the long name and the caption for
    ''' the short one.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA07)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA07.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' Routes through the button so the selection guard and year dialog still apply.
        btEFA07.PerformClick()
    End Sub
End Class
