' Prints a map of hours attended by the students of one class over a chosen date range. Clicking
' the button, or calling Print, checks that ReportHelper holds a class key and then opens a
' date-range dialog. The dialog's PassaDatas event carries the start date, end date and minute
' count to RecebeDatas, which calls ImprimeMapa. ImprimeMapa runs EFA015e16.Generate and then
' copies its course, class name, discipline abbreviations and table into the report, alongside
' logos chosen by the class's funding.
Imports EducacaoFormacaoAdultos.Helpers
Imports InovarDal
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions
Imports InovarMais.Core.Extensions

Public Class EFA15
    Inherits UserControlBase
    Implements IAmReportButton

    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService

#Region "IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA04)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA04.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA04.PerformClick()
    End Sub

#End Region

    Private Sub btEFA04_Click(sender As Object, e As EventArgs) Handles btEFA04.Click

        ' A class key of 0 means no class has been selected. The user is warned and no date dialog
        ' opens.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Exit Sub
        End If

        Dim frm As New JEscolheIntervaloDeDatas
        ' The handler is attached before ShowDialog so that, when the dialog raises PassaDatas
        ' with the chosen dates and minutes, RecebeDatas can start the printing.
        AddHandler frm.PassaDatas, AddressOf RecebeDatas
        frm.ShowDialog()
    End Sub

    Private Sub RecebeDatas(inicio As Date, termo As Date, numMinutos As Integer)
        ImprimeMapa(ReportHelper.Reporting_FK_Turma_Sumarios, inicio, termo, numMinutos)
    End Sub

    Private Sub ImprimeMapa(ByVal fkTurma As Integer, ByVal inicio As Date, ByVal termo As Date, ByVal numMinutos As Integer)

        Dim MapaHelper As New InovarServices.EducacaoFormacaoAdultos.EFA015e16
        ' Generate is called for the same class, dates and minute count before curso, nomeTurma,
        ' lDisciplinas and ReportTable15 are read below.
        MapaHelper.Generate(fkTurma, inicio, termo, numMinutos, False)

        Dim t As DALEducacaoFormacaoAdultos.Turma = New DALEducacaoFormacaoAdultos.Turma(fkTurma)
        ' The logos used by both subreports are picked from the class's funding value.
        Dim dtlogos As DataTable = LogotiposHelper.GetDTLogos(t.Financiamento)

        Using RptDoc As New EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos

            RptDoc.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            RptDoc.Subreports(0).Database.Tables(0).SetDataSource(dtlogos)

            RptDoc.SetFormula("Curso", MapaHelper.curso)
            RptDoc.SetFormula("DataInicio", inicio.To_ddmmyyyy_ZeroPadded())
            RptDoc.SetFormula("DataFim", termo.To_ddmmyyyy_ZeroPadded())
            RptDoc.SetFormula("NomeTurma", MapaHelper.nomeTurma)
            ' There are five fixed discipline columns. With three disciplines, Disc1 to Disc3 get
            ' their abbreviations and Disc4 and Disc5 show "--". Any discipline beyond the fifth
            ' is not shown.
            For ix = 1 To 5
                If MapaHelper.lDisciplinas.Count < ix Then
                    RptDoc.SetFormula("Disc" & ix.ToString, "--")
                Else
                    RptDoc.SetFormula("Disc" & ix.ToString, MapaHelper.lDisciplinas(ix - 1).Abreviatura)
                End If
            Next
            RptDoc.Database.Tables(0).SetDataSource(MapaHelper.ReportTable15())

            RptDoc.Subreports(1).SetFormula("NomeMod", "EFA15")
            RptDoc.Subreports(1).SetFormula("Empresa", "Contoso Software")
            RptDoc.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            RptDoc.Subreports(1).SetFormula("MostraLicenciamento", True)
            RptDoc.Subreports(1).Database.Tables(0).SetDataSource(dtlogos)

            SendFile(RptDoc, "EFA15.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
        End Using
    End Sub


End Class
