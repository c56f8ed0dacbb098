Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web.UserControlBase
Imports InovarMais.Core.Web.Extensions
Imports InovarMais.Core.Shared
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarDal
Imports InovarDal.DALMISI
Imports Telerik.Reporting.Interfaces
Imports System.Data
Imports InovarDal.DALEducacaoFormacaoAdultos
Public Class EFA02
    Implements IAmReportButton

#Region "Controlo de Menu"

#End Region

    ''' <summary>
    ''' The configuration is read on every click. Its flag decides which selection is required and
    ''' which pair of print handlers the dialog gets. A missing selection shows a warning and
    ''' returns before any dialog opens.
    ''' </summary>
    Private Sub btEFA02_Click(sender As Object, e As EventArgs) Handles btEFA02.Click
        Dim scfg = New SumarioService().DaDadosConfiguracoes()
        If scfg.SumariosPorArea Then
            'validações
            If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
                MyMsg.W("Tem que selecionar uma turma!")
                Return
            End If
            If ReportHelper.Reporting_DisciplinaTurma_Sumario Is Nothing Then
                MyMsg.W("Tem que selecionar uma área!")
                Return
            End If
            'Pre-conditions ok, mostrar nome e opções
            Dim jc = New JConfigEFA02
            ' The handlers read ReportHelper again when the dialog raises its event, so they use
            ' the selection current at that moment.
            AddHandler jc.Todos, AddressOf PrintAllDisc
            AddHandler jc.SoDoProfessor, AddressOf PrintDoProfDisc
            jc.ShowDialog()
        Else
            'validações
            If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
                MyMsg.W("Tem que selecionar uma turma!")
                Return
            End If
            If ReportHelper.Reporting_ModuloTurma_Sumario Is Nothing Then
                MyMsg.W("Tem que selecionar um modulo!")
                Return
            End If
            'Pre-conditions ok, mostrar nome e opções
            Dim jc = New JConfigEFA02
            AddHandler jc.Todos, AddressOf PrintAll
            AddHandler jc.SoDoProfessor, AddressOf PrintDoProf
            jc.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Leaves idProf at its default of 0, while PrintDoProf passes the logged-in professor's key.
    ''' </summary>
    Private Sub PrintAll()
        ImprimeMapa02(ReportHelper.Reporting_ModuloTurma_Sumario, ReportHelper.Reporting_FK_Turma_Sumarios)
    End Sub

    Private Sub PrintDoProf()
        ImprimeMapa02(ReportHelper.Reporting_ModuloTurma_Sumario, ReportHelper.Reporting_FK_Turma_Sumarios, UserHelper.UtilizadorProgramaPKProfessor)
    End Sub
    Private Sub PrintAllDisc()
        ImprimeMapa02Disciplina(ReportHelper.Reporting_DisciplinaTurma_Sumario, ReportHelper.Reporting_FK_Turma_Sumarios)
    End Sub

    Private Sub PrintDoProfDisc()
        ImprimeMapa02Disciplina(ReportHelper.Reporting_DisciplinaTurma_Sumario, ReportHelper.Reporting_FK_Turma_Sumarios, UserHelper.UtilizadorProgramaPKProfessor)
    End Sub

    ''' <summary>
    ''' Turma, module and discipline are all loaded first. The discipline and module names are used
    ''' only when Tipo is "Escolar".
    ''' </summary>
    Private Sub ImprimeMapa02(ByVal Modulo As InovarServices.DALDTOs.DTOModulosPorTurma, ByVal idTurma As Integer, Optional ByVal idProf As Integer = 0)
        Dim oTurma As New DALEducacaoFormacaoAdultos.Turma(idTurma)

        Dim oModulo As New DALEducacaoFormacaoAdultos.Modulo(Modulo.Fk_Modulo)
        Dim oDisciplina As New DALEducacaoFormacaoAdultos.Disciplina(oModulo.Fk_Disciplina)
        Dim disciplinaStr As String = ""

        Dim dt As DataTable
        ' Any Tipo other than "Escolar" loads professional data and labels the report from the
        ' Cursos_Ufcd record. For a discipline "Matemática" with module "M1", the Escolar label is
        ' 'Matemática/M1', with the single quotes included in the formula text.
        If Modulo.Tipo = "Escolar" Then
            dt = New ReportService().DaDadosEscolares(Modulo.Pk_ModuloTurma, idProf)
            disciplinaStr = "'" & oDisciplina.Designacao & "/" & oModulo.Designacao & "'"
        Else
            Dim oMod As New Cursos_Ufcd(Modulo.Fk_Modulo)
            disciplinaStr = "'Formação Tecnológica/" & oMod.Ufcd & "'"
            dt = New ReportService().DaDadosProfissionais(Modulo.Pk_ModuloTurma, idProf)
        End If
        ' The logo table depends on the turma's Financiamento and feeds both subreports.
        Dim dl = LogotiposHelper.GetDTLogos(oTurma.Financiamento)

        Using rpt As New EFA002_RegistoSumariosPorDisciplina
            rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(0).Database.Tables(0).SetDataSource(dl)

            ' Prints "start/end" when the turma spans two calendar years, and only the end year
            ' otherwise.
            rpt.SetFormula("AnoLectivo", If(oTurma.Fim.Year <> oTurma.Inicio.Year, oTurma.Inicio.Year & "/" & oTurma.Fim.Year, CStr(oTurma.Fim.Year)))
            rpt.SetFormula("Escola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.SetFormula("Disc1", disciplinaStr)
            ' Trim drops the stray space when Nome or Designacao is empty.
            rpt.SetFormula("NomeTurma", Trim(oTurma.Nome & " " & oTurma.Designacao))


            rpt.Database.Tables(0).SetDataSource(dt)
            rpt.Subreports(1).SetFormula("NomeMod", "EFA02")

            rpt.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            rpt.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(1).SetFormula("MostraLicenciamento", True)

            ' Adds a row with six Nothing byte arrays and the ImagemFundoSocialEuropeu image as
            ' the seventh value, so the logo table needs at least seven columns. This happens
            ' after subreport 0 is bound and before subreport 1 is bound.
            Dim noInfo As Byte() = Nothing
            dl.Rows.Add(noInfo, noInfo, noInfo, noInfo, noInfo, noInfo, UserHelper.ImagemFundoSocialEuropeu)
            rpt.Subreports(1).Database.Tables(0).SetDataSource(dl)

            ' Sending inside the Using block means the report is disposed only after the PDF has
            ' been produced.
            SendFile(rpt, "EFA02.pdf", DownloadContentType.Pdf)
        End Using
    End Sub

    ''' <summary>
    ''' A Pk_Disciplina of -1 selects professional data for the whole turma with the fixed label
    ''' "Formação Tecnológica". Any other value loads that discipline's school data. Unlike
    ''' ImprimeMapa02, this label has no surrounding quotes.
    ''' </summary>
    Private Sub ImprimeMapa02Disciplina(ByVal disciplina As InovarServices.DALDTOs.DTODisciplinasEFA, ByVal idTurma As Integer, Optional ByVal idProf As Integer = 0)
        Dim oTurma As New DALEducacaoFormacaoAdultos.Turma(idTurma)
        Dim DTRelatorioFinal As DataTable
        Dim disciplinaStr As String = ""
        If disciplina.Pk_Disciplina <> -1 Then
            Dim oDisciplina As New DALEducacaoFormacaoAdultos.Disciplina(disciplina.Pk_Disciplina)
            DTRelatorioFinal = New ReportService().DaDadosEscolaresPorDisciplina(disciplina.Pk_Disciplina, idTurma, idProf)
            disciplinaStr = oDisciplina.Designacao
        Else
            disciplinaStr = "Formação Tecnológica"
            DTRelatorioFinal = New ReportService().DaDadosProfissionaisPorDisciplina(idTurma, idProf)
        End If
        Dim dl = LogotiposHelper.GetDTLogos(oTurma.Financiamento)

        Using rpt = New EFA002_RegistoSumariosPorDisciplina
            rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(0).Database.Tables(0).SetDataSource(dl)

            rpt.SetFormula("AnoLectivo", If(oTurma.Fim.Year <> oTurma.Inicio.Year, oTurma.Inicio.Year & "/" & oTurma.Fim.Year, CStr(oTurma.Fim.Year)))
            rpt.SetFormula("Escola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.SetFormula("Disc1", disciplinaStr)

            rpt.SetFormula("NomeTurma", Trim(oTurma.Nome & " " & oTurma.Designacao))


            rpt.Database.Tables(0).SetDataSource(DTRelatorioFinal)
            rpt.Subreports(1).SetFormula("NomeMod", "EFA02")

            rpt.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
            rpt.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(1).SetFormula("MostraLicenciamento", True)

            Dim noInfo As Byte() = Nothing

            ' Same extra image row as in ImprimeMapa02, added before subreport 1 is bound.
            dl.Rows.Add(noInfo, noInfo, noInfo, noInfo, noInfo, noInfo, UserHelper.ImagemFundoSocialEuropeu)

            rpt.Subreports(1).Database.Tables(0).SetDataSource(dl)
            SendFile(rpt, "EFA02.pdf", DownloadContentType.Pdf)
        End Using
    End Sub

    ''' <summary>
    ''' The long report name is whatever tooltip is set on the button.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.btEFA02)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btEFA02.Text
        End Get
    End Property

    ''' <summary>
    ''' PerformClick routes through the click handler, so printing from the interface repeats the
    ''' validation and shows the dialog.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        Me.btEFA02.PerformClick()
    End Sub
End Class
