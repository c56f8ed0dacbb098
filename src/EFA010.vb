' Produces an enrolment certificate for the class and enrolment currently selected in
' ReportHelper. A click runs Print, which checks both selections and opens a dialog. The dialog's
' OpsChosen event calls back Print(formato, financiado), which picks one of two near-identical
' builders. Each builder loads the class, course, enrolment and student records, derives
' birthplace names and a situation sentence, fills the report's Formula with student and school
' data, and publishes it as PDF. The _send flag, set through Print(send), chooses download or bus
' message and is reset to True after each published certificate, whose bytes stay readable through
' PDF.
Imports InovarMais.Auxilio
Imports InovarDal
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarServices
Imports InovarServices.GLOBAL_

Public Class EFA010
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

    ''' <summary>
    ''' Chooses download (True) or bus message (False) for the next certificate.
    ''' </summary>
    Private _send As Boolean = True
    ''' <summary>
    ''' Bytes returned by the last PublishWithFileName call, exposed through PDF.
    ''' </summary>
    Private _pdf As Byte()
    Private ReadOnly sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService

    Private _IDAluno As Integer = 0
    Private _IDTurma As Integer = 0
    Private _conclusao As Boolean
    Private _word As Boolean
    Public Property _ordenaPorOrdem As Boolean
    Private _tipoDoc As DownloadContentType
    Private _ext As String

    ''' <summary>
    ''' Registers the parameterless Print as the click action. ButtonText doubles as
    ''' NomeReduzidoRelatorio.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        NomeOriginalBotao = "EFA010"
        ButtonToolTip = "Certidão de Matrícula"
        ButtonText = "EFA010"
        SetActionToPrintClick(AddressOf Print)
    End Sub

    ''' <summary>
    ''' Print(False) publishes the certificate as a bus message and leaves its bytes in PDF. The
    ''' flag returns to True only once a certificate has been published.
    ''' </summary>
    Public Sub Print(send As Boolean)
        _send = send
        Print()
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

    Public ReadOnly Property PDF() As Byte()
        Get
            Return _pdf
        End Get
    End Property


    ''' <summary>
    ''' Both the class key and the enrolment key must be non-zero. The class check runs first, so
    ''' with neither selected the method exits there.
    ''' </summary>
    Private Sub Print()
        'Somente seleccionando um aluno podemos imprimir
        If ReportHelper.Reporting_FK_Turma = 0 Then
            MyMsg.W("Não selecionou uma turma.")
            Exit Sub
        End If
        If ReportHelper.Reporting_Pk_Matricula = 0 Then
            MyMsg.W("Não selecionou um aluno.")
            Exit Sub
        End If

        'Existe um formulário para escolher se o ficheiro é criado como word ou PDF
        'A EDIÇÃO COMO FICHEIRO DE TEXTO ESTÁ DESACTIVA, 20 Julho 2015
        Dim frm as New JEscolheTipoDocEFinanciamento
        ' Printing continues only if the dialog raises OpsChosen, which runs Print(formato,
        ' financiado). If it is never raised, nothing is published.
        AddHandler frm.OpsChosen, AddressOf Print

        frm.ShowDialog()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' financiado picks the variant: True builds EFA010b and False builds EFA010. Both read the
    ''' selection again from ReportHelper.
    ''' </summary>
    Private Sub Print(formato As String, financiado As Boolean)
        _tipoDoc = DownloadContentType.PDF

        If formato = ".doc" Then
            _tipoDoc = DownloadContentType.WORD2007
        End If

        _ext = formato

        If financiado Then
            ImprimeMapa10b(ReportHelper.Reporting_FK_Turma, ReportHelper.Reporting_Pk_Matricula)

            Exit Sub
        Else
            ImprimeMapa10(ReportHelper.Reporting_FK_Turma, ReportHelper.Reporting_Pk_Matricula)

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The student is reached through the enrolment's Fk_Aluno, not through a separate selection.
    ''' </summary>
    Private Sub ImprimeMapa10(pkTurma As Integer, pkMatricula As Integer)
        Dim util As New InovarServices.GLOBAL_.UtilService
        Dim turma As New DALEducacaoFormacaoAdultos.Turma(pkTurma)
        Dim curso As New DALEducacaoFormacaoAdultos.Curso(turma.Fk_Curso)
        ' The class designation is appended when present, so course Curso A with designation T1
        ' gives Curso A - T1.
        Dim nomeCurso As String = curso.Designacao
        If turma.Designacao <> "" Then
            nomeCurso += " - " & turma.Designacao
        End If
        Dim m As New DALEducacaoFormacaoAdultos.Matricula(pkMatricula)
        Dim A As New DALIDENT.IdentAluno(m.Fk_Aluno)

        Dim aFrequencia As String = ""
        Dim concelho As String = ""
        ' Birthplace comes from the student's Id_Naturalidade, with 0 passed to TryGetValue as the
        ' fallback. The freguesia code's first four characters form the concelho code, so ABCDEF
        ' gives ABCD.
        Dim CodFreguesia As String = util.DaCodFreguesia(util.TryGetValue(Of Integer)(A.Id_Naturalidade, 0))
        Dim CodConcelho As String = Mid(CodFreguesia, 1, 4)
        Dim CodDistrito As String = Mid(CodFreguesia, 1, 2)

        Dim C As New DALMISI.Concelhos_Misi(util.DaIDConcelho(CodConcelho))
        Dim F As New DALMISI.Freguesias_Misi(util.DaIDFreguesia(CodFreguesia))
        ' Each name stays empty unless its lookup record is not new, so an unknown birthplace
        ' prints blank.
        If Not C.IsNew Then
            concelho = C.Concelho
        End If

        If Not F.IsNew Then
            aFrequencia = F.Freguesia
        End If


        Dim regimeEscola As New DALIDENT.EscolasAgrupamento(DALIDENT.EscolasAgrupamento.Columns.Pk_EscolaAgrupamento, turma.Fk_Escola)

        Dim situacao As String = ""
        ' Situation 1 gives a present-tense sentence. Situations 2, 3 and 4 give past-tense
        ' sentences ending with the cancellation, transfer or exclusion-for-absences date from
        ' DataSituacao. Any other value leaves TextoSituacao empty. For example, situation 3 in
        ' class 10A yields "- Encontrou-se matriculado na turma 10A ... e foi transferido a"
        ' followed by the date.
        Select Case m.Fk_Situacao
            Case 1
                situacao &= "- Encontra-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & "."
            Case 2
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e anulou a matricula a " & m.DataSituacao & "."
            Case 3
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e foi transferido a " & m.DataSituacao & "."
            Case 4
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e foi excluido por faltas a " & m.DataSituacao & "."
        End Select

        ' All header fields are blank except IDRelatorio.
        Dim c1 = New Relatorios.EFA.EFA010_CertidaoMatricula.Construtor With {
            .Curso = "",
            .DataFim = "",
            .DataInicio = "",
            .DiretorTurma = "",
            .Empresa = "",
            .EscolaLicenciada = "",
            .IDRelatorio = "EFA010",
            .NomeTurma = "",
            .TituloDocente = "",
            .Turma = ""
        }
        Dim c2 = New Relatorios.EFA.EFA010_CertidaoMatricula(c1, False)
        Dim mapa As New Relatorios.EFA.EFA010_CertidaoMatricula.Formula
        mapa.Ano = ""
        mapa.AnoLetivoCorrente = ""
        mapa.Ase = ""
        mapa.Concelho = concelho
        ' The school locality comes from the Escola record with key 1; the other school fields
        ' come from UserHelper.
        mapa.ConcelhoEscola = (New DALIDENT.Escola(1)).LocalidadeImpressao
        mapa.Curso = ""
        ' The certificate date is the current date, written out by Utils.ConstroiDataExtenso.
        mapa.DataCertidao = Utils.ConstroiDataExtenso(DateTime.Now, False)
        mapa.DataFinalFrequencia = ""
        mapa.DataNascimento = A.Nascimento.To_ddmmyyyy_ZeroPadded()
        mapa.EmailEscola = UserHelper.EscolaEmailEscola
        mapa.FaxEscola = UserHelper.EscolaFaxEscola
        mapa.Freguesia = aFrequencia
        mapa.MoradaEscola = Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola)
        ' The label text is part of the value, so an empty SubsidioNumero still prints " com o
        ' NISS ".
        mapa.NISS = " com o NISS " & A.SubsidioNumero
        mapa.NomeAluno = A.Nome
        mapa.NomeChefeSA = UserHelper.EscolaNomeChefeServicos
        mapa.NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        mapa.NomeMae = A.Mae
        mapa.NomePai = A.Pai
        mapa.NumProcesso = A.NumeroProcesso.ToString()
        mapa.ServicoAdmin = UserHelper.EscolaTipoChefeServicosAdministrativos
        mapa.TelfEscola = UserHelper.EscolaTelefoneEscola
        mapa.TextoSituacao = situacao

        ' The source is attached and applied before the report is handed to the publish call.
        c2.AddSource(mapa)
        c2.SetToReport()
        ' Exported as PDF under the fixed name EFA010 rather than NomeReduzidoRelatorio. The
        ' result goes to _pdf, and _send returns to True for the next click.
        _pdf = PublishWithFileName(c2, _send, DownloadContentType.PDF, ".pdf", "EFA010")
        _send = True
    End Sub

    ''' <summary>
    ''' Same steps as ImprimeMapa10, but with the EFA010b report classes, IDRelatorio and file name.
    ''' </summary>
    Private Sub ImprimeMapa10b(pkTurma As Integer, pkMatricula As Integer)
        Dim util As New InovarServices.GLOBAL_.UtilService
        Dim turma As New DALEducacaoFormacaoAdultos.Turma(pkTurma)
        Dim curso As New DALEducacaoFormacaoAdultos.Curso(turma.Fk_Curso)
        Dim nomeCurso As String = curso.Designacao
        If turma.Designacao <> "" Then
            nomeCurso += " - " & turma.Designacao
        End If
        Dim m As New DALEducacaoFormacaoAdultos.Matricula(pkMatricula)
        Dim A As New DALIDENT.IdentAluno(m.Fk_Aluno)
        Dim aFrequencia As String = ""
        Dim concelho As String = ""
        ' Birthplace is derived exactly as in ImprimeMapa10.
        Dim CodFreguesia As String = util.DaCodFreguesia(util.TryGetValue(Of Integer)(A.Id_Naturalidade, 0))
        Dim CodConcelho As String = Mid(CodFreguesia, 1, 4)
        Dim CodDistrito As String = Mid(CodFreguesia, 1, 2)

        Dim C As New DALMISI.Concelhos_Misi(util.DaIDConcelho(CodConcelho))
        Dim F As New DALMISI.Freguesias_Misi(util.DaIDFreguesia(CodFreguesia))
        If Not C.IsNew Then
            concelho = C.Concelho
        End If

        If Not F.IsNew Then
            aFrequencia = F.Freguesia
        End If

        Dim situacao As String = ""
        ' Same situation texts as ImprimeMapa10; keep both Select blocks in step when editing
        ' either.
        Select Case m.Fk_Situacao
            Case 1
                situacao &= "- Encontra-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & "."
            Case 2
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e anulou a matricula a " & m.DataSituacao & "."
            Case 3
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e foi transferido a " & m.DataSituacao & "."
            Case 4
                situacao &= "- Encontrou-se matriculado na turma " & turma.Nome & " no Curso de Educação e Formação de Adultos - " & nomeCurso & " e foi excluido por faltas a " & m.DataSituacao & "."
        End Select

        Dim c1 = New Relatorios.EFA.EFA010b_Certidao_Matricula.Construtor With {
            .Curso = "",
            .DataFim = "",
            .DataInicio = "",
            .DiretorTurma = "",
            .Empresa = "",
            .EscolaLicenciada = "",
            .IDRelatorio = "EFA010b",
            .NomeTurma = "",
            .TituloDocente = "",
            .Turma = ""
        }
        Dim c2 = New Relatorios.EFA.EFA010b_Certidao_Matricula(c1, False)
        Dim mapa As New Relatorios.EFA.EFA010b_Certidao_Matricula.Formula
        mapa.Ano = ""
        mapa.AnoLetivoCorrente = ""
        mapa.Ase = ""
        mapa.Concelho = concelho
        mapa.ConcelhoEscola = (New DALIDENT.Escola(1)).LocalidadeImpressao
        mapa.Curso = ""
        mapa.DataCertidao = Utils.ConstroiDataExtenso(DateTime.Now, False)
        mapa.DataFinalFrequencia = ""
        mapa.DataNascimento = A.Nascimento.To_ddmmyyyy_ZeroPadded()
        mapa.EmailEscola = UserHelper.EscolaEmailEscola
        mapa.FaxEscola = UserHelper.EscolaFaxEscola
        mapa.Freguesia = aFrequencia
        mapa.MoradaEscola = Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola)
        mapa.NISS = " com o NISS " & A.SubsidioNumero
        mapa.NomeAluno = A.Nome
        mapa.NomeChefeSA = UserHelper.EscolaNomeChefeServicos
        mapa.NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        mapa.NomeMae = A.Mae
        mapa.NomePai = A.Pai
        mapa.NumProcesso = A.NumeroProcesso.ToString()
        mapa.ServicoAdmin = UserHelper.EscolaTipoChefeServicosAdministrativos
        mapa.TelfEscola = UserHelper.EscolaTelefoneEscola
        mapa.TextoSituacao = situacao

        c2.AddSource(mapa)
        c2.SetToReport()
        ' Published as PDF under EFA010b, with _send reset as in ImprimeMapa10.
        _pdf = PublishWithFileName(c2, _send, DownloadContentType.PDF, ".pdf", "EFA010b")
        _send = True
    End Sub

End Class
