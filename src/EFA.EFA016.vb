' Prints an absence map by module for one discipline of the selected class, over a chosen date
' range, as PDF or Excel. Print checks the selection, fills the dialog with the class id and waits
' for PassaDatas, which RecebeDatas forwards to ImprimeMapa. ImprimeMapa splits the discipline's
' modules into pages of eleven. For each page it builds a report with module-code headers and rows
' from ReportTable16 and queues it with AddPage. After the loop, a single publish stores the
' result in _pdf.
Imports Telerik.Reporting
Imports InovarMais.Core.Shared.Enums
Imports ICSharpCode.SharpZipLib
Imports EducacaoFormacaoAdultos.Helper
Imports InovarMais.Core.Extensions
Imports Relatorios.EFA
Imports InovarMais.Core.Shared

Public Class EFA016
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton


#Region "Private Variables"

    ''' <summary>
    ''' Defaults to True for plain clicks; Print(send) replaces it for later publishes.
    ''' </summary>
    Private _send As Boolean = True
    Private _pdf() As Byte

    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
#End Region


    Private _IDAluno As Integer = 0

    Private _IDTurma As Integer = 0


    Private _conclusao As Boolean
    Private _word As Boolean


    Public Sub New()


        NomeOriginalBotao = "EFA016"
        ButtonToolTip = "Relação de Horas Frequentadas Alunos"

        ButtonText = "EFA016"

        SetActionToPrintClick(AddressOf Print)

    End Sub


    Public Sub Print(ByVal send As Boolean) Implements IAmReportButton.Print

        _send = send
        Print()
    End Sub


    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ButtonToolTip
        End Get
    End Property


    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return ButtonText
        End Get
    End Property

    Public ReadOnly Property PDF() As Byte() Implements IAmReportButton.PDF
        Get
            Return (_pdf)
        End Get
    End Property


    Public Property _ordenaPorOrdem As Boolean

    Private Sub Print()

        ' Zero means no class is selected, so the user is warned and no dialog is opened.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Exit Sub
        End If


        Dim _JEscolheIntervaloDeDatasEDisciplina As New JEscolheIntervaloDeDatasEDisciplina
        ' The dialog receives the selected class before it is shown. Besides the dates, it returns
        ' the chosen discipline name and output type.
        _JEscolheIntervaloDeDatasEDisciplina.Populate(ReportHelper.Reporting_FK_Turma_Sumarios)
        AddHandler _JEscolheIntervaloDeDatasEDisciplina.PassaDatas, AddressOf RecebeDatas
        _JEscolheIntervaloDeDatasEDisciplina.ShowDialog()

    End Sub

    Private Sub RecebeDatas(inicio As Date, termo As Date, numMinutos As Integer, disc As String, tipo As DownloadContentType)
        ImprimeMapa(ReportHelper.Reporting_FK_Turma_Sumarios, inicio, termo, numMinutos, disc, tipo)
    End Sub

    Private Sub ImprimeMapa(ByVal fkTurma As Integer, inicio As Date, termo As Date, ByVal numMinutos As Integer, nomeD As String, tipo As DownloadContentType)

        Dim e16 As New InovarServices.EducacaoFormacaoAdultos.EFA015e16

        e16.Generate(fkTurma, inicio, termo, numMinutos)

        Dim dT As New InovarDal.DALEducacaoFormacaoAdultos.Turma(fkTurma)

        ' First throws if no discipline's nome matches nomeD exactly. The matched discipline's
        ' module count decides how many pages are built.
        Dim ultimoModulo As Integer = e16.lDisciplinas.First(Function(x) x.nome = nomeD).modulos.Count

        ' The division is floating-point, so the result is rounded up. For example, 23 modules
        ' gives 23 / 11 = 2.09, which becomes 3 pages. With 0 modules the loop below never runs
        ' and only the publish step executes.
        Dim numModulosArray As Double = Math.Ceiling(ultimoModulo / 11)

        ' Page r covers the zero-based module indexes (r - 1) * 11 through (r - 1) * 11 + 10.
        For r As Double = 1 To numModulosArray
            Dim constructor As Relatorios.EFA.EFA016_MapaFaltasModulos.Construtor =
                New Relatorios.EFA.EFA016_MapaFaltasModulos.Construtor() _
                    With _
                    {
                        .Curso = "",
                        .DataDeXaY = "",
                        .DataFim = e16.sTermo,
                        .DataInicio = e16.sInicio,
                        .Empresa = "GALMELIO+AZ",
                        .EscolaLicenciada = UserHelper.EscolaNomeEscolaImpressao,
                        .NomeMod = "EFA16",
                        .NomeTurma = e16.nomeTurma
                    }
            Dim report As New Relatorios.EFA.EFA016_MapaFaltasModulos(constructor)

            Dim Hash As New Dictionary(Of String, Object)()

            Dim i As Integer = 1


            Do
                ' Slot i on page r shows the module at index (i - 1) + (r - 1) * 11, or "--" past
                ' the end of the list. For example, with 23 modules, page 3 slot 1 is index 22,
                ' the last module, and slots 2 to 11 show "--".
                If e16.lDisciplinas.First(Function(x) x.nome = nomeD).modulos.Count < ((i - 1) + ((r - 1) * 11) + 1) Then
                    Hash("Disc{0}".FormatWith(i)) = ("--")

                Else
                    Hash("Disc{0}".FormatWith(i)) = e16.lDisciplinas.First(Function(x) x.nome = nomeD).modulos(((i - 1) + ((r - 1) * 11))).codigo
                End If

                i += 1
            Loop While i <= 11

            ' Skip and Take pick the same modules as the header slots, so each page's rows line up
            ' with its column codes.
            Dim modulos As IEnumerable(Of InovarServices.EducacaoFormacaoAdultos.EFA015e16.Modulo) = e16.lDisciplinas.First(Function(x) x.nome = nomeD).modulos.Skip(((r - 1) * 11)).Take(11)

            Dim util As New InovarServices.GLOBAL_.UtilService

            Dim tstHeaders As New Relatorios.EFA.EFA016_MapaFaltasModulos.NomeDisciplina

            Dim listTablePart16 As List(Of Relatorios.EFA.EFA016_MapaFaltasModulos.Formula) = e16.ReportTable16(nomeD, modulos.ToList()).ToTypedList(Of Relatorios.EFA.EFA016_MapaFaltasModulos.Formula)()

            util.SetValuesOfDictionaryTo(Hash, tstHeaders)

            report.SetCabecalhoDaTabela(tstHeaders)

            report.AddSource(listTablePart16)

            ' Any type other than Pdf is treated as Excel.
            If tipo = DownloadContentType.Pdf Then
                AddPage(report, DownloadContentType.Pdf)
            Else
                AddPage(report, DownloadContentType.Excel)
            End If


        Next


        ' This overload takes no report and publishes the pages queued by AddPage. _pdf holds the
        ' bytes even when the output is Excel.
        If tipo = DownloadContentType.Pdf Then
            _pdf = Me.PublishWithFileName(_send, DownloadContentType.Pdf, ".pdf", "EFA16")
        Else
            _pdf = Me.PublishWithFileName(_send, DownloadContentType.Excel, ".xls", "EFA16")
        End If

    End Sub

End Class
