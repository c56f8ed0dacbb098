' Publishes an annulment request PDF for the enrolment chosen in ReportHelper, and can be run by
' clicking the button or through IAmReportButton. Print passes the chosen key to PreencheReport.
' PreencheReport loads enrolment, student, class and, when present, guardian, resolves
' municipality and parish from the birthplace, and fills one SEC008_Requerimento Formula. The
' result is kept in _pdf for the PDF property, and _send keeps whatever value Print(send) last
' gave it.
Imports SubSonic
Imports InovarDal
Imports InovarMais.Shared
Imports InovarMais.Profissional
Imports InovarMais.Cls
Imports Gizmox.WebGUI.Forms
Imports System.Collections.Generic
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Reporting
Imports System.Web
Imports InovarDal.Caches

Public Class EFA013
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

    ''' <summary>
    ''' Sent to PublishWithFileName. After Print(send) sets it, later button clicks reuse that
    ''' value, because it is not put back.
    ''' </summary>
    Dim _send As Boolean = True
    Dim _pdf As Byte()
    Dim sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0
    Dim _conclusao As Boolean
    Dim _word As Boolean

    Public Sub New()

        NomeOriginalBotao = "EFA013"

        ButtonToolTip = "Requerimento de Anulação de Matrícula por Disciplina"
        ButtonText = "EFA013"

        SetActionToPrintClick(AddressOf Print)

    End Sub

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        _send = send
        Print()
    End Sub

    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ButtonToolTip
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.ButtonText
        End Get
    End Property

    Public ReadOnly Property PDF() As Byte() Implements IAmReportButton.PDF
        Get
            Return _pdf
        End Get
    End Property

    Public Property _ordenaPorOrdem As Boolean

    Private Sub Print()
        PreencheReport(ReportHelper.Reporting_Pk_Matricula)
    End Sub

    ''' <summary>
    ''' pai and DocAluno stay empty unless the enrolment carries a guardian key.
    ''' </summary>
    Private Sub PreencheReport(ByVal idMatricula As Integer)

        Dim pai As String = ""
        Dim DocAluno As String = ""
        Dim anoEscolar As String = ""
        Dim codFreg As String = ""
        Dim codConcelho As String = ""

        ' School key 1 is loaded only for LocalidadeImpressao, used as the Local field.
        Dim escola As New DALIDENT.Escola(1)
        Dim matricula As New DALEducacaoFormacaoAdultos.Matricula(idMatricula)
        Dim aluno As New DALIDENT.IdentAluno(matricula.Fk_Aluno)
        Dim turma As New DALEducacaoFormacaoAdultos.Turma(matricula.Fk_Turma)
        ' The guardian record is read only when Fk_EncarregadoEducHasValue is set. Its name fills
        ' NomeEE and its Tipo, converted with CStr, fills TipoEE.
        If matricula.Fk_EncarregadoEducHasValue Then
            Dim encarreg As New DALIDENT.EncarregadoEducacao(matricula.Fk_EncarregadoEduc)
            pai = encarreg.Nome
            DocAluno = CStr(encarreg.Tipo)
        End If

        Dim utilserv = New InovarServices.GLOBAL_.UtilService()
        ' TryGetValue receives the birthplace id with 0 as fallback, and DaCodFreguesia converts
        ' the result into a parish code string.
        Dim idFreguesia As String = utilserv.DaCodFreguesia(utilserv.TryGetValue(Of Integer)(aluno.Id_Naturalidade, 0))
        ' The municipality is looked up from the first four characters. A code 123456 gives
        ' codFreg 1234, while the full code is used for the parish lookup below.
        codFreg = Mid(idFreguesia, 1, 4)
        codConcelho = Mid(idFreguesia, 1, 2)
        Dim concelhoMisi = New DALMISI.Concelhos_Misi(utilserv.DaIDConcelho(codFreg))
        Dim freguesiaMisi = New DALMISI.Freguesias_Misi(utilserv.DaIDFreguesia(idFreguesia))

        Dim Construtor As New Relatorios.EFA.SEC008_Requerimento.Construtor With {
            .Empresa = "SOFTWARE EXEMPLO",
            .EscolaLicenciada = UserHelper.EscolaNomeEscolaImpressao,
            .NomeMod = "SEC008"
           }

        Dim _relatorio As New Relatorios.EFA.SEC008_Requerimento(Construtor, "SEC008")
        Dim lstDados As New List(Of Relatorios.EFA.SEC008_Requerimento.Formula.Dados)
        ' ListaDados holds exactly one Dados entry, with the class name and empty Disciplinas.
        Dim Dados As New Relatorios.EFA.SEC008_Requerimento.Formula.Dados With {
            .Disciplinas = "",
            .Turma = turma.Nome
           }
        lstDados.Add(Dados)

        ' Several text fields are fixed as empty strings. The date comes from Now through
        ' ConstroiDataExtenso, and Estrangeiro is true for any Id_Nacionalidade other than 620.
        Dim formula As New Relatorios.EFA.SEC008_Requerimento.Formula With {
            .AnoEscolarActual = anoEscolar,
            .CargoDireccao = UserHelper.EscolaTipoOrgaoGestao,
            .Concelho = concelhoMisi.Concelho,
            .Data = Utils.ConstroiDataExtenso(Now, False),
            .DataNascimento = CStr(aluno.Nascimento),
            .Empresa = "SOFTWARE EXEMPLO",
            .Escola = UserHelper.EscolaNomeEscolaImpressao,
            .EscolaLicenciada = UserHelper.EscolaNomeEscolaImpressao,
            .Estrangeiro = aluno.Id_Nacionalidade <> 620,
            .Freguesia = freguesiaMisi.Freguesia,
            .ImprimeMotivoPedido = True,
            .ListaDados = lstDados,
            .Local = escola.LocalidadeImpressao,
            .Morada = "",
            .Naturalidade = New DALMISI.Nacionalidade_Misi(aluno.Id_NaturalidadePais).Nacionalidade,
            .NomeAluno = aluno.Nome,
            .NomeEE = pai,
            .NomeMod = "SEC008",
            .NProcesso = CStr(aluno.NumeroProcesso),
            .NumDocID = "",
            .PriParteTexto = "",
            .Requerimento = "",
            .SegParteTexto = "",
            .TipoDocID = "",
            .TipoEE = DocAluno,
            .Turma = turma.Nome
        }

        _relatorio.SetToReport(formula)

        ' Publishes with the base name anulacaomatricula after SetToReport has applied the
        ' Formula, and stores the returned bytes in _pdf.
        _pdf = PublishWithFileName(_relatorio, _send, InovarMais.Core.Shared.DownloadContentType.PDF, ".pdf", "anulacaomatricula")
        Cursor = Cursors.Default
    End Sub

End Class
