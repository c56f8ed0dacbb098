' Adds a report button that asks the user for a date, builds the EFA19 attendance report for the
' class and module currently selected in ReportHelper, and sends it as a PDF download. A click or
' an IAmReportButton.Print call reaches Print(), which shows a date dialog whose PassaDatas event
' calls Print(date). That overload picks the school or the professional builder by module type.
' Both builders load lesson summaries, unrecovered absences, enrollment lines and the module's
' teachers. They then emit one report row per student whose enrollment line date equals the chosen
' date.
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports InovarMais.Reporting
Imports Telerik.Reporting
Imports InovarServices
Imports DAL = InovarDal

''' <summary>
''' The button's text and tooltip double as the report's short and long names for IAmReportButton.
''' </summary>
Public Class EFA19
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Properties"
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA01)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA01.Text
        End Get
    End Property

    Private _send As Boolean = True
    ''' <summary>
    ''' Stores the flag and then follows the same dialog-driven path as a button click.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        _send = send
        Print()
    End Sub
#End Region

#Region "Instance Variables"
    Private _pdf As Byte()
#End Region

#Region "Private Event Handlers"
    Private Sub btEFA01_Click(sender As Object, e As EventArgs) Handles btEFA01.Click
        Print()
    End Sub
#End Region

#Region "Methods"
    Private Sub Print()
        'Chama a form que vai buscar a data
        Using form As New JEscolheData()
            ' The handler is attached only for the dialog's lifetime, so the report is built while
            ' ShowDialog is running, when the form raises PassaDatas. It is detached before the
            ' Using block disposes the form.
            AddHandler form.PassaDatas, AddressOf Print
            form.ShowDialog()
            RemoveHandler form.PassaDatas, AddressOf Print
        End Using
    End Sub

    ''' <summary>
    ''' Runs once per PassaDatas event with the chosen date. Class, module and module type are read
    ''' from ReportHelper at this moment, so the surrounding screen must already have set them.
    ''' </summary>
    Private Sub Print(data As Date)
        Dim pLista As New List(Of Relatorios.EFA.EFA019.Formula)

        Dim idTurma = ReportHelper.Reporting_FK_Turma_Avaliacao
        Dim idModulo = ReportHelper.Reporting_FK_Modulo_Avaliacao
        Dim tipoModulo = ReportHelper.Reporting_Tipo_Modulo_Avaliacao
        ' Only the exact string "Escolar" takes the school path; any other type, including an
        ' empty one, is treated as professional.
        Select Case tipoModulo

            Case "Escolar"
                Me.SendFile(GetModuloEscolar(idTurma, idModulo, data).ToPDF, "EFA19.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)

            Case Else
                Me.SendFile(GetModuloProfissional(idTurma, idModulo, data).ToPDF, "EFA19.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)

        End Select
    End Sub

    ''' <summary>
    ''' Builds the school-module report: a header from the discipline, class and module, then one
    ''' Formula row per qualifying student, both passed to EFA019.
    ''' </summary>
    Private Function GetModuloEscolar(idTurma As Integer, idModulo As Integer, data As Date) As Relatorios.EFA.EFA019
        Dim pHeader As New Relatorios.EFA.EFA019.Construtor
        pHeader.Disciplina = (New DAL.DALEducacaoFormacaoAdultos.Disciplina(ReportHelper.Reporting_FK_Disciplina_Avaliacao)).Designacao
        pHeader.MostraDiretor = False
        pHeader.NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        pHeader.IdRelatorio = "EFA19"

        Dim tur As New DAL.DALEducacaoFormacaoAdultos.Turma(idTurma)
        Dim mod_turma As New DAL.DALEducacaoFormacaoAdultos.ModuloTurma(idModulo)
        ' Funded classes get the logo returned by ImagensService for key 1 as the footer image;
        ' unfunded ones leave ImagemRodape unset.
        If tur.Financiamento Then
            Dim service_imagens = New InovarServices.EnsinoBasico.ImagensService()
            Dim dto_imagens = service_imagens.DaLogotiposRelatoriosByte(1)
            pHeader.ImagemRodape = dto_imagens.Logotipo_FundoSocialEuropeu.ToImage()
        End If
        pHeader.Turma = tur.Designacao
        Dim mod_uc = New DAL.DALEducacaoFormacaoAdultos.Modulo(mod_turma.Fk_Modulo)
        pHeader.UCUFCD = mod_uc.CodigoDesignativo & " - " & mod_uc.Designacao
        Dim nome_mediador As String = ""
        ' The mediator is the class director; when no director key is set, the name stays empty on
        ' every row.
        If tur.Fk_ProfessorDirectorTurma <> Nothing Then
            Dim obj_professor As New DAL.DALIDENT.Professor(tur.Fk_ProfessorDirectorTurma)
            nome_mediador = obj_professor.Nome
        End If

        Dim config = New DAL.DALEducacaoFormacaoAdultos.ConfiguracaoDiversos(1)

        Dim service_efa = New InovarServices.EducacaoFormacaoAdultos.EFAService()
        ' Student order follows the alphabetical and class-order flags of configuration record 1.
        Dim pListAluno = service_efa.DaAlunos(idTurma, config.OrdenacaoAlfabetica, config.NumOrdemTurma)

        Dim dataInicioFim As DateTime
        Dim totalHorasSumarios As New TimeSpan

        ' Only this module's summaries marked as school type count toward the hours delivered.
        Dim pListaSumarios = DAL.DALEducacaoFormacaoAdultos.DB.Select().From(DAL.DALEducacaoFormacaoAdultos.Sumario.Schema). _
            Where(DAL.DALEducacaoFormacaoAdultos.Sumario.Columns.Fk_Modulo).IsEqualTo(idModulo).And(DAL.DALEducacaoFormacaoAdultos.Sumario.Columns.TipoModulo).IsEqualTo("Escolar").ExecuteAsCollection(Of DAL.DALEducacaoFormacaoAdultos.SumarioCollection)()

        Dim listSumarios = (From s In pListaSumarios Select s.Pk_Sumario).Distinct().ToList()
        ' The sentinel -1 keeps the IN list non-empty when the module has no summaries.
        listSumarios.Add(-1)
        ' Absences with Recuperada equal to 1 are excluded, so recovered absences do not reduce
        ' attended hours.
        Dim pListaAusencias = DAL.DALEducacaoFormacaoAdultos.DB.Select().From(DAL.DALEducacaoFormacaoAdultos.Ausencia.Schema). _
            Where(DAL.DALEducacaoFormacaoAdultos.Ausencia.Columns.Fk_Sumario).In(listSumarios).And(DAL.DALEducacaoFormacaoAdultos.Ausencia.Columns.Recuperada).IsNotEqualTo(1).ExecuteAsCollection(Of DAL.DALEducacaoFormacaoAdultos.AusenciaCollection).GetList()

        ' Each summary adds its end time minus its start time on its own date. For example,
        ' 09:00–12:00 and 14:00–15:30 give 4.5 hours delivered, the same total for every student.
        For Each item As DAL.DALEducacaoFormacaoAdultos.Sumario In pListaSumarios
            dataInicioFim = item.Data.AddTime(item.HoraInicio)
            totalHorasSumarios += (item.Data.AddTime(item.HoraFim) - dataInicioFim)
        Next
        ' obtem as matriculas
        Dim _linhas As List(Of DAL.DALEducacaoFormacaoAdultos.LinhaMatricula) = New DAL.DALEducacaoFormacaoAdultos.LinhaMatriculaCollection().Where(DAL.DALEducacaoFormacaoAdultos.LinhaMatricula.Columns.Fk_ModuloTurma, idModulo).Load().GetList()

        'obtem lista de professores
        Dim listProfessores = (From p In New DAL.DALEducacaoFormacaoAdultos.ProfessorModuloCollection().Where(DAL.DALEducacaoFormacaoAdultos.ProfessorModulo.Columns.Fk_ModuloTurma, idModulo).Load() Select p.Fk_Professor).Distinct().ToList()
        ' Same sentinel as for summaries, keeping the IN list non-empty when the module has no
        ' assigned teachers.
        listProfessores.Add(-1)
        Dim _leccion As DAL.DALIDENT.ProfessorCollection = New DAL.DALIDENT.ProfessorCollection().Where(DAL.DALIDENT.Professor.Columns.Pk_Professor, SubSonic.Comparison.In, listProfessores).Load()

        ' faz um relatorio para cada aluno
        Dim pFormula As Relatorios.EFA.EFA019.Formula
        Dim pLista As New List(Of Relatorios.EFA.EFA019.Formula)
        ' A student is reported only when an enrollment line for this module exists, its date
        ' parses, and it equals the chosen date; the comparison includes any time part of both
        ' values.
        For Each aluno In pListAluno
            Dim idMatricula = aluno.Pk_Matricula
            Dim idAluno = aluno.idAluno
            Dim linha = _linhas.Find(Function(l) l.Fk_Matricula = idMatricula)

            If (linha Is Nothing) Then
                Continue For
            End If

            If Not IsDate(linha.Data) Then
                Continue For
            End If

            If CDate(linha.Data) <> data Then
                Continue For
            End If

            pFormula = New Relatorios.EFA.EFA019.Formula
            pFormula.Assinaturas = New List(Of Relatorios.EFA.EFA019.Formula.Assinatura)
            ' Every row carries the same signature list, with one entry per teacher assigned to
            ' the module.
            For Each profe In _leccion
                pFormula.Assinaturas.Add(New Relatorios.EFA.EFA019.Formula.Assinatura With {.Assinatura = profe.Nome})
            Next

            pFormula.DataDiretor = ""
            pFormula.DataMediador = ""
            ' Only the school version fills the teacher date, written as a zero-padded day, month
            ' and year from the chosen date.
            pFormula.DataProfessor = data.To_ddmmyyyy_ZeroPadded()
            pFormula.Diretor = UserHelper.EscolaNomePresidente

            ' Nothing gives a zero TimeSpan, the starting point for this student's absence sum.
            Dim timeSumAusencias As TimeSpan = Nothing
            For Each aus In pListaAusencias.FindAll(Function(a) a.Fk_Aluno = idAluno)
                ' HorasAusencia is read as "hours:minutes", and a non-numeric part counts as 0. So
                ' "2:30" adds 2h30m, "3" adds 3h and "x:15" adds 15 minutes.
                Dim resultado As String() = Split(aus.HorasAusencia, ":")

                Dim horas As Integer = 0
                Dim minutos As Integer = 0
                If resultado.Any AndAlso IsNumeric(resultado(0)) Then
                    horas = resultado(0)
                End If
                If resultado.Length > 1 AndAlso IsNumeric(resultado(1)) Then
                    minutos = resultado(1)
                End If
                timeSumAusencias += New TimeSpan(horas, minutos, 0)

            Next
            ' Every emitted row is marked "Certificada"; no condition is checked here.
            pFormula.Observacao = "Certificada"

            ' Attended hours are delivered hours minus unrecovered absences, as decimal hours
            ' rounded to two places away from zero. For example, 4.5 h delivered with 1:20 absent
            ' gives 3.1666… and prints 3.17. ToString uses the current culture's decimal
            ' separator.
            pFormula.HorasAssistidas = Math.Round((totalHorasSumarios - timeSumAusencias).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            pFormula.HorasDadas = Math.Round(totalHorasSumarios.TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            pFormula.Mediador = nome_mediador
            pFormula.NomeAluno = aluno.Nome
            pFormula.Numero = aluno.NumOrdem.ToString()


            pLista.Add(pFormula)
        Next
        Dim report As New Relatorios.EFA.EFA019(pLista, pHeader)

        Return report

    End Function


    ''' <summary>
    ''' Professional-module counterpart of GetModuloEscolar. It reads the UFCD-side tables
    ''' (ModuloUfcdTurma, LinhaMatriculaUfcd, ProfessorUfcd) and takes the UCUFCD header from
    ''' Cursos_Ufcd. It sets neither IdRelatorio nor a footer logo.
    ''' </summary>
    Private Function GetModuloProfissional(idTurma As Integer, idModulo As Integer, data As Date) As Relatorios.EFA.EFA019
        Dim pHeader As New Relatorios.EFA.EFA019.Construtor
        pHeader.Disciplina = (New DAL.DALEducacaoFormacaoAdultos.Disciplina(ReportHelper.Reporting_FK_Disciplina_Avaliacao)).Designacao
        pHeader.MostraDiretor = False
        pHeader.NomeEscola = UserHelper.EscolaNomeEscolaImpressao

        Dim tur As New DAL.DALEducacaoFormacaoAdultos.Turma(idTurma)
        Dim mod_turma As New DAL.DALEducacaoFormacaoAdultos.ModuloUfcdTurma(idModulo)

        pHeader.Turma = tur.Designacao
        pHeader.UCUFCD = (New DAL.DALMISI.Cursos_Ufcd(mod_turma.Fk_Modulo)).Ufcd
        Dim nome_mediador As String = ""
        If tur.Fk_ProfessorDirectorTurma <> Nothing Then
            Dim obj_professor As New DAL.DALIDENT.Professor(tur.Fk_ProfessorDirectorTurma)
            nome_mediador = obj_professor.Nome
        End If

        Dim config = New DAL.DALEducacaoFormacaoAdultos.ConfiguracaoDiversos(1)

        Dim service_efa = New InovarServices.EducacaoFormacaoAdultos.EFAService()
        Dim pListAluno = service_efa.DaAlunos(idTurma, config.OrdenacaoAlfabetica, config.NumOrdemTurma)

        Dim dataInicioFim As DateTime
        Dim totalHorasSumarios As New TimeSpan

        ' Summaries must be marked as professional type for this module's key to count toward
        ' hours delivered.
        Dim pListaSumarios = DAL.DALEducacaoFormacaoAdultos.DB.Select().From(DAL.DALEducacaoFormacaoAdultos.Sumario.Schema). _
            Where(DAL.DALEducacaoFormacaoAdultos.Sumario.Columns.Fk_Modulo).IsEqualTo(idModulo).And(DAL.DALEducacaoFormacaoAdultos.Sumario.Columns.TipoModulo).IsEqualTo("Profissional").ExecuteAsCollection(Of DAL.DALEducacaoFormacaoAdultos.SumarioCollection)()

        Dim listSumarios = (From s In pListaSumarios Select s.Pk_Sumario).Distinct().ToList()
        ' Same -1 sentinel, so the absence query has at least one summary key to compare against.
        listSumarios.Add(-1)
        Dim pListaAusencias = DAL.DALEducacaoFormacaoAdultos.DB.Select().From(DAL.DALEducacaoFormacaoAdultos.Ausencia.Schema). _
            Where(DAL.DALEducacaoFormacaoAdultos.Ausencia.Columns.Fk_Sumario).In(listSumarios).And(DAL.DALEducacaoFormacaoAdultos.Ausencia.Columns.Recuperada).IsNotEqualTo(1).ExecuteAsCollection(Of DAL.DALEducacaoFormacaoAdultos.AusenciaCollection).GetList()

        For Each item As DAL.DALEducacaoFormacaoAdultos.Sumario In pListaSumarios
            dataInicioFim = item.Data.AddTime(item.HoraInicio)
            totalHorasSumarios += (item.Data.AddTime(item.HoraFim) - dataInicioFim)
        Next
        ' obtem as matriculas
        Dim _linhas As List(Of DAL.DALEducacaoFormacaoAdultos.LinhaMatriculaUfcd) = New DAL.DALEducacaoFormacaoAdultos.LinhaMatriculaUfcdCollection().Where(DAL.DALEducacaoFormacaoAdultos.LinhaMatriculaUfcd.Columns.Fk_ModuloUfcdTurma, idModulo).Load().GetList()

        'obtem lista de professores
        Dim listProfessores = (From p In New DAL.DALEducacaoFormacaoAdultos.ProfessorUfcdCollection().Where(DAL.DALEducacaoFormacaoAdultos.ProfessorUfcd.Columns.Fk_ModuloUfcdTurma, idModulo).Load() Select p.Fk_Professor).Distinct().ToList()
        listProfessores.Add(-1)
        Dim _leccion As DAL.DALIDENT.ProfessorCollection = New DAL.DALIDENT.ProfessorCollection().Where(DAL.DALIDENT.Professor.Columns.Pk_Professor, SubSonic.Comparison.In, listProfessores).Load()

        ' faz um relatorio para cada aluno
        Dim pFormula As Relatorios.EFA.EFA019.Formula
        Dim pLista As New List(Of Relatorios.EFA.EFA019.Formula)
        ' Same filter as the school version: the student needs a UFCD enrollment line whose date
        ' equals the chosen date.
        For Each aluno In pListAluno
            Dim idMatricula = aluno.Pk_Matricula
            Dim idAluno = aluno.idAluno
            Dim linha = _linhas.Find(Function(l) l.Fk_Matricula = idMatricula)

            If (linha Is Nothing) Then
                Continue For
            End If

            If Not IsDate(linha.Data) Then
                Continue For
            End If

            If CDate(linha.Data) <> data Then
                Continue For
            End If

            pFormula = New Relatorios.EFA.EFA019.Formula
            pFormula.Assinaturas = New List(Of Relatorios.EFA.EFA019.Formula.Assinatura)
            For Each profe In _leccion
                pFormula.Assinaturas.Add(New Relatorios.EFA.EFA019.Formula.Assinatura With {.Assinatura = profe.Nome})
            Next

            pFormula.DataDiretor = ""
            pFormula.DataMediador = ""
            ' Unlike the school version, the teacher date is left blank here.
            pFormula.DataProfessor = ""
            pFormula.Diretor = UserHelper.EscolaNomePresidente

            Dim timeSumAusencias As TimeSpan = Nothing
            For Each aus In pListaAusencias.FindAll(Function(a) a.Fk_Aluno = idAluno)
                Dim resultado As String() = Split(aus.HorasAusencia, ":")

                Dim horas As Integer = 0
                Dim minutos As Integer = 0
                If resultado.Any AndAlso IsNumeric(resultado(0)) Then
                    horas = resultado(0)
                End If
                If resultado.Length > 1 AndAlso IsNumeric(resultado(1)) Then
                    minutos = resultado(1)
                End If
                timeSumAusencias += New TimeSpan(horas, minutos, 0)

            Next
            pFormula.Observacao = "Certificada"

            ' Same subtraction and two-place rounding as the school version, based on professional
            ' summaries only.
            pFormula.HorasAssistidas = Math.Round((totalHorasSumarios - timeSumAusencias).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            pFormula.HorasDadas = Math.Round(totalHorasSumarios.TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            pFormula.Mediador = nome_mediador
            pFormula.NomeAluno = aluno.Nome
            pFormula.Numero = aluno.NumOrdem.ToString()


            pLista.Add(pFormula)
        Next
        ' The report receives rows only for students who passed the filters; if none did, it is
        ' built with an empty list.
        Dim report As New Relatorios.EFA.EFA019(pLista, pHeader)

        Return report

    End Function


#End Region



End Class
