' Handles the print button by filling an SEC008_Requerimento report for the current matricula and
' sending it as a PDF download. The click handler takes the id from ReportHelper. PreencheReport
' then loads the matricula, its aluno and turma, and the encarregado when one is set, from the
' data layer. It writes their values and school data from UserHelper into named report formulas
' and hands the filled report to SendFile.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports InovarMais.Core.Web.Extensions
Imports InovarMais.Core.Web.Model
Imports InovarMais.Core.Web


Public Class S08

    Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btPrint.Click
        PreencheReport(ReportHelper.Reporting_Pk_Matricula)
    End Sub

    Private Sub PreencheReport(ByVal idMatricula As Integer)
        ' Using disposes the report when the block ends, even if a lookup or SendFile throws. The
        ' cursor reset after the block runs only when no exception occurs.
        Using clPrint As New SEC008_Requerimento
            Dim strNome As String = ""
            Dim strTipoEE As String = ""
            Dim strAnoCorrente As String = ""
            Dim clMatricula As New InovarDal.DALEducacaoFormacaoAdultos.Matricula(idMatricula)
            Dim clAluno As New InovarDal.DALIDENT.IdentAluno(clMatricula.Fk_Aluno)
            'Check EE
            Dim clTurma As New InovarDal.DALEducacaoFormacaoAdultos.Turma(clMatricula.Fk_Turma)
            ' Without an encarregado, the name and type stay empty strings, so the NomeEE and
            ' TipoEE formulas receive empty text.
            If clMatricula.Fk_EncarregadoEducHasValue Then
                Dim clEE As New InovarDal.DALIDENT.EncarregadoEducacao(clMatricula.Fk_EncarregadoEduc)
                strNome = clEE.Nome
                strTipoEE = clEE.Tipo

            End If
            ' Subreport index 0 receives the school name and index 1 the print button caption, so
            ' the report needs at least two subreports in that order.
            clPrint.Subreports(0).SetFormula(Of String)("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)
            'Preenchimento do reports
            clPrint.SetFormula(Of String)("PriParteTexto", "")
            clPrint.SetFormula(Of String)("SegParteTexto", "")
            clPrint.SetFormula(Of String)("TipoEE", strTipoEE)

            clPrint.SetFormula(Of String)("Escola", UserHelper.EscolaNomeEscolaImpressao)
            clPrint.SetFormula(Of String)("NomeEE", strNome)
            clPrint.SetFormula(Of String)("NomeAluno", clAluno.Nome)
            clPrint.SetFormula(Of String)("DataNascimento", clAluno.Nascimento)
            clPrint.SetFormula(Of String)("Freguesia", New InovarDal.DALMISI.Freguesias_Misi(clAluno.Id_Freguesia_Residencia).Freguesia)
            clPrint.SetFormula(Of String)("Concelho", New InovarDal.DALMISI.Concelhos_Misi(clAluno.Id_Naturalidade).Concelho)
            clPrint.SetFormula(Of String)("AnoEscolarActual", strAnoCorrente)
            clPrint.SetFormula(Of String)("Turma", clTurma.Nome)
            clPrint.SetFormula(Of String)("NumProcesso", clAluno.NumeroProcesso)
            clPrint.SetFormula(Of String)("Local", clAluno.Residencia)
            clPrint.SetFormula(Of String)("Data ", Utils.ConstroiDataExtenso(Now, False))
            clPrint.SetFormula(Of String)("CargoDireccao", UserHelper.EscolaTipoChefeServicosAdministrativos.ToCrystal)
            clPrint.SetFormula(Of Boolean)("Estrangeiro", clAluno.Id_Nacionalidade <> 620)
            clPrint.SetFormula(Of String)("Naturalidade", New InovarDal.DALMISI.Nacionalidade_Misi(clAluno.Id_NaturalidadePais).Nacionalidade)
            clPrint.Subreports(1).SetFormula(Of String)("NomeMod", Me.btPrint.Text)

            ' Every download uses the same fixed file name, whatever student the report is for.
            SendFile(clPrint, "anulacaomatricula.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)

        End Using
        Me.Cursor = Cursors.Default
    End Sub


End Class
