' Produces a student-card PDF for the students of one adult-education class. The click handler, or
' Print, passes the class key from ReportHelper.Reporting_FK_Turma to PreencheReport.
' PreencheReport loads the class, fetches the card rows from EFAService, sets the heading formulas
' and sends the rendered report as a download.
Imports CrystalDecisions.Shared
Imports Componentes.Rep
Imports Componentes.BD

Imports System.Drawing.Printing


Imports Gizmox.WebGUI.Forms
Imports InovarDal.Utils
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions
Imports InovarServices

Imports InovarServices.GLOBAL_

Imports InovarDal

Public Class EFA14
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Impressão"


    Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btEFA12.Click
        PreencheReport(ReportHelper.Reporting_FK_Turma)
    End Sub

    Private Sub PreencheReport(idTurma As Integer)
        Using rptDoc As New EB081_CartaoAutorizacaoDeSaida_Fotografias

            Dim turma As New DALEducacaoFormacaoAdultos.Turma(idTurma)
            Dim ds As DataTable = (New InovarServices.EducacaoFormacaoAdultos.EFAService).cartaoEstudante(idTurma)

            rptDoc.SetFormula("AnoLectivo", UserHelper.AnoLectivoTexto)
            rptDoc.SetFormula("Data", ConstroiDataExtenso(Now, False))
            rptDoc.SetFormula("Escola", UserHelper.EscolaNomeEscolaImpressao)
            rptDoc.SetFormula("Localidade", UserHelper.EscolaMoradaEscola)
            rptDoc.SetFormula("Turma", turma.Designacao)

            ' Table order matters: table 0 takes the per-student card rows and table 1 takes the
            ' student logo table.
            rptDoc.Database.Tables(0).SetDataSource(ds)
            rptDoc.Database.Tables(1).SetDataSource(LogotiposHelper.GetDTLogosAlunos)

            SendFile(rptDoc, "cartao_estudante.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
        End Using

        ' The cursor is reset only after the Using block has sent and disposed of the report.
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA12)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA12.Text
        End Get
    End Property

    ''' <summary>
    ''' Print reuses the Click handler, so it depends on the same ReportHelper class key.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA12.PerformClick()
    End Sub

#End Region

End Class
