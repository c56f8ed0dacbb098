' Builds and exports the minutes report for one pedagogical-team meeting record, chosen through
' ReportHelper.Reporting_PK_EquipaPedagogicaActa. Print(send) stores the send flag and opens an
' options dialog. The dialog's SelecionouOpcoes event calls PrePrint, which stores the output type
' and extension and then calls the worker Print. The worker Print loads the record, its Turma and
' its Curso, fills the formula fields and subreport data of an EB111_Acta Crystal report, and
' exports it to PDF or a zipped Word file in _pdf. If _send is set, it passes that file to
' SendFile.
Imports System.Data
Imports InovarDal.DALCurso.Methods
Imports System.Web.UI.WebControls
Imports InovarMais.UI.Academica.Theme
Imports InovarDal
Imports InovarDal.DALIDENT
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALEducacaoFormacaoAdultos.Methods
Imports System.Collections.Generic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports InovarMais.Core.Web
Imports InovarMais.Core
Imports InovarServices
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions

Partial Public Class EFA18
    Inherits UserControlBase


    Implements IAmReportButton

#Region "Report (properties and methods)"

    #Region " NomeExtensoRelatorio"

    ''' <summary>
    ''' The long report name is read from the tooltip attached to btEFA01, so changing that tooltip
    ''' renames the report.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(btEFA01)
        End Get
    End Property

    #End Region

    #Region " INomeReduzidoRelatorio"

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA01.Text
        End Get
    End Property

    #End Region

    ''' <summary>
    ''' Stores the flag before anything else runs, because the worker Print reads _send only after
    ''' the dialog returns and export has finished.
    ''' </summary>
    Public Sub Print(ByVal send As Boolean) Implements IAmReportButton.Print
        Me._send = send
        Print()
    End Sub

    Private Sub Print()
        ' Zero means no meeting record is selected, so the user is warned and no dialog opens.
        If ReportHelper.Reporting_PK_EquipaPedagogicaActa = 0 Then
            MyMsg.W("Não selecionou a convocatória.")
            Return
        End If

        Dim form = New JEscolhe_SeparaActaReuniao
        ' Nothing prints until the dialog raises SelecionouOpcoes, so closing the dialog without
        ' choosing options produces no report.
        AddHandler form.SelecionouOpcoes, AddressOf PrePrint

        Dim d = New EquipaPedagogicaActas(ReportHelper.Reporting_PK_EquipaPedagogicaActa)
        ' The dialog is filled from the record's Fk_Turma, so the list of ids it later returns
        ' belongs to that Turma.
        form.PopulateForm(d.Fk_Turma)

        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Defaults to True, so the file is sent unless Print(False) was called first.
    ''' </summary>
    Private _send As Boolean = True
    ''' <summary>
    ''' Holds the exported bytes whether the output is PDF or a zip, despite the field's name.
    ''' </summary>
    Private _pdf() As Byte
    Private _tipo As DownloadContentType
    Private _extensao As String

    Private Sub PrePrint(ByVal folhaSeparada As Boolean,
          ByVal comrodape As Boolean,
          ByVal tipo As DownloadContentType,
          ByVal extensao As String,
          ByVal l As List(Of Integer))

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Both values must be stored before Print runs, because the export branch reads _tipo and
        ' the file name reads _extensao.
        Me._tipo = tipo
        Me._extensao = extensao

        Print(ReportHelper.Reporting_PK_EquipaPedagogicaActa, folhaSeparada, comrodape, l)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub Print(ByVal pkEquipa As Integer, ByVal folhaSeparada As Boolean, ByVal comrodape As Boolean, ByVal l As List(Of Integer))

        Dim pedagogicaActas = New EquipaPedagogicaActas(pkEquipa)

        Dim d = New Turma(pedagogicaActas.Fk_Turma)
        Dim curso = New Curso(d.Fk_Curso)
        Dim _strNomeCurso As String = curso.Designacao

        Dim u As New UtilService
        ' Both tables are built before the report opens and are disposed only after the Using
        ' block ends, because the report binds to them as data sources.
        Dim ordemTrabalhos = ImprimeMapa109(pkEquipa)
        Dim dtOutrosElementos = ImprimirMapa111(pkEquipa, pedagogicaActas.Fk_Turma, l)


        Using acta = New EB111_Acta
            acta.Subreports.Item("EB_Cabecalho_Oficial_1").DataDefinition.FormulaFields.Item("NomeEscola").Text = UserHelper.EscolaNomeEscolaImpressao.ToCrystal
            acta.DataDefinition.FormulaFields.Item("Turma").Text = d.Nome.ToCrystal
            acta.DataDefinition.FormulaFields.Item("Inicio").Text = d.Inicio.To_ddmmyyyy_ZeroPadded.ToCrystal
            acta.DataDefinition.FormulaFields.Item("Termo").Text = d.Fim.To_ddmmyyyy_ZeroPadded.ToCrystal
            acta.DataDefinition.FormulaFields.Item("NomeCurso").Text = _strNomeCurso.ToCrystal
            acta.DataDefinition.FormulaFields.Item("NumeroAta").Text = pedagogicaActas.NumAta.ToCrystal
            ' Each date part is wrapped in single quotes so Crystal reads the formula as a string
            ' literal. The day and year go through u.PorExtenso2 and are lowercased.
            acta.DataDefinition.FormulaFields.Item("DiadoMes").Text = "'" + u.PorExtenso2(pedagogicaActas.Data.Day).ToLower + "'"
            acta.DataDefinition.FormulaFields.Item("Mes").Text = "'" + u.DaNomeMes(pedagogicaActas.Data.Month, False) + "'"
            acta.DataDefinition.FormulaFields.Item("Ano").Text = "'" + u.PorExtenso2(pedagogicaActas.Data.Year).ToLower + "'"
            ' Hora is split on ':' into hours and minutes. For example, "14:30" passes 14 and 30
            ' to u.PorExtenso2. A value without a colon, or with a non-numeric part, throws here.
            acta.DataDefinition.FormulaFields.Item("HoraActa").Text = "'" + u.PorExtenso2(CInt(Split(pedagogicaActas.Hora, ":")(0))).ToLower + " horas e " + u.PorExtenso2(CInt(Split(pedagogicaActas.Hora, ":")(1))).ToLower + " minutos" + "'"

            acta.DataDefinition.FormulaFields.Item("PresidenteEscola").Text = New Professor(pedagogicaActas.Fk_Presidente).Nome.ToCrystal
            acta.DataDefinition.FormulaFields.Item("Secretario").Text = New Professor(pedagogicaActas.Fk_Secretario).Nome.ToCrystal

            ' Boolean.ToString gives "True" or "False", which the formula evaluates as a Boolean
            ' literal. The same applies to EmDuasPaginas below.
            acta.DataDefinition.FormulaFields.Item("footer").Text = comrodape.ToString

            acta.Subreports.Item("CR_OrdemTrabalhos").Database.Tables.Item(0).SetDataSource(ordemTrabalhos)

            acta.Database.Tables.Item(0).SetDataSource(dtOutrosElementos)

            ' This is a one-row, one-column table that carries the record's Acta text into its
            ' subreport.
            Using dt = New DataTable
                dt.Columns.Add("AssuntosTratadosActa", GetType(String))
                dt.AcceptChanges()
                dt.Rows.Add(pedagogicaActas.Acta)
                dt.AcceptChanges()
                acta.Subreports.Item("Sub_AsuntosTratadosDeliberados").Database.Tables.Item(0).SetDataSource(dt)
            End Using

            acta.DataDefinition.FormulaFields.Item("CargoDireccao").Text = UserHelper.EscolaTipoOrgaoGestao.ToCrystal
            acta.DataDefinition.FormulaFields.Item("EmDuasPaginas").Text = folhaSeparada.ToString

            acta.Subreports.Item("Sub_EB_rodape_A4_vertical_3").DataDefinition.FormulaFields.Item("NomeMod").Text = NomeReduzidoRelatorio.ToCrystal
            acta.Subreports.Item("Sub_EB_rodape_A4_vertical_3").DataDefinition.FormulaFields.Item("MoradaEscola").Text = (UserHelper.EscolaMoradaEscola + " - " + UserHelper.EscolaCodigoPostalEscola).ToCrystal
            acta.Subreports.Item("Sub_EB_rodape_A4_vertical_3").DataDefinition.FormulaFields.Item("TelEscola").Text = UserHelper.EscolaTelefoneEscola.ToCrystal
            acta.Subreports.Item("Sub_EB_rodape_A4_vertical_3").DataDefinition.FormulaFields.Item("FaxEscola").Text = UserHelper.EscolaFaxEscola.ToCrystal
            acta.Subreports.Item("Sub_EB_rodape_A4_vertical_3").DataDefinition.FormulaFields.Item("EmailEscola").Text = UserHelper.EscolaEmailEscola.ToCrystal

            ' Only Pdf and ZIP are exported. Any other type skips export, so _pdf keeps whatever
            ' it held before.
            If _tipo = DownloadContentType.Pdf Then
                Me._pdf = acta.ExportToStream(ExportFormatType.PortableDocFormat).AsByteArray
            ElseIf _tipo = DownloadContentType.ZIP Then
                Dim x = acta.ExportToStream(ExportFormatType.WordForWindows)
                ' The Word stream is the only entry in the archive and is given the ".doc"
                ' extension.
                Me._pdf = Zip.CompressStreamsToByteArray({x}.ToList, ".doc")
            End If

            If Me._send Then
                SendFile(_pdf, NomeReduzidoRelatorio & _extensao, Me._tipo)
            End If

        End Using

        ordemTrabalhos.Dispose()
        dtOutrosElementos.Dispose()
    End Sub

#Region "Auxiliares"

    ''' <summary>
    ''' Each agenda item becomes a row numbered from 1 in load order. For example, three items give
    ''' the numbers 1, 2 and 3, stored as strings.
    ''' </summary>
    Function ImprimeMapa109(pkEquipaPedagogica As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("NumeroPonto", GetType(String))
        dt.Columns.Add("DescricaoPonto", GetType(String))
        dt.AcceptChanges()

        Dim edcQueryActa = New EquipaPedagogicaActasOrdemTrabalhosCollection().Where(EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, pkEquipaPedagogica).Load()
        Dim i As Integer = 0

        For Each query In edcQueryActa
            i = i + 1
            dt.Rows.Add(i, query.OrdemTrabalhos)
        Next
        dt.AcceptChanges()

        Return dt
    End Function

#Region "Sub ImprimeMod111"

    ''' <summary>
    ''' Listed professors come first with an empty Disciplina. After them come the other elements
    ''' stored for the meeting record, whose fields are read through DataRows.Try.
    ''' </summary>
    Function ImprimirMapa111(ByVal pkEquipaPedagogicaActa As Integer, ByVal pkTurma As Integer, ByVal l As List(Of Integer)) As System.Data.DataTable

        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("Disciplina", GetType(String))
        dt.Columns.Add("Docente", GetType(String))
        dt.AcceptChanges()

        Dim qM = New ProfessorCollection
        ' Uses an In comparison, so only professors whose Pk_Professor appears in l, the list
        ' returned by the dialog, are added.
        qM.Where(Professor.Columns.Pk_Professor, Comparison.In, l)
        qM.Load()

        For Each q In qM
            dt.Rows.Add("", q.Nome)
        Next

        Dim q2 = New EquipaPedagogicaActasOutrosElementosCollection().Where(EquipaPedagogicaActasOutrosElementos.Columns.Fk_EquipaPedagogicaActas, pkEquipaPedagogicaActa).Load.ToDataTable

        For Each r As DataRow In q2.Rows
            dt.Rows.Add(InovarMais.Core.Extensions.Data.DataRows.Try(r, EquipaPedagogicaActasOutrosElementos.Columns.Disciplina), InovarMais.Core.Extensions.Data.DataRows.Try(r, EquipaPedagogicaActasOutrosElementos.Columns.Professor))
        Next

        Return dt
    End Function


#End Region

#End Region

#End Region

    ''' <summary>
    ''' Clicking the button always prints with sending enabled.
    ''' </summary>
    Private Sub btEFA01_Click(sender As Object, e As EventArgs) Handles btEFA01.Click
        Print(True)
    End Sub
End Class
