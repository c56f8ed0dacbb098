' Builds the EFA04 PDF report of attended hours for the class chosen in ReportHelper. The button
' click checks that a class is selected, then opens a JConfigEFA04 dialog and hands it ImprimeMapa
' as a callback. The dialog supplies a start date, an end date and the PRA flag. ImprimeMapa loads
' the class, the report rows, the discipline list and the logos, fills the report formulas and
' data sources, and sends the result as a download. The Help region lets a help screen list this
' report by name and trigger it through the same button.
Imports InovarMais.Core.Extensions
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions

Public Class EFA04
    Inherits UserControlBase
    Implements IAmReportButton
    'DADOS PARA O RELATÓRIO-------------------
    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
    Private Sub btEFA04_Click(sender As System.Object, e As EventArgs) Handles btEFA04.Click

        'VALIDACOES
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Exit Sub
        End If


        'PARA FACILITAR O PROGRAMADOR, VAMOS USAR UMA FORMA QUE PODE SER REAPROVEITADA NOS DEMAIS RELATÓRIOS
        Dim f As New JConfigEFA04
        ' No printing happens here; the report is produced only when the dialog calls ImprimeMapa
        ' back with its dates and flag.
        f.Populate(AddressOf ImprimeMapa)
        f.ShowDialog()

    End Sub

    Private Sub ImprimeMapa(ByVal inicio As Date, ByVal fim As Date, ByVal excluirPRA As Boolean)

        'INFO DA TURMA
        Dim fkTurma As Integer = ReportHelper.Reporting_FK_Turma_Sumarios
        Dim oT As New InovarDal.DALEducacaoFormacaoAdultos.Turma(fkTurma)

        'DADOS DO REPORT
        Dim dTDadosMapa As System.Data.DataTable = sReports.DaDadosReport04(fkTurma, inicio, fim, excluirPRA, False)
        Dim dTDisciplinasDaTurma As System.Data.DataTable = sReports.DaDisciplinasDaTurma(fkTurma)
        ' The logo set depends on the class's financing. The same table feeds the header subreport
        ' and, after a row is added, the footer.
        Dim dTLogos As DataTable = LogotiposHelper.GetDTLogos(oT.Financiamento)

        'IMPRIMIR
        Using r As New EFA004b_RelacaoHorasFrequentadasAlunos
            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dTLogos)
            r.SetFormula("Curso", oT.Designacao)

            'DATAS DE INICIO E FIM
            r.SetFormula("DataInicio", oT.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("DataFim", oT.Fim.To_ddmmyyyy_ZeroPadded)
            'DATAS DE INICIO E FIM

            'Popular nome da turma
            r.SetFormula("NomeTurma", oT.Nome)

            'ATENÇÃO! OS DADOS NÃO PODEM SER APENAS PARA AS DISCIPLINAS QUE ESTÃO NA TURMA!
            Dim i As Integer = 1

            ' Column 0 is compared as an id and column 1 is the name printed. Kept disciplines are
            ' numbered without gaps; for example, with ids 5, 13 and 7 and excluirPRA set, Disc1
            ' gets 5's name and Disc2 gets 7's name.
            For Each d As System.Data.DataRow In dTDisciplinasDaTurma.Rows
                'ISTO É PARA EXCLUIR A PRA
                If (CInt(d.Item(0)) = 13 OrElse CInt(d.Item(0)) = 14) AndAlso excluirPRA Then

                Else

                    r.SetFormula("Disc" & i, d.Item(1)) 'Disc1
                    i += 1
                End If
            Next

            ' The report has slots Disc1 to Disc8, and unused ones get the empty formula literal.
            ' If i is already past 8, this loop does not run.
            For C As Integer = i To 8
                r.SetFormula("Disc" & C, "''") 'esvaziar os restantes formulas
            Next

            'POPULAR O DATASET
            r.Database.Tables(0).SetDataSource(dTDadosMapa)

            'RODAPÉ
            r.Subreports(1).SetFormula("NomeMod", "EFA04")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim img As Byte() = Nothing
            ' The row holds six empty image columns and then the social fund image; values match
            ' the table's columns by position.
            dTLogos.Rows.Add(img, img, img, img, img, img, UserHelper.ImagemFundoSocialEuropeu)

            'EMPRESA
            r.Subreports(1).Database.Tables(0).SetDataSource(dTLogos)

            ' The call is inside the Using block, so the report is sent before it is disposed.
            SendFile(r, "EFA04.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
        End Using

    End Sub


#Region "Botão para apresentação no Help"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long name is whatever tooltip the button carries.
            Return Me.ToolTip1.GetToolTip(btEFA04)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btEFA04.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' The send argument is ignored. Replaying the click runs the same validation and dialog.
        Me.btEFA04.PerformClick()
    End Sub
#End Region

End Class
