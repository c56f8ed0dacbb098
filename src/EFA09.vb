' Builds the EFA09 class map for the class selected in ReportHelper and sends it to the user as a
' PDF download. A click checks that a class is selected, then fills a report with the class rows,
' school names and logos. The report-button members return the button's tooltip and text, and let
' callers run the same click path.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarMais.Core.Web.Extensions

Public Class EFA09
    Implements IAmReportButton

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEFA09.Click
        ' A value of zero means no class is selected, so the user gets a warning and nothing is
        ' fetched.
        If ReportHelper.Reporting_FK_Turma = 0 Then
            MyMsg.W("Não selecionou uma turma.")
        Else
            ImprimeMapa09(ReportHelper.Reporting_FK_Turma)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub ImprimeMapa09(ByVal pkTurma As Integer)
        ' The service call passes the user's alphabetical-ordering and numbering settings.
        Dim dt As DataTable = (New InovarServices.EducacaoFormacaoAdultos.ReportService).ImprimirMapa09(pkTurma, UserHelper.UsaOrdenacaoAlfabetica, UserHelper.UsaNumeracao)
        Dim cargo As String = "O(A) Director(a) de Turma"

        Dim turma As New DALEducacaoFormacaoAdultos.Turma(pkTurma)
        Dim imagem As System.IO.Stream = Nothing

        ' The logos are chosen by the class's funding, and this one table feeds both subreport 0
        ' and subreport 1.
        Dim myLogos As DataTable = LogotiposHelper.GetDTLogos(turma.Financiamento)

        Dim dalEscola As New DALIDENT.EscolasAgrupamento(DALIDENT.EscolasAgrupamento.Columns.Pk_EscolaAgrupamento, turma.Fk_Escola)

        ' Using disposes the report when the block ends, so SendFile must run inside the block.
        Using rpt As New EB019_RelacaoTurma_Fotografias
            rpt.Subreports(0).Database.Tables(0).SetDataSource(myLogos)
            rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.SetFormula("Escola", Utils.FazTexto(dalEscola.NomeEscola))
			rpt.SetFormula("Ano", turma.Designacao)
            rpt.SetFormula("Turma", turma.Nome)


            rpt.SetFormula("CargoAssinatura", cargo)

            rpt.Database.Tables(0).SetDataSource(dt)

            ' Subreport 1 gets the module name and the licensing details.
            rpt.Subreports(1).SetFormula("NomeMod", "EFA09")
            rpt.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            rpt.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(1).SetFormula("MostraLicenciamento", True)
            rpt.Subreports(1).Database.Tables(0).SetDataSource(myLogos)
            SendFile(rpt, "EFA09.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using

    End Sub

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA09)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA09.Text
        End Get
    End Property

    ''' <summary>
    ''' The send argument is ignored, so every call runs the click handler, including its no-class
    ''' warning.
    ''' </summary>
    Public Sub Print(ByVal send As Boolean) Implements IAmReportButton.Print
        btEFA09.PerformClick()
    End Sub

End Class
