' Builds the EFA03 report of hours taught per teacher for a turma over a date range, as a PDF
' download. A click checks that a turma is selected in ReportHelper, then hands ImprimeMapa to
' JConfigEFA03 as a callback. The dialog calls it with the dates and three flags. ImprimeMapa
' fetches the data, fills the report formulas and both subreports with the turma's logo table, and
' sends EFA03.pdf.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.UserControlBase
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Extensions
Imports InovarMais.Core.Shared
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarDal
Public Class EFA03
    Implements IAmReportButton

#Region "Controlo de Menu"

#End Region


    Private Sub btEFA03_Click(sender As Object, e As EventArgs) Handles btEFA03.Click
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Return
        End If
        Dim f As New JConfigEFA03
        ' The dialog, not this class, decides when ImprimeMapa runs and with which values.
        f.Populate(AddressOf ImprimeMapa)
        f.ShowDialog()
    End Sub

    Private Sub ImprimeMapa(inicio As DateTime, fim As DateTime, comNifs As Boolean, excluirPRA As Boolean, incluirCargos As Boolean)
        Dim idTurma = ReportHelper.Reporting_FK_Turma_Sumarios
        Dim oTurma As New DALEducacaoFormacaoAdultos.Turma(idTurma)

        ' Passes incluirCargos before excluirPRA, the reverse of this method's parameter order, so
        ' the two calls must stay matched if either signature changes.
        Dim dt = New ReportService().DaDadosReportEFA03(idTurma, inicio, fim, comNifs, incluirCargos, excluirPRA)
        Dim dl = LogotiposHelper.GetDTLogos(oTurma.Financiamento)

        Using rpt As New EFA003_RelacaoHorasLeccionadasDocentes

            rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(0).Database.Tables(0).SetDataSource(dl)
            rpt.SetFormula("Curso", oTurma.Designacao)
            rpt.SetFormula("DataInicio", inicio.To_ddmmyyyy_ZeroPadded)
            rpt.SetFormula("DataFim", fim.To_ddmmyyyy_ZeroPadded)
            rpt.SetFormula("NomeTurma", oTurma.Nome)

            rpt.Database.Tables(0).SetDataSource(dt)
            rpt.Subreports(1).SetFormula("NomeMod", "EFA03")
            rpt.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            rpt.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(1).SetFormula("MostraLicenciamento", True)

            ' Unlike EFA02, no image row is appended, so subreport 1 gets the logo table as
            ' returned.
            rpt.Subreports(1).Database.Tables(0).SetDataSource(dl)

            SendFile(rpt, "EFA03.pdf", DownloadContentType.Pdf)


        End Using
    End Sub



    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.btEFA03)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btEFA03.Text
        End Get
    End Property

    ''' <summary>
    ''' Reuses the click path, so the turma check and dialog still apply.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        Me.btEFA03.PerformClick()
    End Sub

End Class
