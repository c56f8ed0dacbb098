' Produces a PDF request document named anulacaomatricula.pdf for the enrolment in
' Reporting_Pk_Matricula. The click goes straight to PreencheReport, which loads the enrolment,
' student, class, optional guardian and the birthplace municipality and parish. It then sets the
' main report's formulas and fills the subreports with school details and the logos chosen by the
' class's financing. Print reuses this path through PerformClick.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data

Public Class EFA12
    Implements IAmReportButton

#Region "Implements IAmReportButton"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.btEFA12)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String _
Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.btEFA12.Text
        End Get
    End Property

    ''' <summary>
    ''' The send flag is not used; printing runs the button's click handler.
    ''' </summary>
    Public Overloads Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA12.PerformClick()
    End Sub

#End Region


    Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btEFA12.Click
        PreencheReport(Reporting_Pk_Matricula)
    End Sub

    Private Sub PreencheReport(idMatricula As Integer)

        Using rpt As New SEC008_Requerimento

            Dim ALU As InovarDal.DALIDENT.IdentAluno
            Dim CodFreguesia As String
            Dim ESC013 As String
            Dim Freguesia As InovarDal.DALMISI.Freguesias_Misi
            Dim PriParteTexto As String = ""
            Dim SegParteTexto As String = ""
            Dim Concelho As InovarDal.DALMISI.Concelhos_Misi
            Dim tipoEE As String = ""
            Dim NomeEE As String = ""
            Dim Escola As InovarDal.DALIDENT.Escola
            Dim Turma As InovarDal.DALEducacaoFormacaoAdultos.Turma

            ESC013 = ""


            ' The school is loaded with fixed key 1 and is used only for its print locality.
            Escola = New InovarDal.DALIDENT.Escola(1)

            Dim _Mat As New InovarDal.DALEducacaoFormacaoAdultos.Matricula(idMatricula)

            ALU = New InovarDal.DALIDENT.IdentAluno(_Mat.Fk_Aluno)

            Turma = New InovarDal.DALEducacaoFormacaoAdultos.Turma(_Mat.Fk_Turma)

            ' The logo table depends on the class's financing and is given to subreport 1.
            Dim dt As DataTable = GetDTLogos(Turma.Financiamento)
            ' Without a guardian, NomeEE and tipoEE stay as empty strings in the report.
            If _Mat.Fk_EncarregadoEducHasValue Then
                Dim _eeduc As New InovarDal.DALIDENT.EncarregadoEducacao(_Mat.Fk_EncarregadoEduc)
                NomeEE = _eeduc.Nome
                tipoEE = _eeduc.Tipo
            End If

            Dim _UTIL As New InovarServices.GLOBAL_.UtilService

            ' A missing Id_Naturalidade is replaced by 0 before the lookup. Mid is 1-based, so a
            ' code "123456" gives CPConc "1234" for the municipality.
            CodFreguesia = _UTIL.DaCodFreguesia(_UTIL.TryGetValue(ALU.Id_Naturalidade, 0))
            Dim CPConc As String = Mid(CodFreguesia, 1, 4)
            Dim CPFreg As String = Mid(CodFreguesia, 1, 2)

            Concelho = New InovarDal.DALMISI.Concelhos_Misi(_UTIL.DaIDConcelho(CPConc))
            ' The parish is looked up with the full code and the municipality with its
            ' four-character prefix.
            Freguesia = New InovarDal.DALMISI.Freguesias_Misi(_UTIL.DaIDFreguesia(CodFreguesia))

            rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)

            rpt.SetFormula("PriParteTexto", PriParteTexto)
            rpt.SetFormula("SegParteTexto", SegParteTexto)

            rpt.SetFormula("TipoEE", tipoEE)
            rpt.SetFormula("Escola", UserHelper.EscolaNomeEscolaImpressao)
            rpt.SetFormula("NomeEE", NomeEE)

            rpt.SetFormula("NomeAluno", ALU.Nome)
            rpt.SetFormula("DataNascimento", CStr(ALU.Nascimento))
            rpt.SetFormula("Freguesia", Freguesia.Freguesia)
            rpt.SetFormula("Concelho", Concelho.Concelho)
            rpt.SetFormula("AnoEscolarActual", ESC013)
            rpt.SetFormula("Turma", Turma.Nome)
            rpt.SetFormula("NumProcesso", CStr(ALU.NumeroProcesso))


            rpt.SetFormula("Local", Escola.LocalidadeImpressao)
            ' The date formula is today's date written out by ConstroiDataExtenso.
            rpt.SetFormula("Data ", ConstroiDataExtenso(Now, False))


            rpt.SetFormula("CargoDireccao", UserHelper.EscolaTipoOrgaoGestao)

            ' A boolean formula that is true whenever Id_Nacionalidade differs from 620.
            rpt.SetFormula("Estrangeiro", ALU.Id_Nacionalidade <> 620)
            ' Naturalidade is read from the nationality record keyed by the student's country of
            ' birth.
            Dim nacionalidade As New InovarDal.DALMISI.Nacionalidade_Misi(ALU.Id_NaturalidadePais)
            rpt.SetFormula("Naturalidade", nacionalidade.Nacionalidade)


            rpt.Subreports(1).SetFormula("NomeMod", btEFA12.Text)

            rpt.Subreports(1).SetFormula("Empresa", "EXEMPLO SOFTWARE")
            rpt.Subreports(1).SetFormula("EscolaLicenciada", UserHelper.EscolaNomeEscolaImpressao)
            rpt.Subreports(1).SetFormula("MostraLicenciamento", True)
            rpt.Subreports(1).Database.Tables(0).SetDataSource(dt) 'logotipos


            ' The file is sent before the Using block disposes the report.
            SendFile(rpt, "anulacaomatricula.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
        End Using
        ' The default cursor is restored after the report is disposed.
        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
