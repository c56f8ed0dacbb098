' Produces a module-by-module report for one discipline of the selected class, downloaded as a
' single merged PDF or as a zip of Excel sheets. The button click checks that a class is chosen,
' then opens a dialog for a date range, a minute count, a discipline and an output type. The
' dialog's PassaDatas event hands those values to RecebeDatas, which forwards them with the class
' key to ImprimeMapa. ImprimeMapa generates the report data once, renders one report instance per
' group of eleven modules, and collects each exported stream before sending them all together.
' Print runs the same path by simulating the button click.
Imports System.IO
Imports CrystalDecisions.Shared
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web.Extensions
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarDal

Partial Public Class EFA16
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Fields"
    Private sReports As New ReportService
#End Region


#Region "Eventos"
    Private Sub btEFA04_Click(sender As System.Object, e As System.EventArgs) Handles btEFA04.Click
        ' A zero key means no class has been chosen, so the dialog is never opened.
        If Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma!")
            Exit Sub
        End If
        Dim oFrm As New JEscolheIntervaloDeDatasEDisciplina
        oFrm.Populate(Reporting_FK_Turma_Sumarios)
        ' The dialog returns its choices through the PassaDatas event rather than a return value,
        ' and RecebeDatas runs when that event is raised.
        AddHandler oFrm.PassaDatas, AddressOf RecebeDatas
        oFrm.ShowDialog()
    End Sub

    Private Sub RecebeDatas(inicio As Date, termo As Date, numMinutos As Integer, disc As String,
                            tipo As DownloadContentType)
        ' The class key is read again from Reporting_FK_Turma_Sumarios rather than taken from the
        ' dialog, so the value used is the one current when the event fires.
        ImprimeMapa(Reporting_FK_Turma_Sumarios,
                    inicio, termo,
                    numMinutos,
                    disc,
                    tipo)
    End Sub
#End Region

#Region "Métodos"
    Private Sub ImprimeMapa(fkTurma As Integer,
                            inicio As Date,
                            termo As Date,
                            numMinutos As Integer,
                            nomeD As String,
                            tipo As DownloadContentType)

        ' DADOS DO RELATORIO
        Dim rel = New EFA015e16()
        ' Generate fills rel with the students, their disciplines and modules, and the header
        ' texts used on every page below.
        rel.Generate(fkTurma, inicio, termo, numMinutos, False)

        ' TURMA
        Dim oT As New Turma(fkTurma)
        ' The same logo table feeds both the header subreport and the footer subreport on every
        ' page.
        Dim dtLogos = LogotiposHelper.GetDTLogos(oT.Financiamento)

        ' Module headings come from the first student's copy of the chosen discipline. First
        ' throws if there are no students or if no discipline is named nomeD.
        Dim mods = rel.lAlunos.First.disciplinas.Where(Function(x) x.nome = nomeD).First.Modulos

        ' Pages hold eleven modules each, rounded up. For example, 23 modules give Ceiling(23/11)
        ' = 3 pages, and zero modules give no pages at all.
        Dim nPaginas = Math.Ceiling(mods.Count / 11)   ' 11 modulos por pagina
        Dim Pdfs = New List(Of Stream)

        For I = 1 To nPaginas
            ' A fresh report object is created for each page and disposed by Using once its stream
            ' has been exported.
            Using E = New EFA016_MapaFaltasModulos()

                ' passar variaveis de cabeçalho 
                E.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
                E.Subreports(0).SetFormula("NomeCurso", rel.curso)
                E.Subreports(0).SetFormula("AnoInicioFim", rel.anos)
                E.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)

                E.SetFormula("Disciplina", nomeD)
                E.SetFormula("NomeTurma", rel.nomeTurma & " (" & rel.sInicio & " - " & rel.sTermo & ")")

                ' 11 modulos  
                For m = 1 To 11
                    If mods.Count < (m - 1 + CInt((I - 1) * 11) + 1) Then
                        E.SetFormula("Disc" & m, "--")
                    Else
                        E.SetFormula("Disc" & m, mods(m - 1 + CInt((I - 1) * 11)).codigo)
                    End If
                Next

                ' This takes the same window of up to eleven modules, so the rows built by
                ' ReportTable16 line up with the heading slots set above.
                Dim myMods = From a In mods Skip CInt((I - 1) * 11) Take 11

                E.Database.Tables(0).SetDataSource(rel.ReportTable16(nomeD, myMods.ToList))

                E.Subreports(1).SetFormula("NomeMod", "EFA16")
                E.Subreports(1).SetFormula("Empresa", "GALMELIO+AZ")
                E.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
                E.Subreports(1).SetFormula("MostraLicenciamento", True)
                E.Subreports(1).Database.Tables(0).SetDataSource(dtLogos)


                ' Each page is exported on its own, and the streams are combined only after the
                ' loop ends.
                If tipo = DownloadContentType.PDF Then
                    Pdfs.Add(E.ExportToStream(ExportFormatType.PortableDocFormat))
                Else
                    Pdfs.Add(E.ExportToStream(ExportFormatType.Excel))
                End If

            End Using

        Next


        ' PDF pages are merged into one file. Excel pages stay separate and are zipped, with each
        ' entry given an .xls extension.
        If tipo = DownloadContentType.PDF Then
            Dim Tudo = UtilService.JuntarVariosPDFsNumSo(Pdfs, False)
            SendFile(Tudo, "EFA16.pdf", DownloadContentType.PDF)
        Else
            Dim zipXLS = Zip.CompressStreamsToByteArray(Pdfs, ".xls")
            SendFile(zipXLS, "EFA16.zip", DownloadContentType.Neutro)
        End If
    End Sub
#End Region

#Region "Buttons"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA04)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA04.Text
        End Get
    End Property

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        ' The send argument is ignored, and the full click path runs again, including the class
        ' check and the dialog.
        btEFA04.PerformClick()

    End Sub
#End Region
End Class
