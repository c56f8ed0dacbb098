' Builds and publishes the contract PDF for the enrolment currently selected in ReportHelper, and
' can be run by a button click or through IAmReportButton. Both routes reach the parameterless
' Print, which stops with a warning when the selected key is 0 and otherwise calls Imprime.
' Imprime loads the enrolment, student and class, fills a string dictionary seeded by
' GetDefaultData, copies it into the report's Construtor, binds the rows returned by
' ContratosService and publishes. The published bytes are kept in _pdf and read back through PDF,
' so PDF always reflects the most recent successful print. Print(send) sets the shared _send flag
' only for the length of one call.
Imports InovarDal
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Reporting
Imports InovarServices.EducacaoFormacaoAdultos
Imports Gizmox.WebGUI.Forms

Public Class EFA011
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

    ''' <summary>
    ''' Passed on to PublishWithFileName as its send argument. It is True by default and is set back
    ''' to True after every Print(send) call.
    ''' </summary>
    Dim _send As Boolean = True
    ''' <summary>
    ''' Holds the bytes of the last published report and stays Nothing until Imprime first
    ''' completes.
    ''' </summary>
    Dim _pdf As Byte()
    Dim sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService
    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0
    Dim _conclusao As Boolean
    Dim _word As Boolean

    ''' <summary>
    ''' SetActionToPrintClick wires the parameterless Print as the button action, so a click and
    ''' Print(send) go through the same code.
    ''' </summary>
    Public Sub New()
        NomeOriginalBotao = "EFA011"
        ButtonToolTip = "Contrato"
        ButtonText = "EFA011"
        SetActionToPrintClick(AddressOf Print)
    End Sub

    ''' <summary>
    ''' The caller's flag applies only to this one inner Print call. Resetting it afterwards means a
    ''' later click publishes with the default True again.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        _send = send
        Print()
        _send = True
    End Sub

    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ButtonToolTip
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return ButtonText
        End Get
    End Property

    ''' <summary>
    ''' Returns whatever the last completed Imprime stored. A call that stopped at the
    ''' missing-student warning leaves the previous bytes in place.
    ''' </summary>
    Public ReadOnly Property PDF() As Byte() Implements IAmReportButton.PDF
        Get
            Return _pdf
        End Get
    End Property

    Public Property _ordenaPorOrdem As Boolean

    ''' <summary>
    ''' A Reporting_Pk_Matricula of 0 means no enrolment is selected. The user is warned, nothing is
    ''' published and _pdf is left unchanged.
    ''' </summary>
    Private Sub Print()
        If ReportHelper.Reporting_Pk_Matricula = 0 Then
            MyMsg.W("Não selecionou um aluno.")
            Return
        End If

        Cursor = Cursors.WaitCursor

        Imprime(ReportHelper.Reporting_Pk_Matricula)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Collects the text fields into dDados before building the Construtor, so every key read later
    ''' already exists even when the enrolment record is not found.
    ''' </summary>
    Private Sub Imprime(ByVal pkMatricula As Integer)
        Dim dDados = GetDefaultData()
        Dim mat As New DALEducacaoFormacaoAdultos.Matricula(pkMatricula)

        Dim utilServ = New InovarServices.GLOBAL_.UtilService()

        Dim idTurma As Integer = 0

        ' For a new, unloaded enrolment, Dia, Mes and Ano keep the empty strings from
        ' GetDefaultData and idTurma stays 0, so Turma(0) is loaded further down.
        If Not mat.IsNew Then
            ' This is the fixed fallback used when mat.Data is not a valid date. For a Data on day
            ' 5 of month 3, Dia becomes PorExtenso2(5) lower-cased and Mes becomes DaNomeMes(3,
            ' False).
            Dim d = New Date(1900, 1, 1)
            If (IsDate(mat.Data)) Then
                d = mat.Data
            End If

            dDados("Dia") = utilServ.PorExtenso2(d.Day).ToLower()
            dDados("Mes") = utilServ.DaNomeMes(d.Month, False)
            dDados("Ano") = utilServ.PorExtenso2(d.Year).ToLower()

            idTurma = mat.Fk_Turma
        End If
        ' The student is loaded from Fk_Aluno whether or not the enrolment was found.
        Dim aluno As New DALIDENT.IdentAluno(mat.Fk_Aluno)

        dDados("NomeAluno") = aluno.Nome
        dDados("MoradaAluno") = aluno.Residencia
        ' DaTipoIdentificacao turns the document type id into the text shown on the contract. The
        ' document number itself comes from OutroDocIdent.
        dDados("TipoIdentificacao") = utilServ.DaTipoIdentificacao(aluno.Id_TipoDocIdent, False)
        dDados("NumeroIdentificacao") = aluno.OutroDocIdent

        Dim turma As New DALEducacaoFormacaoAdultos.Turma(idTurma)

        Dim dtLogo = LogotiposHelper.GetDTLogos(turma.Financiamento)
        Dim servAlunos As New InovarServices.EducacaoFormacaoAdultos.ContratosService()
        ' ImprimeRelatorio returns the table whose rows become the report's data source a few
        ' lines below.
        Dim dt = servAlunos.ImprimeRelatorio(pkMatricula)

        ' School name, management title and president name are read directly from UserHelper, not
        ' from the dictionary keys that GetDefaultData seeds with the same values.
        Dim Contrato_ As New Relatorios.EFA.EFA_Contrato.Construtor With {
            .Ano = dDados("Ano"),
            .CargoDireccao = UserHelper.EscolaTipoOrgaoGestao,
            .Dia = dDados("Dia"),
            .Escola = UserHelper.EscolaNomeEscolaImpressao,
            .Mes = dDados("Mes"),
            .MoradaAluno = dDados("MoradaAluno"),
            .NomeAluno = dDados("NomeAluno"),
            .NomeMod = "EFA011",
            .NomePresCE = UserHelper.EscolaNomePresidente,
            .NumeroIdentificacao = dDados("NumeroIdentificacao"),
            .TipoIdentificacao = dDados("TipoIdentificacao")
           }

        Dim report = New Relatorios.EFA.EFA_Contrato(Contrato_)

        ' ToTypedList maps each row of dt onto a Formula instance for AddSource.
        Dim data = dt.ToTypedList(Of Relatorios.EFA.EFA_Contrato.Formula)()

        report.AddSource(data)

        ' The current _send value and the base name EFA011 with a .pdf extension go to
        ' PublishWithFileName, and its return value replaces _pdf.
        _pdf = Me.PublishWithFileName(report, _send, InovarMais.Core.Shared.DownloadContentType.PDF, ".pdf", "EFA011")

    End Sub

    ''' <summary>
    ''' Seeds every key that Imprime reads, so indexing dDados never finds a key missing. Student
    ''' and date fields start out empty, while the school fields come from UserHelper.
    ''' </summary>
    Private Function GetDefaultData() As Dictionary(Of String, String)
        Dim colecao = New Dictionary(Of String, String)()

        colecao("Dia") = ""
        colecao("Mes") = ""
        colecao("Ano") = ""
        colecao("NomeEscola") = UserHelper.EscolaNomeEscolaImpressao
        colecao("CargoDireccao") = UserHelper.EscolaTipoOrgaoGestao
        colecao("NomePresCE") = UserHelper.EscolaNomePresidente
        colecao("NomeAluno") = ""
        colecao("MoradaAluno") = ""
        colecao("TipoIdentificacao") = ""
        colecao("NumeroIdentificacao") = ""

        Return colecao
    End Function

    ''' <summary>
    ''' Builds a single-row table of eight byte-array logo columns from the school's logo settings,
    ''' keyed by UserHelper.IDDaEscola.
    ''' </summary>
    Private Function DaDTLogotipos() As DataTable
        Dim dtoImagens = (New InovarServices.EnsinoBasico.ImagensService).DaLogotiposRelatoriosByte(UserHelper.IDDaEscola)

        Dim dataTable__1 As New DataTable()

        dataTable__1.Columns.Add("SecretariaRegional", GetType(Byte()))
        dataTable__1.Columns.Add("EscolaDireita", GetType(Byte()))
        dataTable__1.Columns.Add("EscolaEsquerda", GetType(Byte()))
        dataTable__1.Columns.Add("EscolaCentro", GetType(Byte()))
        dataTable__1.Columns.Add("Rodape", GetType(Byte()))
        dataTable__1.Columns.Add("Esquerda", GetType(Byte()))
        dataTable__1.Columns.Add("Centro", GetType(Byte()))
        dataTable__1.Columns.Add("Direita", GetType(Byte()))
        dataTable__1.AcceptChanges()


        Dim Logotipo_EscolaDireita As Byte() = Nothing
        Dim Logotipo_EscolaEsq As Byte() = Nothing
        Dim Logotipo_Escola As Byte() = Nothing
        Dim Logotipo_PosAEsq As Byte() = Nothing
        Dim Logotipo_Escolac As Byte() = Nothing
        Dim Logotipo_PosADir As Byte() = Nothing
        Dim Logotipo_Rodape As Byte() = Nothing
        Dim Logotipo_ME As Byte() = Nothing
        ' Position codes E, C and D put the school logo into the left, centre or right slots. Any
        ' other code sets only Logotipo_Escola.
        If dtoImagens.LogotipoEscolaNaImpressao Then
            Logotipo_Escola = dtoImagens.Logotipo_Escola

            If dtoImagens.LogotipoEscola_Posicao = "E" Then
                Logotipo_EscolaEsq = dtoImagens.Logotipo_Escola
                Logotipo_PosAEsq = dtoImagens.Logotipo_Escola
            ElseIf dtoImagens.LogotipoEscola_Posicao = "C" Then
                Logotipo_Escolac = dtoImagens.Logotipo_Escola
            ElseIf dtoImagens.LogotipoEscola_Posicao = "D" Then
                Logotipo_EscolaDireita = dtoImagens.Logotipo_Escola
                Logotipo_PosADir = dtoImagens.Logotipo_Escola
            End If
        End If
        ' Runs after the school block, so when both logos share a position the ministry image
        ' takes the Esquerda, Centro or Direita value, while the Escola-prefixed slots keep the
        ' school image.
        If dtoImagens.LogotipoMinisterioNaImpressao Then
            Logotipo_ME = dtoImagens.Logotipo_ME
            If dtoImagens.Logotipo_ME_Posicao = "E" Then
                Logotipo_PosAEsq = dtoImagens.Logotipo_ME
            ElseIf dtoImagens.Logotipo_ME_Posicao = "C" Then
                Logotipo_Escolac = dtoImagens.Logotipo_ME
            ElseIf dtoImagens.Logotipo_ME_Posicao = "D" Then
                Logotipo_PosADir = dtoImagens.Logotipo_ME
            End If
        End If
        If dtoImagens.LogotipoFundoSocialEuropeuNaImpressao Then
            Logotipo_Rodape = dtoImagens.Logotipo_FundoSocialEuropeu
        End If

        ' Values are placed by column order: Logotipo_ME fills SecretariaRegional, Logotipo_Escola
        ' fills EscolaCentro, and the PosA and Escolac values fill Esquerda, Centro and Direita.
        ' For example, school at D and ministry at E gives EscolaDireita and Direita the school
        ' image and Esquerda the ministry image.
        dataTable__1.Rows.Add(New [Object]() {
        Logotipo_ME, Logotipo_EscolaDireita, Logotipo_EscolaEsq, Logotipo_Escola, Logotipo_Rodape,
        Logotipo_PosAEsq, Logotipo_Escolac, Logotipo_PosADir
        })
        ' Marks the added row as unchanged before the table is returned.
        dataTable__1.AcceptChanges()

        Return dataTable__1
    End Function

End Class
