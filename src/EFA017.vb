' Builds and publishes the meeting convocation PDF for the acta selected in
' ReportHelper.Reporting_PK_EquipaPedagogicaActa. The parameterless Print is the button's click
' action. It checks that an acta is selected, shows the wait cursor and calls Print(pkEquipa).
' That overload loads the acta, its class and its room abbreviation, and numbers the agenda items
' through ImprimeMapa109. It then fills an EFA023.Formula and publishes it, keeping the returned
' bytes in _pdf for the PDF property.
Imports Gizmox.WebGUI.Forms
Imports Relatorios.EFA
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Public Class EFA017

    Inherits ButtonReport_Profissional_Telerik
    Implements IAmReportButton

    ''' <summary>
    ''' Handed to PublishWithFileName on every print. It starts True and keeps whatever value the
    ''' last Print(send) call stored.
    ''' </summary>
    Dim _send As Boolean = True
    ''' <summary>
    ''' Holds the bytes returned by the latest publish. It is Nothing until a print completes and is
    ''' left untouched when no acta is selected.
    ''' </summary>
    Dim _pdf() As Byte
    Dim sReports As New ReportService

    Dim _IDAluno As Integer = 0
    Dim _IDTurma As Integer = 0

    Dim _conclusao As Boolean
    Dim _word As Boolean

    Public Sub New()
        MyBase.New()

        Me.NomeOriginalBotao = "EFA017"
        Me.ButtonToolTip = "Convocatória"
        Me.ButtonText = "EFA017"
        Me.SetActionToPrintClick(AddressOf Print)
    End Sub

    ''' <summary>
    ''' envio automatico
    ''' </summary>
    Public Overloads Sub Print(ByVal send As Boolean)
        ' The flag is stored before the parameterless Print runs so that the publish call picks it
        ' up. It is never reset, so later button clicks reuse it.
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

        ' A zero key means no acta is selected. The user is warned and no report is built.
        If ReportHelper.Reporting_PK_EquipaPedagogicaActa = 0 Then
            MyMsg.W("Não seleccionou a convocatória.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Print(ReportHelper.Reporting_PK_EquipaPedagogicaActa)

        Me.Cursor = Cursors.Default

    End Sub

    Private Overloads Sub Print(pkEquipa As Integer)
        Dim dados As New InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActas(pkEquipa)
        Dim turma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(dados.Fk_Turma)
        Dim dtImpressao As DataTable = ImprimeMapa109(pkEquipa)
        ' Looks up the acta's single room. When no room is found the abbreviation stays an empty
        ' string rather than failing.
        Dim dummy As DTOHorarioSala = SalasService.DaListaDeSalas({dados.Fk_Sala}.ToList()).FirstOrDefault()
        Dim abr As String = ""

        If dummy IsNot Nothing Then
            abr = dummy.Abreviatura
        End If

        Dim r As New EFA023()
        ' The numbered agenda rows from ImprimeMapa109 become the ListaDados of the report.
        Dim list = dtImpressao.ToTypedList(Of EFA023.Formula.Dados)()

        Dim cr As EFA023.Formula
        cr = (
            New EFA023.Formula() With {
                .CargoDireccao = UserHelper.EscolaTipoOrgaoGestao.ToCrystal,
                .DataPorExtenso = Utils.ConstroiDataExtenso(Now, False),
                .DataReuniao = dados.Data.To_ddmmyyyy_ZeroPadded,
                .Freguesia = UserHelper.EscolaMoradaEscola.ToCrystal,
                .HorasReuniao = dados.Hora,
                .IDRelatorio = "EFA017",
                .ListaDados = list,
                .Sala = abr,
                .TipoConvocatoria = "Reunião Conselho de Turma",
                .Turma = turma.Nome
            }
        )

        r.SetToReport(cr)

        ' Publishes as PDF under the name "convocatoria" with the ".pdf" extension. The returned
        ' bytes are what the PDF property exposes.
        _pdf = PublishWithFileName(r, _send, DownloadContentType.PDF, ".pdf", "convocatoria")

    End Sub

    ''' <summary>
    ''' Returns one row per agenda item of the acta, numbered from 1 in the order the collection
    ''' loads them. For example, three items give rows "1", "2" and "3", since the Integer counter
    ''' lands in a String column. An acta without items yields an empty table that still has both
    ''' columns.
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

End Class
