' Builds the EFA05 monthly attendance map for the chosen class in one of two layouts. The button
' click checks the class, opens J_EscolheMesParaImpressao and subscribes ImprimeMapa to its
' MesEscolhido event. The year and month are read from ReportHelper, not from the event, so they
' must be set there before the event fires. ImprimeMapa either prints the standard layout or hands
' off to ImprimeMapaDiasReceber. That method differs only in its report class and in passing True
' as the third argument of DaDadosReport05. Both paths list the month's weekdays, fill up to 23
' day columns plus header and footer formulas, and send a PDF.
Imports InovarMais.Core.Extensions
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions

Public Class EFA05
    Inherits UserControlBase
    Implements IAmReportButton
    'DADOS PARA O RELATÓRIO-------------------
    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
    Private Sub btEFA05_Click(sender As Object, e As EventArgs) Handles btEFA05.Click
        ' This is the same class check as EFA04. Nothing opens without a class.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma antes de tentar imprimir o documento.")
            Exit Sub
        End If
        Dim jUI As New J_EscolheMesParaImpressao
        jUI.PopulateForm()
        ' A new dialog is created on each click, so the handler is attached once per dialog.
        AddHandler jUI.MesEscolhido, AddressOf ImprimeMapa
        jUI.ShowDialog()

    End Sub


    Private Sub ImprimeMapa(diasReceber As Boolean, excluirPRA As Boolean)
        ' Because Exit Sub sits on the same line, the code below runs only for the standard
        ' layout.
        If diasReceber Then ImprimeMapaDiasReceber(excluirPRA) : Exit Sub

        Dim Ano As Integer = ReportHelper.Reporting_Ano_Escolhido_Para_Impressao
        Dim Mes As Integer = ReportHelper.Reporting_Mes_Escolhido_Para_Impressao

        'CRIAR UMA LISTA PARA FACILITAR O ACESSO AOS DIAS DO MÊS
        Dim l As New List(Of Date)

        ' Only Saturdays and Sundays are skipped. A 30-day month starting on Monday yields 22
        ' days; a 31-day month starting on Monday yields 23, which is the most possible, so
        ' Take(23) drops none.
        For i = 1 To Date.DaysInMonth(Ano, Mes)
            Dim d2 As New Date(Ano, Mes, i)
            If d2.DayOfWeek = DayOfWeek.Saturday Or d2.DayOfWeek = DayOfWeek.Sunday Then Continue For
            l.Add(d2)
        Next


        'DADOS DO REPORT
        Dim dT As System.Data.DataTable = sReports.DaDadosReport05(ReportHelper.Reporting_FK_Turma_Sumarios, l.Take(23).ToList, False, excluirPRA, False)
        'INFO DA TURMA
        Dim oT As New InovarDal.DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        Dim dTLogos As DataTable = LogotiposHelper.GetDTLogos(oT.Financiamento)

        'IMPRIMIR
        Using r As New EFA005_RelacaoHorasFrequentadasAlunos

            ''''--------------parte 1 EFA_4------------------------
            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dTLogos)
            r.SetFormula("Curso", oT.Designacao)
            r.SetFormula("DataInicio", oT.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("DataFim", oT.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("NomeTurma", oT.Nome)


            ''''--------------parte 2 EFA_4------------------------
            'MES
            r.SetFormula("Ano", Ano.ToString)
            ' The month name comes from UtilService, while the year is printed as a plain number.
            r.SetFormula("Mes", (New InovarServices.GLOBAL_.UtilService).DaNomeMes(ReportHelper.Reporting_Mes_Escolhido_Para_Impressao, False))
            'DIAS'
            For Indice As Integer = 1 To 23
                Dim diaMes As String = ""
                ' Indice counts from 1 and the list from 0.
                If Indice <= l.Count Then diaMes = l(Indice - 1).Day.ToString
                r.SetFormula("Dia" & Indice, diaMes)
            Next

            'POPULAR O DATASET
            r.Database.Tables(0).SetDataSource(dT)

            'RODAPÉ
            r.Subreports(1).SetFormula("NomeMod", "EFA05")
            ' The footer is filled the same way as in EFA04. Both layouts download under the same
            ' file name.
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)

            'EMPRESA
            r.Subreports(1).Database.Tables(0).SetDataSource(dTLogos)

            SendFile(r, "EFA05.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
        End Using
    End Sub

    ''' <summary>
    ''' This repeats ImprimeMapa step for step, so a change to one layout usually has to be made in
    ''' the other as well.
    ''' </summary>
    Private Sub ImprimeMapaDiasReceber(excluirPRA As Boolean)
        Dim Ano As Integer = ReportHelper.Reporting_Ano_Escolhido_Para_Impressao
        Dim Mes As Integer = ReportHelper.Reporting_Mes_Escolhido_Para_Impressao

        'CRIAR UMA LISTA PARA FACILITAR O ACESSO AOS DIAS DO MÊS
        Dim l As New List(Of Date)

        For i = 1 To Date.DaysInMonth(Ano, Mes)
            Dim d2 As New Date(Ano, Mes, i)
            If d2.DayOfWeek = DayOfWeek.Saturday Or d2.DayOfWeek = DayOfWeek.Sunday Then Continue For
            l.Add(d2)
        Next


        'DADOS DO REPORT
        Dim dT As System.Data.DataTable = sReports.DaDadosReport05(ReportHelper.Reporting_FK_Turma_Sumarios, l.Take(23).ToList, True, excluirPRA, False)
        'INFO DA TURMA
        Dim oT As New InovarDal.DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        Dim dTLogos As DataTable = LogotiposHelper.GetDTLogos(oT.Financiamento)

        'IMPRIMIR
        Using r As New EFA005_RelacaoHorasFrequentadasAlunosDiasReceber


            ''''--------------parte 1 EFA_4------------------------
            r.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(0).Database.Tables(0).SetDataSource(dTLogos)
            r.SetFormula("Curso", oT.Designacao)
            r.SetFormula("DataInicio", oT.Inicio.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("DataFim", oT.Fim.To_ddmmyyyy_ZeroPadded)
            r.SetFormula("NomeTurma", oT.Nome)


            ''''--------------parte 2 EFA_4------------------------
            'MES
            r.SetFormula("Ano", Ano.ToString)
            r.SetFormula("Mes", (New InovarServices.GLOBAL_.UtilService).DaNomeMes(ReportHelper.Reporting_Mes_Escolhido_Para_Impressao, False))
            'DIAS'
            For Indice As Integer = 1 To 23
                Dim diaMes As String = ""
                If Indice <= l.Count Then diaMes = l(Indice - 1).Day.ToString
                r.SetFormula("Dia" & Indice, diaMes)
            Next

            'POPULAR O DATASET
            r.Database.Tables(0).SetDataSource(dT)

            'RODAPÉ
            r.Subreports(1).SetFormula("NomeMod", "EFA05")
            r.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            r.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            r.Subreports(1).SetFormula("MostraLicenciamento", True)

            'EMPRESA
            r.Subreports(1).Database.Tables(0).SetDataSource(dTLogos)

            ' This download uses the same file name as the standard layout.
            SendFile(r, "EFA05.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
        End Using
    End Sub


#Region "Botão para apresentação no Help"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long name is the button's tooltip.
            Return Me.ToolTip1.GetToolTip(btEFA05)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btEFA05.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' The send argument is ignored. The replayed click still needs a class and a month chosen
        ' in the dialog.
        Me.btEFA05.PerformClick()
    End Sub
#End Region

End Class
