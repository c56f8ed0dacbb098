' Prints the hours each student attended in the selected class over a date range chosen in a
' dialog. Print checks that a class is selected, then opens the dialog. When the dialog raises
' PassaDatas, RecebeDatas forwards the dates and minute count to ImprimeMapa. ImprimeMapa has
' EFA015e16 generate the data, then builds the header fields, five discipline column titles and
' the student rows, and publishes a PDF into _pdf. _pdf is therefore set only if the dialog raises
' PassaDatas.
Imports Telerik.Reporting
Imports InovarMais.Core.Shared.Enums
Imports ICSharpCode.SharpZipLib
Imports EducacaoFormacaoAdultos.Helper
Imports InovarMais.Core.Extensions
Imports Relatorios.EFA
Imports InovarMais.Core.Shared


Public Class EFA015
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


        NomeOriginalBotao = "EFA015"
        ButtonToolTip = "Relação de Horas Frequentadas Alunos"

        ButtonText = "EFA015"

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


        Dim _JEscolheIntervaloDeDatas As New JEscolheIntervaloDeDatas
        ' The handler is attached before the dialog is shown, so the chosen dates reach
        ' ImprimeMapa. Each click creates a new dialog instance with its own handler.
        AddHandler _JEscolheIntervaloDeDatas.PassaDatas, AddressOf RecebeDatas
        _JEscolheIntervaloDeDatas.ShowDialog()

    End Sub

    Private Sub RecebeDatas(inicio As Date, termo As Date, numMinutos As Integer)
        ' The class id is read again from ReportHelper when the event fires, not carried over from
        ' the check in Print.
        ImprimeMapa(ReportHelper.Reporting_FK_Turma_Sumarios, inicio, termo, numMinutos)
    End Sub

    Private Sub ImprimeMapa(ByVal fkTurma As Integer, inicio As Date, termo As Date, ByVal numMinutos As Integer)

        Dim e16 As New InovarServices.EducacaoFormacaoAdultos.EFA015e16

        ' Generate must run first, because curso, nomeTurma, lDisciplinas and ReportTable15 are
        ' all read from e16 after it.
        e16.Generate(fkTurma, inicio, termo, numMinutos)

        Dim dT As New InovarDal.DALEducacaoFormacaoAdultos.Turma(fkTurma)

        Dim constructor As Relatorios.EFA.EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos.Construtor =
                New Relatorios.EFA.EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos.Construtor() _
                    With _
                    {
                        .Curso = e16.curso,
                        .DataFim = termo.To_ddmmyyyy_ZeroPadded(),
                        .DataInicio = inicio.To_ddmmyyyy_ZeroPadded(),
                        .Empresa = "GALMELIO+AZ",
                        .EscolaLicenciada = UserHelper.EscolaNomeEscolaImpressao,
                        .NomeMod = "EFA15",
                        .NomeTurma = e16.nomeTurma
                    }
        Dim report As New Relatorios.EFA.EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos(constructor)

        Dim listCartao As List(Of EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos.Formula)

        listCartao = e16.ReportTable15().ToTypedList(Of EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos.Formula)()

        Dim Hash As New Dictionary(Of String, Object)()

        ' The table header always has exactly five discipline columns, Disc1 to Disc5. Slot i
        ' takes the abbreviation of lDisciplinas(i - 1), or "--" when there are fewer disciplines,
        ' and disciplines beyond the fifth get no header. For example, with 3 disciplines, Disc1
        ' to Disc3 get abbreviations and Disc4 and Disc5 get "--".
        Dim i As Integer = 1

        Do
            If e16.lDisciplinas.Count < i Then
                Hash("Disc{0}".FormatWith(i)) = ("--")

            Else
                Hash("Disc{0}".FormatWith(i)) = e16.lDisciplinas(i - 1).Abreviatura
            End If

            i += 1
        Loop While i <= 5


        Dim util As New InovarServices.GLOBAL_.UtilService

        Dim tstHeaders As New Relatorios.EFA.EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos.NomeDisciplina

        ' The dictionary values are applied to the header object, whose keys are "Disc" followed
        ' by the slot number from the loop above.
        util.SetValuesOfDictionaryTo(Hash, tstHeaders)

        report.SetCabecalhoDaTabela(tstHeaders)

        report.AddSource(listCartao)


        ' The content type and extension are fixed to PDF here, whatever the dialog offers.
        _pdf = Me.PublishWithFileName(report, _send, DownloadContentType.Pdf, ".pdf", "EFA15")

    End Sub

End Class
