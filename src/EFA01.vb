' Prints the EFA01 class list for the class held in ReportHelper.Reporting_FK_Turma, as a Word or
' PDF download. The button click stops if no class is set, then opens JConfigEFA01. That dialog's
' Opcoes event calls ChoseOptions, which stores the date, Word and ordering choices in fields and
' picks one of two print methods depending on whether an order number is wanted. Both print
' methods load the class, its class director and the student data, fill the report formulas and
' two subreports, and send the result. The IAmReportButton members expose the button's tooltip and
' caption and reuse the click for printing.
Imports System.Data.SqlClient
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT
Imports InovarServices
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions
Imports InovarMais.Core.[Shared]
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports TabalhoNocturnoRegimenAssiduidade
Imports InovarMais.Core

Partial Public Class EFA01
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "EFA01"

    Private Sub btEFA01_Click(sender As Object, e As EventArgs) Handles btEFA01.Click
        ' A value of 0 means no class is selected, so the user gets a warning and no dialog opens.
        If ReportHelper.Reporting_FK_Turma = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Return
        End If
        Dim j As New JConfigEFA01()
        AddHandler j.Opcoes, AddressOf ChoseOptions
        j.ShowDialog()
    End Sub

    ''' <summary>
    ''' These fields carry the dialog choices from ChoseOptions to the print methods, which read
    ''' them when calling the report service and choosing the output format; they keep the last
    ''' values between clicks.
    ''' </summary>
    Private _conclusao As Boolean
    Private _word As Boolean

    Public Property _ordenaPorOrdem As Boolean

    ''' <summary>
    ''' comData is stored as _conclusao and reaches the report service as its third argument, while
    ''' soMatriculados goes straight to the chosen print method.
    ''' </summary>
    Private Sub ChoseOptions(ByVal comNumero As Boolean, ByVal soMatriculados As Boolean, ByVal comData As Boolean, ByVal word As Boolean, ByVal ordenaPorOrdem As Boolean)
        _conclusao = comData
        _word = word
        _ordenaPorOrdem = ordenaPorOrdem

        If comNumero Then
            ImprimeMapa01ComNumero(soMatriculados)
        Else
            ImprimeMapa01(soMatriculados)
        End If
    End Sub

    Private Sub ImprimeMapa01(ByVal soMatriculados As Boolean)
        Dim PkTurma As Integer = ReportHelper.Reporting_FK_Turma

        Dim turma = New Turma(PkTurma)
        'Obter o nome do director de turma:
        Dim prof = New Professor(turma.Fk_ProfessorDirectorTurma)

        Dim dtAlunos = (New InovarServices.EducacaoFormacaoAdultos.ReportService()).DaDadosReportEFA01(PkTurma, soMatriculados, _conclusao, _ordenaPorOrdem)
        Dim dtLogos = LogotiposHelper.GetDTLogos(turma.Financiamento)

        Using report As New EFA001_RelacaoDeTurma
            ''Enviar o nome da escola directamente.
            report.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            report.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)
            ' Chr(39) is a single quote, so a class ending in 2015 gives the formula text '2015',
            ' a string literal.
            report.DataDefinition.FormulaFields("AnoFim").Text = Chr(39) & turma.Fim.Year & Chr(39)
            report.DataDefinition.FormulaFields("AnoInicio").Text = Chr(39) & turma.Inicio.Year & Chr(39)
            ' Trim drops the trailing space when Designacao is empty, leaving just the name.
            report.SetFormula("Curso", Trim(turma.Nome & " " & turma.Designacao))
            report.SetFormula("DirectorTurma", prof.Nome)
            report.Database.Tables(0).SetDataSource(dtAlunos)
            report.Subreports(1).SetFormula("NomeMod", "EFA01")
            report.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            report.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            report.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim b() As Byte = Nothing
            ' The row holds six empty image columns and, in the seventh, ImagemFundoSocialEuropeu
            ' resized with a 300 argument. It is appended to whatever rows GetDTLogos returned
            ' before the table is bound to subreport 1.
            dtLogos.Rows.Add(b, b, b, b, b, b, InovarServices.Extensions.TryResizeImage(UserHelper.ImagemFundoSocialEuropeu, 300))
            report.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)

            ' _word picks a .doc download in Word format; otherwise the report goes out as PDF.
            If _word Then
                SendFile(report, "EFA01.doc", DownloadContentType.Word)
            Else
                SendFile(report, "EFA01.pdf", DownloadContentType.Pdf)
            End If

        End Using
    End Sub

    ''Altera a forma como a listagem é apresentada; acrescentando o número de ordem da turma como se pode ver no nome do relatório
    Private Sub ImprimeMapa01ComNumero(ByVal soMatriculados As Boolean)
        Dim PkTurma As Integer = ReportHelper.Reporting_FK_Turma

        Dim turma = New Turma(PkTurma)
        'Obter o nome do director de turma:
        Dim prof = New Professor(turma.Fk_ProfessorDirectorTurma)

        Dim dtAlunos = (New InovarServices.EducacaoFormacaoAdultos.ReportService()).DaDadosReportEFA01(PkTurma, soMatriculados, _conclusao, _ordenaPorOrdem)
        Dim dtLogos = LogotiposHelper.GetDTLogos(turma.Financiamento)

        Using report As New EFA001_RelacaoDeTurmaComNumeroOrdemTurma
            ''Enviar o nome da escola directamente.
            report.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            report.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)
            report.DataDefinition.FormulaFields("AnoFim").Text = Chr(39) & turma.Fim.Year & Chr(39)
            report.DataDefinition.FormulaFields("AnoInicio").Text = Chr(39) & turma.Inicio.Year & Chr(39)
            report.SetFormula("Curso", Trim(turma.Nome & " " & turma.Designacao))
            report.SetFormula("DirectorTurma", prof.Nome)
            report.Database.Tables(0).SetDataSource(dtAlunos)
            report.Subreports(1).SetFormula("NomeMod", "EFA01")
            report.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            report.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            report.Subreports(1).SetFormula("MostraLicenciamento", True)
            ' Unlike ImprimeMapa01, this clears the logo rows first, so subreport 1 gets only the
            ' row added below, and the image goes in without resizing.
            dtLogos.Rows.Clear()
            Dim b() As Byte = Nothing
            dtLogos.Rows.Add(b, b, b, b, b, b, UserHelper.ImagemFundoSocialEuropeu)
            report.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)
            If _word Then
                SendFile(report, "EFA01.doc", DownloadContentType.Word)
            Else
                SendFile(report, "EFA01.pdf", DownloadContentType.Pdf)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' The long report name is the tooltip text set on the button.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA01)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA01.Text
        End Get
    End Property

    ''' <summary>
    ''' send is not read; printing follows the same path as a click, including the class check and
    ''' the options dialog.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA01.PerformClick()
    End Sub

#End Region

End Class
