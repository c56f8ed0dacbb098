' Prints a certificate of enrolment for an adult-education class and student that the user has
' already selected. Clicking the button checks that a class and a student are selected in
' ReportHelper. It then opens a dialog whose OpsChosen event calls Print with a file extension and
' a financed flag. Print stores the output format in two fields and then runs one of two report
' builders. Both builders load the class, course, enrolment and student records, resolve the
' student's birthplace names, fill Crystal Reports formulas and send the report as a file. The
' IAmReportButton members expose the button's labels and let outside code start the same click
' path.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarServices.GLOBAL_
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT
Imports InovarDal.DALMISI
Imports System.Data
Imports System.IO
Imports SubSonic
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions.CrystalReports
''' <summary>
''' A user control that owns the btEFA10 button and its tooltip. The class is the single report
''' button for both certificate variants, and the variant is picked at print time rather than by
''' separate controls.
''' </summary>
Public Class EFA10
    Inherits UserControlBase
    Implements IAmReportButton
    ''' <summary>
    ''' The download content type for the next SendFile call. Print sets it before either builder
    ''' runs, so the builders depend on Print having been called first.
    ''' </summary>
    Private _tipoDoc As DownloadContentType
    ''' <summary>
    ''' The extension chosen in the dialog, used as given. It is appended to the file name "EFA010",
    ''' so ".pdf" gives "EFA010.pdf".
    ''' </summary>
    Private _ext As String


    ''' <summary>
    ''' Runs only when both the class key and the enrolment key in ReportHelper are non-zero. A zero
    ''' key shows a warning and stops before the dialog opens. Printing itself happens later, in
    ''' Print, once the dialog raises OpsChosen.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEFA10.Click
        If ReportHelper.Reporting_FK_Turma = 0 Then
            MyMsg.W("Não selecionou uma turma.")
            Exit Sub
        End If
        If ReportHelper.Reporting_Pk_Matricula = 0 Then
            MyMsg.W("Não selecionou um aluno.")
            Exit Sub
        End If
        ' A new dialog and a new handler are created on each click. Each handler therefore belongs
        ' to its own dialog instance and does not pile up on a shared object.
        Dim choice As New JEscolheTipoDocEFinanciamento
        AddHandler choice.OpsChosen, AddressOf Print
        choice.ShowDialog()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Called through the dialog's OpsChosen event, not directly. Only the exact string ".doc"
    ''' selects Word, and any other extension keeps PDF as the content type. The financed flag
    ''' decides the template: true runs ImprimeMapa10b, false runs ImprimeMapa10. Both receive the
    ''' class and enrolment keys read from ReportHelper at this moment.
    ''' </summary>
    Private Sub Print(ByVal formato As String, ByVal financiado As Boolean)
        _tipoDoc = DownloadContentType.PDF
        If formato = ".doc" Then
            _tipoDoc = DownloadContentType.Word
        End If
        _ext = formato
        If financiado Then
            ImprimeMapa10b(ReportHelper.Reporting_FK_Turma, ReportHelper.Reporting_Pk_Matricula)
        Else
            ImprimeMapa10(ReportHelper.Reporting_FK_Turma, ReportHelper.Reporting_Pk_Matricula)
        End If

    End Sub


#Region "Mapas"

    ''' <summary>
    ''' Builds the non-financed certificate. Data flows from the class to its course, from the
    ''' enrolment to its student, and from the student's birthplace to parish and county names.
    ''' Every value is pushed into report formulas before SendFile, and SendFile runs inside the
    ''' Using block so the report is disposed after sending.
    ''' </summary>
    Private Sub ImprimeMapa10(ByVal pkTurma As Integer, ByVal pkMatricula As Integer)

        Dim utilsGlobal As New UtilService
        'Vai buscar os dados da tabela Turmas
        Dim turma As New Turma(pkTurma)
        'Vai buscar a designação do Curso
        Dim curso As New Curso(turma.Fk_Curso)
        ' The course name gets " - " and the class designation appended only when the designation
        ' is non-empty. Course "X" with designation "B" becomes "X - B", and an empty designation
        ' leaves just "X".
        Dim strDesignacao As String
        strDesignacao = curso.Designacao
        If turma.Designacao <> "" Then
            strDesignacao = strDesignacao & " - " & turma.Designacao
        End If

        'Vai buscar os dados da tabela Matricula
        Dim matricula As New Matricula(pkMatricula)
        'Dados do Aluno
        Dim aluno As New IdentAluno(matricula.Fk_Aluno)
        Dim vNaturalidade, vNacionalidade, vFreguesia, vConcelho, vDistrito As String
        ' Parish and county start empty. If a lookup below finds no record, the name stays empty
        ' instead of Nothing, and the concatenations later still produce text.
        vFreguesia = "" : vConcelho = ""

        ' The birthplace key is read with a default of 0 and turned into a parish code. The first
        ' four characters of that code are used as the county code and the first two as the
        ' district code. For example, "123456" gives county "1234" and district "12".
        Dim cod_postal_naturalidade As String = utilsGlobal.DaCodFreguesia(utilsGlobal.TryGetValue(Of Integer)(aluno.Id_Naturalidade, 0))
        Dim concelho_naturalidade As String = Mid(cod_postal_naturalidade, 1, 4)
        vDistrito = Mid(cod_postal_naturalidade, 1, 2)

        Dim misi_concelhos_naturalidade As New Concelhos_Misi(utilsGlobal.DaIDConcelho(concelho_naturalidade))
        Dim misi_freguesia_naturalidade As New Freguesias_Misi(utilsGlobal.DaIDFreguesia(cod_postal_naturalidade))

        ' A lookup record that is still IsNew was not loaded, so its name is not copied. The
        ' parish and county names are looked up independently, so one can be filled while the
        ' other stays empty.
        If Not misi_concelhos_naturalidade.IsNew Then vConcelho = misi_concelhos_naturalidade.Concelho
        If Not misi_freguesia_naturalidade.IsNew Then vFreguesia = misi_freguesia_naturalidade.Freguesia

        Dim stream As Stream = Nothing
        ' The logo table comes from the student-logo helper. The financed variant uses the class's
        ' financing value to choose logos instead.
        Dim dtLogo As DataTable = logotiposHelper.GetDTLogosAlunos
        Dim eA As New EscolasAgrupamento(EscolasAgrupamento.Columns.Pk_EscolaAgrupamento, turma.Fk_Escola)

        Using r As New EFA010_CertidaoMatricula
            'Parametros especificos do relatório
            '--Define o primeiro parágrafo do certificado deacordo com a situação
            Dim certificado As String = ""
            ' Picks the certificate's opening sentence from the enrolment situation. Situations 2
            ' to 4 append the situation date, for example "... e foi transferido a " followed by
            ' DataSituacao and ".". Any other situation value leaves the text empty, so the
            ' report's Texto formula is blank.
            Select Case matricula.Fk_Situacao
                Case 1 'Matriculado
                    certificado = "- Encontra-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + "."
                Case 2 'Anulado
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e anulou a matricula a " & matricula.DataSituacao & "."
                Case 3 'Transferido
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e foi transferido a " & matricula.DataSituacao & "."
                Case 4 'Excluido por faltas
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e foi excluido por faltas a " & matricula.DataSituacao & "."
            End Select

            ' Subreport 0 is the header: it receives the logo table as its data source and its own
            ' NomeEscola formula. The main report needs NomeEscola set separately on the next
            ' lines.
            CType(r.Subreports(0), CrystalDecisions.CrystalReports.Engine.ReportDocument).Database.Tables(0).SetDataSource(dtLogo)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(0), CrystalDecisions.CrystalReports.Engine.ReportDocument), "NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeEscola", UserHelper.EscolaNomeEscolaImpressao)

            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeAluno", aluno.Nome)
            ' The formula carries its own leading phrase, so the report prints " com o NISS "
            ' followed by the number exactly as built here.
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NISS", " com o NISS " & aluno.SubsidioNumero)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomePai", aluno.Pai)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeMae", aluno.Mae)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "DataNascimento", aluno.Nascimento.To_ddmmyyyy_ZeroPadded)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Freguesia", vFreguesia)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Concelho", vConcelho)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Texto", certificado)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NumProcesso", aluno.NumeroProcesso.ToString)
            ' The school locality is read from the Escola record with key 1, not from the class's
            ' school.
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "ConcelhoEscola", New Escola(1).LocalidadeImpressao)
            ' The certificate date is the current date at print time, written out by
            ' ConstroiDataExtenso with its flag set to False.
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "DataCertidao", Utils.ConstroiDataExtenso(Date.Now, False))

            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "ServicoAdmin", UserHelper.EscolaTipoChefeServicosAdministrativos)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeChefeSA", UserHelper.EscolaNomeChefeServicos)

            ' A birth country is printed only when a nationality value exists, is non-zero and
            ' differs from 620. Every other case falls back to the parish and county sentence. If
            ' both lookups failed, that sentence prints with empty names.
            If aluno.Id_Nacionalidade <> 620 AndAlso aluno.Id_NacionalidadeHasValue AndAlso aluno.Id_Nacionalidade <> 0 Then
                InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "sitioNacimento", " no país " & New Nacionalidade_Misi(aluno.Id_Nacionalidade).Nacionalidade)
            Else
                InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "sitioNacimento", "na freguesia de " + vFreguesia + ", concelho de " + vConcelho)
            End If

            ' Subreport 1 is the footer. It gets the module code plus the school address, phone,
            ' fax and email. The address is built as two FazTexto results joined by " - ".
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "NomeMod", "EFA010")
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "MoradaEscola", Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola))
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "TelEscola", UserHelper.EscolaTelefoneEscola)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "FaxEscola", UserHelper.EscolaFaxEscola)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "EmailEscola", UserHelper.EscolaEmailEscola)
            SendFile(r, "EFA010" & _ext, _tipoDoc)
        End Using

    End Sub

    ''' <summary>
    ''' Builds the financed certificate from the same data and the same sentence rules as
    ''' ImprimeMapa10, but with a different report class. Several formula names differ from the
    ''' non-financed report and must match this template: CargoServicosAdministrativos, Morada,
    ''' Telefone, fax and Email.
    ''' </summary>
    Private Sub ImprimeMapa10b(ByVal pkTurma As Integer, ByVal pkMatricula As Integer)

        Dim utilsGlobal As New UtilService
        'Vai buscar os dados da tabela Turmas
        Dim turma As New Turma(pkTurma)
        'Vai buscar a designação do Curso
        Dim curso As New Curso(turma.Fk_Curso)
        Dim strDesignacao As String
        strDesignacao = curso.Designacao
        If turma.Designacao <> "" Then
            strDesignacao = strDesignacao & " - " & turma.Designacao
        End If

        'Vai buscar os dados da tabela Matricula
        Dim matricula As New Matricula(pkMatricula)
        'Dados do Aluno
        Dim aluno As New IdentAluno(matricula.Fk_Aluno)
        Dim vNaturalidade, vNacionalidade, vFreguesia, vConcelho, vDistrito As String
        vFreguesia = "" : vConcelho = ""

        Dim cod_postal_naturalidade As String = utilsGlobal.DaCodFreguesia(utilsGlobal.TryGetValue(Of Integer)(aluno.Id_Naturalidade, 0))
        Dim concelho_naturalidade As String = Mid(cod_postal_naturalidade, 1, 4)
        vDistrito = Mid(cod_postal_naturalidade, 1, 2)

        Dim misi_concelhos_naturalidade As New Concelhos_Misi(utilsGlobal.DaIDConcelho(concelho_naturalidade))
        Dim misi_freguesia_naturalidade As New Freguesias_Misi(utilsGlobal.DaIDFreguesia(cod_postal_naturalidade))

        If Not misi_concelhos_naturalidade.IsNew Then vConcelho = misi_concelhos_naturalidade.Concelho
        If Not misi_freguesia_naturalidade.IsNew Then vFreguesia = misi_freguesia_naturalidade.Freguesia

        Dim stream As Stream = Nothing
        ' The logos depend on the class's financing value, so different financing gives different
        ' logos on the same certificate.
        Dim dtLogo As DataTable = logotiposHelper.GetDTLogos(turma.Financiamento)

        Using r As New EFA10b_Certidao_Matricula
            'Parametros especificos do relatório
            '--Define o primeiro parágrafo do certificado deacordo com a situação
            Dim certificado As String = ""
            Select Case matricula.Fk_Situacao
                Case 1 'Matriculado
                    certificado = "- Encontra-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + "."
                Case 2 'Anulado
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e anulou a matricula a " & matricula.DataSituacao & "."
                Case 3 'Transferido
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e foi transferido a " & matricula.DataSituacao & "."
                Case 4 'Excluido por faltas
                    certificado = "- Encontrou-se matriculado na turma " + turma.Nome + " no Curso de Educação e Formação de Adultos - " + strDesignacao + " e foi excluido por faltas a " & matricula.DataSituacao & "."
            End Select

            ' Both subreports receive the same logo table here, whereas the non-financed report
            ' gives it only to subreport 0.
            CType(r.Subreports(0), CrystalDecisions.CrystalReports.Engine.ReportDocument).Database.Tables(0).SetDataSource(dtLogo)
            CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument).Database.Tables(0).SetDataSource(dtLogo)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(0), CrystalDecisions.CrystalReports.Engine.ReportDocument), "NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeEscola", UserHelper.EscolaNomeEscolaImpressao)

            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeAluno", aluno.Nome)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NISS", " com o NISS " & aluno.SubsidioNumero)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomePai", aluno.Pai)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeMae", aluno.Mae)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "DataNascimento", aluno.Nascimento.To_ddmmyyyy_ZeroPadded)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Freguesia", vFreguesia)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Concelho", vConcelho)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "Texto", certificado)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NumProcesso", aluno.NumeroProcesso.ToString)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "ConcelhoEscola", New Escola(1).LocalidadeImpressao)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "DataCertidao", Utils.ConstroiDataExtenso(Date.Now, False))

            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "CargoServicosAdministrativos", UserHelper.EscolaTipoChefeServicosAdministrativos)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "NomeChefeSA", UserHelper.EscolaNomeChefeServicos)

            If aluno.Id_Nacionalidade <> 620 AndAlso aluno.Id_NacionalidadeHasValue AndAlso aluno.Id_Nacionalidade <> 0 Then
                InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "sitioNacimento", " no país " & New Nacionalidade_Misi(aluno.Id_Nacionalidade).Nacionalidade)
            Else
                InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r, CrystalDecisions.CrystalReports.Engine.ReportClass), "sitioNacimento", "na freguesia de " + vFreguesia + ", concelho de " + vConcelho)
            End If

            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "NomeMod", "EFA010")
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "Morada", Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola))
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "Telefone", UserHelper.EscolaTelefoneEscola)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "fax", UserHelper.EscolaFaxEscola)
            InovarMais.Core.Web.Extensions.CrystalReports.SetFormula(CType(r.Subreports(1), CrystalDecisions.CrystalReports.Engine.ReportDocument), "Email", UserHelper.EscolaEmailEscola)
            ' The file name is "EFA010" plus the chosen extension, the same as the non-financed
            ' variant, so the two variants download under the same name.
            SendFile(r, "EFA010" & _ext, _tipoDoc)
        End Using


    End Sub

#End Region

#Region "IAmReportButton"

    ''' <summary>
    ''' The long report name is the button's tooltip text, which ties the name to whatever text is
    ''' set on the tooltip for btEFA10.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA10)
        End Get
    End Property

    ''' <summary>
    ''' The short report name is the button's caption.
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA10.Text
        End Get
    End Property

    ''' <summary>
    ''' Overloads the private Print handler by signature. It clicks the button in code, so a caller
    ''' goes through the same selection checks and format dialog as a user would.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA10.PerformClick()
    End Sub

#End Region
End Class
