' Prints the relation of the turma in ReportHelper.Reporting_FK_Turma as EFA08.pdf, in one of two
' layouts. The click checks that a turma is selected and asks a yes/no question. Yes runs
' ImprimeMapa08ComComNumero and no runs ImprimeMapa08. Both load the turma, its director teacher,
' the EFA08 rows and the logos, then fill the same formulas and subreports; only the report class
' differs. Print reuses the click path.
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Extensions

Public Class EFA08
    Implements IAmReportButton

    Private Sub btEFA01_Click(sender As System.Object, e As System.EventArgs) Handles btEFA08.Click
        ' This checks Reporting_FK_Turma, unlike the Reporting_FK_Turma_Sumarios key used by EFA06
        ' and EFA07. Zero means nothing is selected.
        If ReportHelper.Reporting_FK_Turma = 0 Then MyMsg.W("Tem que selecionar uma turma!") : Exit Sub
        ' The question asks whether to print the order within the turma. Yes picks the numbered
        ' layout and no picks the plain one.
        MyMsg.YN("Deseja imprimir a ordem na turma?", AddressOf ImprimeMapa08ComComNumero, AddressOf ImprimeMapa08)
    End Sub


    Private Sub ImprimeMapa08()
        ' The key is read once, so the turma lookup and the data query use the same value.
        Dim FK_Turma As Integer = ReportHelper.Reporting_FK_Turma
        Dim t As New InovarDal.DALEducacaoFormacaoAdultos.Turma(FK_Turma)
        ' The director is loaded from the turma's Fk_ProfessorDirectorTurma only to supply the
        ' DirectorTurma formula.
        Dim p As New InovarDal.DALIDENT.Professor(t.Fk_ProfessorDirectorTurma)
        ' The user's alphabetical-ordering and numbering settings go straight to the query, so
        ' both layouts get identically built rows.
        Dim dt As DataTable = (New InovarServices.EducacaoFormacaoAdultos.ReportService).DaDadosReportEFA08(FK_Turma, UserHelper.UsaOrdenacaoAlfabetica, UserHelper.UsaNumeracao)
        Dim dtLogos As DataTable = LogotiposHelper.GetDTLogos(t.Financiamento)
        Using r As New EFA008_RelacaoDeTurma2

            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)

            r.SetFormula("AnoFim", t.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("AnoInicio", t.Inicio.To_ddmmyyyy_ZeroPadded)
            ' Nome and Designacao are joined with a space and trimmed. Nome "10A" with an empty
            ' Designacao gives "10A", and an empty Nome with "Cozinha" gives "Cozinha".
            r.SetFormula("Curso", Trim(t.Nome & " " & t.Designacao))
            r.SetFormula("DirectorTurma", p.Nome)

            r.Database.Tables(0).SetDataSource(dt)


            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''
            r.Subreports(1).SetFormula("NomeMod", "EFA08")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim bytearraynull As Byte() = Nothing
            ' Six empty image columns come first, then UserHelper.ImagemFundoSocialEuropeu in the
            ' seventh. Rows.Add throws if dtLogos has fewer than seven columns.
            dtLogos.Rows.Add(bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, UserHelper.ImagemFundoSocialEuropeu)

            r.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)
            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''

            SendFile(r, "EFA08.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using
    End Sub
    ''' <summary>
    ''' Same steps as ImprimeMapa08 but with EFA008_RelacaoDeTurma2ComNumeroOrdemTurma, reached when
    ''' the user answers yes. The output is also named EFA08.pdf, so changes to shared steps must be
    ''' made in both methods.
    ''' </summary>
    Private Sub ImprimeMapa08ComComNumero()
        Dim FK_Turma As Integer = ReportHelper.Reporting_FK_Turma
        Dim t As New InovarDal.DALEducacaoFormacaoAdultos.Turma(FK_Turma)
        Dim p As New InovarDal.DALIDENT.Professor(t.Fk_ProfessorDirectorTurma)
        Dim dt As DataTable = (New InovarServices.EducacaoFormacaoAdultos.ReportService).DaDadosReportEFA08(FK_Turma, UserHelper.UsaOrdenacaoAlfabetica, UserHelper.UsaNumeracao)
        Dim dtLogos As DataTable = LogotiposHelper.GetDTLogos(t.Financiamento)
        ' Only this class differs from the plain layout; the formulas and data sources set below
        ' are the same.
        Using r As New EFA008_RelacaoDeTurma2ComNumeroOrdemTurma

            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)

            r.SetFormula("AnoFim", t.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("AnoInicio", t.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("Curso", Trim(t.Nome & " " & t.Designacao))
            r.SetFormula("DirectorTurma", p.Nome)

            r.Database.Tables(0).SetDataSource(dt)


            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''
            r.Subreports(1).SetFormula("NomeMod", "EFA08")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)
            Dim bytearraynull As Byte() = Nothing
            ' The licensing row is built the same way as in the plain layout.
            dtLogos.Rows.Add(bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, bytearraynull, UserHelper.ImagemFundoSocialEuropeu)

            r.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)
            ''''''''''''''''''''''LICENCIAMENTO SUBREPORT[1]''''''''''''''

            SendFile(r, "EFA08.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Using
    End Sub

    ''' <summary>
    ''' The tooltip gives the long name and the caption gives the short one, both read live from
    ''' btEFA08.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA08)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA08.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' PerformClick sends Print through the selection check and the layout question, so the
        ' user is still asked which layout to use.
        btEFA08.PerformClick()
    End Sub
End Class
