' Builds the minutes of a class council meeting for the acta selected in
' ReportHelper.Reporting_PK_EquipaPedagogicaActa, as either PDF or Word. The click action runs the
' parameterless Print, which checks the selection and opens JEscolhe_SeparaActaReuniao filled with
' the acta's class. When the dialog raises SelecionouOpcoes, PrePrint stores the chosen content
' type and extension and calls the four-argument Print. That overload loads the acta, class,
' course, president and secretary, and builds the agenda table (ImprimeMapa109) and the member
' table (ImprimirMapa111). It then fills an EFA024.Formula, adds the page, publishes it and keeps
' the bytes in _pdf. _tipo and _extensao must be set before that overload runs, because it reads
' them.
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_
Imports Relatorios.EFA
Imports InovarDal.DALIDENT
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Public Class EFA018

    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

    Dim _send As Boolean = True
    Dim _pdf() As Byte
    Dim sReports As New ReportService

    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0

    Dim _conclusao As Boolean
    Dim _word As Boolean

    ''' <summary>
    ''' Set by PrePrint from the dialog's choice and read by the four-argument Print. Until a choice
    ''' is made it holds the enum's default value.
    ''' </summary>
    Dim _tipo As DownloadContentType
    Dim _extensao As String

    Public Sub New()
        MyBase.New()

        Me.NomeOriginalBotao = "EFA018"
        Me.ButtonToolTip = "Ata da Reunião do Conselho de Turma"
        Me.ButtonText = "EFA018"
        Me.SetActionToPrintClick(AddressOf Print)
    End Sub

    ''' <summary>
    ''' envio automatico
    ''' </summary>
    Public Overloads Sub Print(ByVal send As Boolean)
        ' Stored before the dialog flow starts so that the later publish call uses it. It is not
        ' reset afterwards.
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

    Public ReadOnly Property PDF As Byte() Implements IAmReportButton.PDF
        Get
            Return _pdf
        End Get
    End Property

    Public Property _ordenaPorOrdem As Boolean

    Private Overloads Sub Print()

        ' A zero key means no acta is selected. The user is warned and no dialog opens.
        If ReportHelper.Reporting_PK_EquipaPedagogicaActa = 0 Then
            MyMsg.W("Não selecionou a convocatória.")
            Exit Sub
        End If

        Dim folha As New JEscolhe_SeparaActaReuniao()
        ' The report is only built once the dialog raises SelecionouOpcoes. The handler is
        ' attached before the dialog is shown so that its selection reaches PrePrint.
        AddHandler folha.SelecionouOpcoes, AddressOf PrePrint

        Dim dados As New EquipaPedagogicaActas(ReportHelper.Reporting_PK_EquipaPedagogicaActa)
        ' The dialog is populated with the class key of the selected acta.
        folha.PopulateForm(dados.Fk_Turma)

        folha.ShowDialog()

    End Sub

    ''' <summary>
    ''' folhaSeparada ends up as EmduasPaginas in the report. l holds the Pk_Professor keys that
    ''' ImprimirMapa111 lists as council members.
    ''' </summary>
    Private Sub PrePrint(folhaSeparada As Boolean, comrodape As Boolean, tipo As DownloadContentType, extensao As String, l As List(Of Integer))
        Me.Cursor = Cursors.WaitCursor

        ' Kept in fields rather than passed on, because the four-argument Print reads them both
        ' for adding the page and for publishing.
        _tipo = tipo
        _extensao = extensao

        Print(ReportHelper.Reporting_PK_EquipaPedagogicaActa, folhaSeparada, comrodape, l)

        Me.Cursor = Cursors.Default
    End Sub

    Private Overloads Sub Print(pkEquipa As Integer, folhaSeparada As Boolean, comrodape As Boolean, l As List(Of Integer))
        Dim dummy As EquipaPedagogicaActas = New EquipaPedagogicaActas(pkEquipa)

        Dim turma As New Turma(dummy.Fk_Turma)

        Dim cursoNome As String = New Curso(turma.Fk_Curso).Designacao

        Dim utils As New InovarServices.GLOBAL_.UtilService

        Dim dtImpressao As DataTable = ImprimeMapa109(pkEquipa)
        Dim dtImpressao2 As DataTable = ImprimirMapa111(pkEquipa, dummy.Fk_Turma, l)

        Dim tipo As EFA024.TipoRelatorio
        Dim r As New EFA024(tipo, "EB111")

        Dim listMembro = dtImpressao2.ToTypedList(Of EFA024.Formula.MembroCT)()
        Dim listOT = dtImpressao.ToTypedList(Of EFA024.Formula.OrdemTrabalho)()

        Dim cr As EFA024.Formula
        ' HoraAta expects Hora as "hh:mm". For example, "14:30" splits into 14 and 30, which
        ' become the written-out words for each number joined by " horas e " and followed by "
        ' minutos". A Hora without a colon makes the index 1 lookup fail. Ano and DiadoMes are
        ' also written out in words and lower-cased.
        cr = (
            New EFA024.Formula() With {
                 .Ano = utils.PorExtenso2(dummy.Data.Year).ToLower(),
                 .AnoLetivo = "",
                 .AssuntosTratados = "",
                 .CargoDireccao = UserHelper.EscolaTipoOrgaoGestao,
                 .DiadoMes = utils.PorExtenso2(dummy.Data.Day).ToLower(),
                 .EmduasPaginas = folhaSeparada,
                 .HoraAta = utils.PorExtenso2(CInt(Split(dummy.Hora, ":")(0))).ToLower() & " horas e " & utils.PorExtenso2(CInt(Split(dummy.Hora, ":")(1))).ToLower & " minutos",
                 .ListaMembrosConselhoTurma = listMembro,
                 .ListaOT = listOT,
                 .Mes = utils.DaNomeMes(dummy.Data.Month, False),
                 .NAta = dummy.NumAta,
                 .NomeCurso = cursoNome,
                 .NomeEscola = UserHelper.EscolaNomeEscolaImpressao,
                 .Periodo = "",
                 .PresidenteEscola = New InovarDal.DALIDENT.Professor(dummy.Fk_Presidente).Nome,
                 .Secretario = New InovarDal.DALIDENT.Professor(dummy.Fk_Secretario).Nome,
                 .Turma = turma.Nome
        }
        )

        r.SetToReport(cr)

        ' Only the PDF and WORD types add the report page. Any other type reaches publishing with
        ' no page added here.
        If _tipo = DownloadContentType.PDF Then
            AddPage(r, DownloadContentType.PDF)
        ElseIf _tipo = DownloadContentType.WORD Then
            AddPage(r, DownloadContentType.WORD)
        End If

        ' Publishes with the chosen type and extension under the name "EFA018". The bytes land in
        ' _pdf even when Word was chosen.
        _pdf = PublishWithFileName(_send, _tipo, _extensao,
                    "EFA018")

        ' Both tables are disposed only after publishing, once the report has been built from
        ' them.
        dtImpressao.Dispose()
        dtImpressao2.Dispose()

    End Sub

    ''' <summary>
    ''' Same numbering as in the convocation: one String row per agenda item, counted from 1.
    ''' </summary>
    Public Function ImprimeMapa109(ByVal pkEquipaPedagogica As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("NumeroPonto", GetType(String))
        dt.Columns.Add("DescricaoPonto", GetType(String))
        dt.AcceptChanges()

        Dim oCol As New InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOrdemTrabalhosCollection
        oCol.Where(InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, pkEquipaPedagogica)
        oCol.Load()

        Dim n As Integer = 0
        For Each provider As InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOrdemTrabalhos In oCol
            n += 1
            dt.Rows.Add(n, provider.OrdemTrabalhos)
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>
    ''' Builds the member list: first one row per chosen professor with an empty Disciplina, then
    ''' one row per extra element recorded on the acta. Extra elements take their Disciplina and
    ''' Professor columns, read through row.Try. pkTurma is accepted but not read here.
    ''' </summary>
    Public Function ImprimirMapa111(ByVal pkEquipaPedagogicaActa As Integer, ByVal pkTurma As Integer, l As List(Of Integer)) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Disciplina", GetType(String))
        dt.Columns.Add("Docente", GetType(String))
        dt.AcceptChanges()

        ' Loads only the professors whose keys are in l, in the order the query returns them.
        Dim oColMembroCT As ProfessorCollection = (New ProfessorCollection).Where(Professor.Columns.Pk_Professor, SubSonic.Comparison.In, l).Load()

        For Each cad As Professor In oColMembroCT
            dt.Rows.Add("", cad.Nome)
        Next

        Dim oColOutrosElementos As DataTable = (New EquipaPedagogicaActasOutrosElementosCollection).Where(EquipaPedagogicaActasOutrosElementos.Columns.Fk_EquipaPedagogicaActas, pkEquipaPedagogicaActa).Load.ToDataTable

        For Each row As DataRow In oColOutrosElementos.Rows
            dt.Rows.Add(row.Try(EquipaPedagogicaActasOutrosElementos.Columns.Disciplina), row.Try(EquipaPedagogicaActasOutrosElementos.Columns.Professor))
        Next

        Return dt
    End Function

End Class
