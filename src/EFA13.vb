' Produces a requerimento PDF for a single adult-education enrolment. A button click, or Print,
' passes the enrolment key held in ReportHelper to PreencheReport. PreencheReport loads the
' enrolment and, from it, the student, the class and an optional guardian. It resolves the
' student's parish and county of birth, writes everything into report formulas and hands the
' report to SendFile as a download.
Imports CrystalDecisions.Shared
Imports Componentes.Rep
Imports Componentes.BD

Imports System.Drawing.Printing


Imports Gizmox.WebGUI.Forms
Imports InovarDal.Utils
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Extensions
Imports InovarServices

Imports InovarServices.GLOBAL_

Imports InovarDal
Imports InovarMais.Core.Extensions

Public Class EFA13
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Impressão"


    Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btEFA12.Click
        PreencheReport(ReportHelper.Reporting_Pk_Matricula)
    End Sub

    Private Sub PreencheReport(ByVal idMatricula As Integer)
        Using rptDoc As New SEC008_Requerimento

            Dim Aluno As DALIDENT.IdentAluno
            Dim nomeEE As String = ""
            Dim tipoEE As String = ""
            Dim anoEscolarActual As String = ""
            Dim escola As New DALIDENT.Escola(1)
            Dim matricula As New DALEducacaoFormacaoAdultos.Matricula(idMatricula)

            Aluno = New DALIDENT.IdentAluno(matricula.Fk_Aluno)

            Dim turma As New DALEducacaoFormacaoAdultos.Turma(matricula.Fk_Turma)

            ' The guardian is optional. Without one, NomeEE and TipoEE reach the report as empty
            ' strings.
            If matricula.Fk_EncarregadoEducHasValue Then
                Dim eeduc As New DALIDENT.EncarregadoEducacao(matricula.Fk_EncarregadoEduc)
                nomeEE = eeduc.Nome
                tipoEE = eeduc.Tipo
            End If

            Dim util As New UtilService

            ' The student's place-of-birth id is converted with 0 as the default and turned into a
            ' parish code, from which the county code below is cut.
            Dim Codfreguesia As String = util.DaCodFreguesia(util.TryGetValue(Of Integer)(Aluno.Id_Naturalidade, 0))

            ' The codes are prefixes of the parish code. For a parish code of 110608, Mid takes
            ' 1106 as the county code and 11 as the two-character prefix.
            Dim CodConcelho As String = Mid(Codfreguesia, 1, 4)
            Dim coPais As String = Mid(Codfreguesia, 1, 2)

            Dim Concelho As New DALMISI.Concelhos_Misi(util.DaIDConcelho(CodConcelho))
            Dim freguesia As New DALMISI.Freguesias_Misi(util.DaIDFreguesia(Codfreguesia))

            rptDoc.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)

            rptDoc.SetFormula("PriParteTexto", "")
            rptDoc.SetFormula("SegParteTexto", "")
            rptDoc.SetFormula("TipoEE", tipoEE)
            rptDoc.SetFormula("Escola", UserHelper.EscolaNomeEscolaImpressao)
            rptDoc.SetFormula("NomeEE", nomeEE)
            rptDoc.SetFormula("NomeAluno", Aluno.Nome)
            rptDoc.SetFormula("DataNascimento", CStr(Aluno.Nascimento))
            rptDoc.SetFormula("Freguesia", freguesia.Freguesia)
            rptDoc.SetFormula("Concelho", Concelho.Concelho)
            rptDoc.SetFormula("AnoEscolarActual", anoEscolarActual)
            rptDoc.SetFormula("Turma", turma.Nome)
            rptDoc.SetFormula("NumProcesso", CStr(Aluno.NumeroProcesso))
            rptDoc.SetFormula("Local", escola.LocalidadeImpressao)
            rptDoc.SetFormula("Data ", ConstroiDataExtenso(Now, False))
            rptDoc.SetFormula("CargoDireccao", UserHelper.EscolaNomeChefeServicos)
            ' Estrangeiro is sent as a Boolean, True for any nationality id other than 620.
            rptDoc.SetFormula("Estrangeiro", Aluno.Id_Nacionalidade <> 620)
            ' Naturalidade comes from the birth-country id, separately from the parish-based
            ' Freguesia and Concelho values.
            rptDoc.SetFormula("Naturalidade", New DALMISI.Nacionalidade_Misi(Aluno.Id_NaturalidadePais).Nacionalidade)

            rptDoc.Subreports(1).SetFormula("NomeMod", btEFA12.Text)

            ' SendFile runs inside the Using block, so the PDF is rendered before the report
            ' document is disposed.
            SendFile(rptDoc, "anulacaomatricula.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
        End Using

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA12)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA12.Text
        End Get
    End Property

    ''' <summary>
    ''' Print triggers the button's Click handler, so it follows the same path and reads the same
    ''' ReportHelper key as a user click.
    ''' </summary>
    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA12.PerformClick()
    End Sub

#End Region

End Class
