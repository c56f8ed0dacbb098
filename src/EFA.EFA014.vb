' Builds a student-card report for the class currently selected in ReportHelper and publishes it
' as a PDF. A button click runs the parameterless Print, while callers using IAmReportButton call
' Print(send) instead: it stores the send flag and then runs the same path. That path passes the
' class id to PreencheReport, which loads the card rows, fills the report and keeps the published
' bytes in _pdf for the PDF property. CarregaLogotiposRelatorios separately assembles a one-row
' table of logo images from the school's image settings.
Imports Telerik.Reporting
Imports InovarMais.Core.Shared.Enums
Imports ICSharpCode.SharpZipLib
Imports EducacaoFormacaoAdultos.Helper
Imports InovarMais.Core.Extensions
Imports Relatorios.EFA
Imports InovarMais.Core.Shared


Public Class EFA014


    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton


#Region "Private Variables"

    ''' <summary>
    ''' Starts as True, so a plain click publishes with send on. Print(send) overwrites it, and that
    ''' value stays in place for any later click on the same instance.
    ''' </summary>
    Private _send As Boolean = True
    ''' <summary>
    ''' Holds the bytes returned by the last publish and is Nothing until one has happened.
    ''' </summary>
    Private _pdf() As Byte

    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
#End Region








    Private _IDAluno As Integer = 0

    Private _IDTurma As Integer = 0


    Private _conclusao As Boolean
    Private _word As Boolean


    Public Sub New()

        NomeOriginalBotao = "EFA014"
        ButtonToolTip = "Cartões de estudante"

        ButtonText = "EFA014"

        ' The click action is the private parameterless Print, so a click uses whatever _send
        ' currently holds.
        SetActionToPrintClick(AddressOf Print)

    End Sub


    Public Sub Print(ByVal send As Boolean) Implements IAmReportButton.Print

        ' The flag must be stored before the shared print path runs, because PreencheReport reads
        ' _send when it publishes.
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


        ' The class id is read from shared ReportHelper state at call time rather than passed in
        ' by the caller.
        PreencheReport(ReportHelper.Reporting_FK_Turma)


    End Sub

    Private Sub PreencheReport(idTurma As Integer)

        Dim DTurma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(idTurma)

        Dim dtCartaoEstudante As DataTable

        dtCartaoEstudante = New InovarServices.EducacaoFormacaoAdultos.EFAService().cartaoEstudante(idTurma)

        Dim report As New Relatorios.EFA.EFA022

        ' Each row of the service's DataTable becomes one EFA022.Formula item, and that list is
        ' the report's data source.
        Dim listCartao As List(Of EFA022.Formula) = dtCartaoEstudante.ToTypedList(Of EFA022.Formula)()

        report.AddSource(listCartao)

        ' The return value is stored in _pdf, so the PDF property reflects the most recent print.
        _pdf = PublishWithFileName(report, _send, DownloadContentType.Pdf, ".pdf", "cartao_estudante")


        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Returns a table with eight byte-array columns and exactly one row. The school logo goes to
    ''' the centre by default and moves left or right when its position is "E" or "D". The ministry
    ''' logo then overwrites the left, centre or right slot that its own position names. For
    ''' example, if the school position is "E" and the ministry position is also "E",
    ''' LogoEscolaEsquerda keeps the school logo while LogoEsquerda ends up with the ministry logo.
    ''' Any flag that is off leaves its slots as Nothing.
    ''' </summary>
    Private Function CarregaLogotiposRelatorios() As DataTable
        Dim helperLogo = New InovarServices.EnsinoBasico.ImagensService().DaLogotiposRelatoriosByte(1)
        Dim dtLogotipos As New DataTable

        dtLogotipos.Columns.Add("SecretariaRegional", GetType(Byte()))
        dtLogotipos.Columns.Add("EscolaDireita", GetType(Byte()))
        dtLogotipos.Columns.Add("EscolaEsquerda", GetType(Byte()))
        dtLogotipos.Columns.Add("EscolaCentro", GetType(Byte()))
        dtLogotipos.Columns.Add("Rodape", GetType(Byte()))
        dtLogotipos.Columns.Add("Esquerda", GetType(Byte()))
        dtLogotipos.Columns.Add("Centro", GetType(Byte()))
        dtLogotipos.Columns.Add("Direita", GetType(Byte()))
        dtLogotipos.AcceptChanges()

        Dim LogoEscolaDireita As Byte() = Nothing
        Dim LogoEscolaEsquerda As Byte() = Nothing
        Dim LogoEscolaCentro As Byte() = Nothing
        Dim LogoEsquerda As Byte() = Nothing
        Dim LogoDireita As Byte() = Nothing
        Dim LogoCentro As Byte() = Nothing
        Dim FundoSocialEuropeu As Byte() = Nothing
        Dim LogoME As Byte() = Nothing

        If (helperLogo.LogotipoEscolaNaImpressao = True) Then

            LogoEscolaCentro = helperLogo.Logotipo_Escola
            LogoCentro = helperLogo.Logotipo_Escola
            If (helperLogo.LogotipoEscola_Posicao = "E") Then
                LogoEscolaEsquerda = helperLogo.Logotipo_Escola
                LogoEsquerda = helperLogo.Logotipo_Escola
                LogoEscolaCentro = Nothing
                LogoCentro = Nothing
            ElseIf (helperLogo.LogotipoEscola_Posicao = "D") Then
                LogoEscolaDireita = helperLogo.Logotipo_Escola
                LogoDireita = helperLogo.Logotipo_Escola
                LogoEscolaCentro = Nothing
                LogoCentro = Nothing
            End If

        End If

        ' This runs after the school block, so when both logos target the same
        ' Esquerda/Centro/Direita slot, the ministry logo wins. The Escola* variables are not
        ' affected.
        If (helperLogo.LogotipoMinisterioNaImpressao) Then
            LogoME = helperLogo.Logotipo_ME
            If (helperLogo.Logotipo_ME_Posicao = "E") Then
                LogoEsquerda = helperLogo.Logotipo_ME
            ElseIf (helperLogo.Logotipo_ME_Posicao = "C") Then
                LogoCentro = helperLogo.Logotipo_ME
            ElseIf (helperLogo.Logotipo_ME_Posicao = "D") Then
                LogoDireita = helperLogo.Logotipo_ME
            End If
        End If

        If (helperLogo.LogotipoFundoSocialEuropeuNaImpressao) Then
            FundoSocialEuropeu = helperLogo.Logotipo_FundoSocialEuropeu
        End If

        ' The values bind by position to the columns declared above, so reordering either list
        ' changes which image lands in which column. For example, FundoSocialEuropeu is the fifth
        ' value and fills Rodape.
        dtLogotipos.Rows.Add(LogoME, LogoEscolaDireita, LogoEscolaEsquerda, LogoEscolaCentro, FundoSocialEuropeu, LogoEsquerda, LogoCentro, LogoDireita)
        dtLogotipos.AcceptChanges()

        Return dtLogotipos
    End Function


End Class
