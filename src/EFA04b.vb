' Builds a per-class attendance-hours report as a PDF. Print checks that a class is selected in
' ReportHelper, then opens a JConfigEFA04 dialog and hands it ImprimeMapa as the callback that
' receives a start date, an end date and an exclusion flag. ImprimeMapa loads student rows and
' subject names from the report service, fills header fields from the class record and publishes
' the report. The Print(send) overload sets _send and then runs the same path.
Imports MyButtonsReportsNEFORMATIVA
Imports MyButtonsReportsJT
Imports InovarMais.Reporting
Imports Relatorios.EFA.EFA004b
Imports InovarDestaques

Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Public Class EFA04b
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

#Region "atributos"
    ''' <summary>
    ''' Defaults to True and is only changed by Print(send), so a plain button click publishes with
    ''' whatever value the last Print(send) call left.
    ''' </summary>
    Private _send As Boolean = True
    Private _pdf As Byte()
    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0
    Dim _conclusao As Boolean
    Dim _word As Boolean
    Public Property _ordenaPorOrdem As Boolean
#End Region

#Region "Construtores"
    Public Sub New()
        MyBase.New()

        NomeOriginalBotao = "EFA04b"
        ButtonToolTip = "Relação de Horas Frequentadas Alunos"
        ButtonText = "EFA04b"

        ' A click runs the parameterless Print, which leaves _send untouched.
        SetActionToPrintClick(AddressOf Print)
    End Sub

#End Region

#Region "Events"
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        _send = send

        Print()
    End Sub
#End Region

#Region "Properties"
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

    Public ReadOnly Property PDF As Byte() Implements IAmReportButton.PDF
        Get
            Return _pdf
        End Get
    End Property
#End Region

    Private Sub Print()

        ' A value of zero means no class is selected, so the dialog is never shown.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Return
        End If


        Dim wSelecao As New JConfigEFA04

        wSelecao.Populate(AddressOf ImprimeMapa)
        wSelecao.ShowDialog()
    End Sub

    Private Sub ImprimeMapa(inicio As Date, fim As Date, excluirPRA As Boolean)
        Dim idTurma As Integer = ReportHelper.Reporting_FK_Turma_Sumarios
        Dim turma = New InovarDal.DALEducacaoFormacaoAdultos.Turma(idTurma)

        Dim tablePerson As DataTable = sReports.DaDadosReport04(idTurma, inicio, fim, excluirPRA)
        Dim tableDisciplinas As DataTable = sReports.DaDisciplinasDaTurma(idTurma)

        Dim builder = New Relatorios.EFA.EFA004b.Construtor
        builder.Curso = turma.Designacao
        builder.DataFim = turma.Fim.To_ddmmyyyy_ZeroPadded
        builder.DataInicio = turma.Inicio.To_ddmmyyyy_ZeroPadded
        builder.NomeMod = "EFA04b"
        builder.NomeTurma = turma.Nome

        Dim mr As New Relatorios.EFA.EFA004b(builder)
        Dim list = tablePerson.ToTypedList(Of Relatorios.EFA.EFA004b.Formula)

        Dim mydic = New Dictionary(Of String, Object)

        ' Counts only the subjects that are kept, so header keys stay contiguous. For example,
        ' subject ids 12, 13 and 15 with excluirPRA True give Disc1 and Disc2, not Disc1 and
        ' Disc3.
        Dim contador As Integer = 1
        For Each row As DataRow In tableDisciplinas.Rows
            ' Subjects whose first column is 13 or 14 are dropped only when excluirPRA is True,
            ' which is the same flag passed to DaDadosReport04.
            If (CInt(row(0)) = 13 OrElse CInt(row(0)) = 14) AndAlso excluirPRA = True Then
                'não contamos estas disciplinas
            Else
                mydic("Disc{0}".FormatWith(contador)) = row(1)
                contador += 1
            End If

        Next
        Dim bagging = New InovarServices.GLOBAL_.UtilService
        Dim nomeBuilder = New Relatorios.EFA.EFA004b.NomeDisciplina
        bagging.SetValuesOfDictionaryTo(mydic, nomeBuilder)
        mr.SetCabecalhoDaTabela(nomeBuilder)
        mr.AddSource(list)

        ' Each run overwrites _pdf, and the PDF property returns that value.
        _pdf = PublishWithFileName(mr, _send, InovarMais.Core.Shared.DownloadContentType.PDF, ".pdf", "EFA04b")


    End Sub

End Class
