' Builds the EFA019 report for the class module currently selected in ReportHelper and publishes
' it as a PDF, after the user picks a date. Print(send) stores the send flag and opens the
' JEscolheData dialog. That dialog's PassaDatas event calls Print(date), which picks the
' school-module or professional-module builder from the module type. Each builder totals the hours
' of the module's sessions, subtracts each student's non-recovered absences, and adds one row per
' student whose enrolment line carries the chosen date. The bytes returned by PublishWithFileName
' are kept in _pdf and exposed through PDF.
Imports System.Collections.Generic
Imports Relatorios
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Reporting
Imports InovarServices.Extensions

Public Class EFA019
    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton
    'implemta a interface IAmReportButton para poder ter os metodos de acesso ao relatorio

    Private _send As Boolean = True
    ''' <summary>
    ''' Stays Nothing until Print(date) has run at least once; each run replaces the previous bytes.
    ''' </summary>
    Private _pdf As Byte()

    Private sReports As New InovarServices.EducacaoFormacaoAdultos.ReportService

    Public Sub New()

        ' ButtonToolTip is left empty, so NomeExtensoRelatorio returns an empty string.
        NomeOriginalBotao = "EFA019"
        ButtonToolTip = ""
        ButtonText = "EFA019"
        SetActionToPrintClick(AddressOf Print)

    End Sub

    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0
    Private _conclusao As Boolean
    Private _word As Boolean

    ''' <summary>
    ''' Stores the flag first, because Print(date) reads _send when it publishes.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print


        _send = send
        Print()


    End Sub


    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ButtonToolTip
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.ButtonText
        End Get
    End Property
    ''' <summary>
    ''' Returns the bytes from the most recent Print(date), or Nothing if no date has been passed
    ''' yet.
    ''' </summary>
    Public ReadOnly Property PDF As Byte()
        Get
            Return _pdf

        End Get
    End Property

    Public Property _ordenaPorOrdem As Boolean

    ''' <summary>
    ''' Creates a fresh form on every call, so the PassaDatas handler is attached once per dialog
    ''' and never piles up on a shared instance.
    ''' </summary>
    Private Sub Print()

        Dim form As New JEscolheData
        AddHandler form.PassaDatas, AddressOf Print
        form.ShowDialog()

    End Sub
    ''' <summary>
    ''' The class, module and module type are read from ReportHelper, not passed in, so they must be
    ''' set before the date is chosen.
    ''' </summary>
    Private Sub Print(ByVal data As Date)

        Dim formulas As List(Of EFA.EFA019.Formula) = New List(Of EFA.EFA019.Formula)

        Dim idTurma As Integer = ReportHelper.Reporting_FK_Turma_Avaliacao
        Dim idModulo As Integer = ReportHelper.Reporting_FK_Modulo_Avaliacao
        Dim tipoModulo As String = ReportHelper.Reporting_Tipo_Modulo_Avaliacao
        ' The match is exact and case-sensitive; any other value, including an empty one, goes to
        ' the professional builder. Both branches publish under the name EFA19 with a .pdf
        ' extension.
        Select Case tipoModulo
            Case "Escolar"
                _pdf = PublishWithFileName(Me.GetModuloEscolar(idTurma, idModulo, data), _send, DownloadContentType.PDFs, ".pdf", "EFA19")
            Case Else
                _pdf = PublishWithFileName(Me.GetModuloProfissional(idTurma, idModulo, data), _send, DownloadContentType.PDFs, ".pdf", "EFA19")

        End Select

    End Sub

    ''' <summary>
    ''' Here idModulo is a ModuloTurma key; the catalogue Modulo is reached through its Fk_Modulo.
    ''' </summary>
    Private Function GetModuloEscolar(idTurma As Integer, idModulo As Integer, data As Date) As EFA.EFA019

        'aqui vamos ter que ir buscar alguns dados 
        'ir buscar a informação aos SUMARIOS dados nos dias  e ver ass AUSENCIAS 
        'ir buscar professor  da turma
        'ir buscar professor do modulo para o painel de assinaturas
        Dim relatorio As New EFA.EFA019.Construtor
        relatorio.Disciplina = (New InovarDal.DALEducacaoFormacaoAdultos.Disciplina(ReportHelper.Reporting_FK_Disciplina_Avaliacao)).Designacao
        relatorio.MostraDiretor = False

        relatorio.NomeEscola = UserHelper.EscolaNomeEscolaImpressao
        ' IdRelatorio is set only in this branch; the professional builder leaves it unset.
        relatorio.IdRelatorio = "EFA19"

        Dim turmaAtual As New Turma(idTurma)
        Dim moduloDaTurma As New ModuloTurma(idModulo)

        ' The footer image is added only for financed classes.
        If turmaAtual.Financiamento Then
            Dim ISFLogo As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte = (New InovarServices.EnsinoBasico.ImagensService).DaLogotiposRelatoriosByte(1)
            relatorio.ImagemRodape = ISFLogo.Logotipo_FundoSocialEuropeu.ToImage
        End If
        relatorio.Turma = turmaAtual.Designacao

        Dim moduloEscolar As New Modulo(moduloDaTurma.Fk_Modulo)
        relatorio.UCUFCD = String.Concat(moduloEscolar.CodigoDesignativo, " - ", moduloEscolar.Designacao)

        Dim mediador As String = ""
        ' A director key of 0 leaves the mediator name empty on every row.
        If turmaAtual.Fk_ProfessorDirectorTurma <> 0 Then
            mediador = (New Professor(turmaAtual.Fk_ProfessorDirectorTurma)).Nome
        End If
        Dim configuracao As New ConfiguracaoDiversos(1)
        ' The ordering flags come from the configuration row, so row order follows that setting.
        Dim alunos As List(Of InovarServices.DALDTOs.DTOAlunosMatricula) = (New InovarServices.EducacaoFormacaoAdultos.EFAService).DaAlunos(idTurma, configuracao.OrdenacaoAlfabetica, configuracao.NumOrdemTurma)
        ' Sessions are summed over the whole module, not over the chosen date, and the same total
        ' is shared by every student row. For example, sessions of 09:00–10:30 and 14:00–16:00
        ' give 3.5 hours.
        Dim horasDadas As TimeSpan = New TimeSpan
        Dim sumariosColl As SumarioCollection = DALEducacaoFormacaoAdultos.DB.Select().From(Sumario.Schema).Where(Sumario.Columns.Fk_Modulo).IsEqualTo(idModulo).And(Sumario.Columns.TipoModulo).IsEqualTo("Escolar").ExecuteAsCollection(Of SumarioCollection)()
        Dim idsSumarios As List(Of Integer) = sumariosColl.Select(Function(x) x.Pk_Sumario).Distinct().ToList()
        ' Only absences on this module's sessions count, and those with Recuperada = 1 are
        ' excluded, so recovered hours are not subtracted.
        Dim ausencias As List(Of DALEducacaoFormacaoAdultos.Ausencia) = DALEducacaoFormacaoAdultos.DB.Select().From(Ausencia.Schema).Where(Ausencia.Columns.Fk_Sumario).In(idsSumarios).And(Ausencia.Columns.Recuperada).IsNotEqualTo(1).ExecuteAsCollection(Of AusenciaCollection)().GetList()
        For Each sumarioAtual As Sumario In sumariosColl
            Dim dataInicio As DateTime = sumarioAtual.Data.AddTime(sumarioAtual.HoraInicio)
            Dim dataFim As DateTime = sumarioAtual.Data.AddTime(sumarioAtual.HoraFim)

            horasDadas = horasDadas.Add(dataFim - dataInicio)

        Next


        ' Find later returns only the first line for a matricula, so a duplicate line for the same
        ' student is ignored.
        Dim linhasMatricula As List(Of LinhaMatricula) = New LinhaMatriculaCollection().Where(LinhaMatricula.Columns.Fk_ModuloTurma, idModulo).Load().GetList()

        Dim idsProfessores As List(Of Integer) = (From a As ProfessorModulo In New ProfessorModuloCollection().Where(ProfessorModulo.Columns.Fk_ModuloTurma, idModulo).Load() Select a.Fk_Professor).Distinct().ToList()
        ' The -1 keeps the IN list from ever being empty, even when the module has no teachers
        ' assigned.
        idsProfessores.Add(-1)
        Dim professoresModulo As ProfessorCollection = New ProfessorCollection().Where(Professor.Columns.Pk_Professor, SubSonic.Comparison.In, idsProfessores).Load()


        Dim formulas As New List(Of EFA.EFA019.Formula)


        For Each aluno As InovarServices.DALDTOs.DTOAlunosMatricula In alunos
            ' A student appears only if an enrolment line exists and its Data parses as a date
            ' equal to the chosen one. The comparison uses the full value, so a stored time of day
            ' that differs from the picked value also excludes the student.
            Dim linha As LinhaMatricula = linhasMatricula.Find(Function(x) x.Fk_Matricula = aluno.Pk_Matricula)
            If linha Is Nothing Then
                Continue For
            End If
            If Not IsDate(linha.Data) OrElse CDate(linha.Data) <> data Then
                Continue For
            End If
            Dim form As New EFA.EFA019.Formula()
            form.Assinaturas = New List(Of EFA.EFA019.Formula.Assinatura)
            ' Each row gets one signature slot per module teacher, in the order the collection
            ' loaded them.
            For Each prof As Professor In professoresModulo
                form.Assinaturas.Add(New EFA.EFA019.Formula.Assinatura() With {.Assinatura = prof.Nome})
            Next

            form.DataDiretor = ""
            form.DataMediador = ""
            ' In this builder the teacher date is the chosen date; the professional builder leaves
            ' it empty.
            form.DataProfessor = CDate(data).To_ddmmyyyy_ZeroPadded
            form.Diretor = UserHelper.EscolaNomePresidente

            Dim horasAusencia As TimeSpan = New TimeSpan
            ' Absences are matched by idAluno, while enrolment lines are matched by Pk_Matricula.
            For Each ausenciaAluno As Ausencia In ausencias.FindAll(Function(x) x.Fk_Aluno = aluno.idAluno)
                ' HorasAusencia is read as "h:m": "2:30" adds 2h30m, "3" adds 3h. A non-numeric
                ' part counts as 0, and anything after a second colon is ignored.
                Dim horas() As String = Strings.Split(ausenciaAluno.HorasAusencia, ":")
                Dim iHoras As Integer = 0
                Dim iMinutos As Integer = 0

                If horas.Any AndAlso IsNumeric(horas(0)) Then iHoras = CInt(horas(0))
                If horas.Length > 1 AndAlso IsNumeric(horas(1)) Then iMinutos = CInt(horas(1))

                horasAusencia += New TimeSpan(iHoras, iMinutos, 0)
            Next
            ' Every included row is marked "Certificada", whatever the attendance.
            form.Observacao = ("Certificada")
            ' Attended hours are given hours minus absences, rounded to two decimals away from
            ' zero. For example, 10 hours minus 0:20 gives 9.666…, shown as 9.67. If absences
            ' exceed given hours the result is negative. ToString uses the current culture's
            ' decimal separator.
            form.HorasAssistidas = Math.Round((horasDadas - horasAusencia).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            form.HorasDadas = Math.Round((horasDadas).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            form.Mediador = mediador
            form.NomeAluno = aluno.Nome
            form.Numero = aluno.NumOrdem.ToString()
            formulas.Add(form)
        Next

        Return New EFA.EFA019(formulas, relatorio)

    End Function

    ''' <summary>
    ''' Same flow as GetModuloEscolar, but idModulo is a ModuloUfcdTurma key, and enrolment lines
    ''' and teachers come from the UFCD tables. No footer logo or IdRelatorio is set.
    ''' </summary>
    Private Function GetModuloProfissional(idTurma As Integer, idModulo As Integer, data As Date) As EFA.EFA019

        'aqui vamos ter que ir buscar alguns dados 
        'ir buscar a informação aos SUMARIOS dados nos dias  e ver ass AUSENCIAS 
        'ir buscar professor  da turma
        'ir buscar professor do modulo para o painel de assinaturas
        Dim relatorio As New EFA.EFA019.Construtor
        relatorio.Disciplina = (New InovarDal.DALEducacaoFormacaoAdultos.Disciplina(ReportHelper.Reporting_FK_Disciplina_Avaliacao)).Designacao
        relatorio.MostraDiretor = False

        relatorio.NomeEscola = UserHelper.EscolaNomeEscolaImpressao

        Dim turmaAtual As New Turma(idTurma)
        Dim moduloDaTurma As New ModuloUfcdTurma(idModulo)
        relatorio.Turma = turmaAtual.Designacao
        ' UCUFCD here holds the course UFCD value only, without the code-and-name join used for
        ' school modules.
        relatorio.UCUFCD = New InovarDal.DALMISI.Cursos_Ufcd(moduloDaTurma.Fk_Modulo).Ufcd

        Dim mediador As String = ""
        If turmaAtual.Fk_ProfessorDirectorTurma <> 0 Then
            mediador = (New Professor(turmaAtual.Fk_ProfessorDirectorTurma)).Nome
        End If
        Dim configuracao As New ConfiguracaoDiversos(1)
        Dim alunos As List(Of InovarServices.DALDTOs.DTOAlunosMatricula) = (New InovarServices.EducacaoFormacaoAdultos.EFAService).DaAlunos(idTurma, configuracao.OrdenacaoAlfabetica, configuracao.NumOrdemTurma)
        Dim horasDadas As TimeSpan = New TimeSpan
        ' Only sessions tagged "Profissional" for this module are counted. A session with the same
        ' module key but tagged "Escolar" would not be counted here.
        Dim sumariosColl As SumarioCollection = DALEducacaoFormacaoAdultos.DB.Select().From(Sumario.Schema).Where(Sumario.Columns.Fk_Modulo).IsEqualTo(idModulo).And(Sumario.Columns.TipoModulo).IsEqualTo("Profissional").ExecuteAsCollection(Of SumarioCollection)()
        Dim idsSumarios As List(Of Integer) = sumariosColl.Select(Function(x) x.Pk_Sumario).Distinct().ToList()
        Dim ausencias As List(Of DALEducacaoFormacaoAdultos.Ausencia) = DALEducacaoFormacaoAdultos.DB.Select().From(Ausencia.Schema).Where(Ausencia.Columns.Fk_Sumario).In(idsSumarios).And(Ausencia.Columns.Recuperada).IsNotEqualTo(1).ExecuteAsCollection(Of AusenciaCollection)().GetList()
        For Each sumarioAtual As Sumario In sumariosColl
            Dim dataInicio As DateTime = sumarioAtual.Data.AddTime(sumarioAtual.HoraInicio)
            Dim dataFim As DateTime = sumarioAtual.Data.AddTime(sumarioAtual.HoraFim)

            horasDadas = horasDadas.Add(dataFim - dataInicio)

        Next


        Dim linhasMatricula As List(Of LinhaMatriculaUfcd) = New LinhaMatriculaUfcdCollection().Where(LinhaMatriculaUfcd.Columns.Fk_ModuloUfcdTurma, idModulo).Load().GetList()

        Dim idsProfessores As List(Of Integer) = (From a As ProfessorUfcd In New ProfessorUfcdCollection().Where(ProfessorUfcd.Columns.Fk_ModuloUfcdTurma, idModulo).Load() Select a.Fk_Professor).Distinct().ToList()
        ' Same guard as in the school builder: the IN list always holds at least one value.
        idsProfessores.Add(-1)
        Dim professoresModulo As ProfessorCollection = New ProfessorCollection().Where(Professor.Columns.Pk_Professor, SubSonic.Comparison.In, idsProfessores).Load()


        Dim formulas As New List(Of EFA.EFA019.Formula)


        For Each aluno As InovarServices.DALDTOs.DTOAlunosMatricula In alunos
            Dim linha As LinhaMatriculaUfcd = linhasMatricula.Find(Function(x) x.Fk_Matricula = aluno.Pk_Matricula)
            If linha Is Nothing Then
                Continue For
            End If
            If Not IsDate(linha.Data) OrElse CDate(linha.Data) <> data Then
                Continue For
            End If
            Dim form As New EFA.EFA019.Formula()
            form.Assinaturas = New List(Of EFA.EFA019.Formula.Assinatura)
            For Each prof As Professor In professoresModulo
                form.Assinaturas.Add(New EFA.EFA019.Formula.Assinatura() With {.Assinatura = prof.Nome})
            Next

            form.DataDiretor = ""
            form.DataMediador = ""
            ' The teacher date stays empty here, unlike the school builder, which prints the
            ' chosen date.
            form.DataProfessor = ""
            form.Diretor = UserHelper.EscolaNomePresidente

            Dim horasAusencia As TimeSpan = New TimeSpan
            ' Absence parsing and subtraction match the school builder, so a change to the "h:m"
            ' handling must be made in both places.
            For Each ausenciaAluno As Ausencia In ausencias.FindAll(Function(x) x.Fk_Aluno = aluno.idAluno)
                Dim horas() As String = Strings.Split(ausenciaAluno.HorasAusencia, ":")
                Dim iHoras As Integer = 0
                Dim iMinutos As Integer = 0

                If horas.Any AndAlso IsNumeric(horas(0)) Then iHoras = CInt(horas(0))
                If horas.Length > 1 AndAlso IsNumeric(horas(1)) Then iMinutos = CInt(horas(1))

                horasAusencia += New TimeSpan(iHoras, iMinutos, 0)
            Next
            form.Observacao = ("Certificada")
            ' Rounding and formatting match the school builder: two decimals, midpoint away from
            ' zero, current-culture text.
            form.HorasAssistidas = Math.Round((horasDadas - horasAusencia).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            form.HorasDadas = Math.Round((horasDadas).TotalHours, 2, MidpointRounding.AwayFromZero).ToString()
            form.Mediador = mediador
            form.NomeAluno = aluno.Nome
            form.Numero = aluno.NumOrdem.ToString()
            formulas.Add(form)
        Next

        Return New EFA.EFA019(formulas, relatorio)

    End Function
End Class
