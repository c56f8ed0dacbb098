' Builds and downloads a PDF contract for the enrolment held in Reporting_Pk_Matricula. The button
' click rejects an empty selection, shows a wait cursor and hands the key to Imprime. Imprime
' starts from GetDefaultData and overwrites its date and student keys from the enrolment and the
' student. It then loads logos by the class's financing and the contract rows, fills the Crystal
' report and two subreports, and sends the file. Print reuses this path through PerformClick.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports Gizmox.WebGUI.Forms
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarDal.DALEducacaoFormacaoAdultos

Public Class EFA11
    Implements IAmReportButton

#Region "Implements IAmReportButton"

    ''' <summary>
    ''' The long report name is the button's tooltip text, so editing the tooltip renames the report
    ''' wherever the interface is read.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA11)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String _
        Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA11.Text
        End Get
    End Property

    ''' <summary>
    ''' The send flag is not used; clicking the button runs the same selection check and cursor
    ''' handling as a user click.
    ''' </summary>
    Public Overloads Sub Print(send As Boolean) Implements IAmReportButton.Print
        btEFA11.PerformClick()
    End Sub

#End Region

    Private Sub btPrint_Click(sender As Object, e As EventArgs) Handles btEFA11.Click
        ' A key of 0 means no enrolment is chosen, so the user is warned before anything is
        ' loaded.
        If Reporting_Pk_Matricula = 0 Then
            W("Não selecionou um aluno.")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Imprime(Reporting_Pk_Matricula)
        Cursor = Cursors.Default
    End Sub

    Private Sub Imprime(pkMatricula As Integer)
        ' Starting from the default dictionary means every formula key exists even when the
        ' enrolment is new and nothing is overwritten.
        Dim _Dic As Dictionary(Of String,String) = GetDefaultData()

        Dim _Mat As New Matricula(pkMatricula)

        ' IDCU stays 0 for a new enrolment, so the Turma and its financing are then built from key
        ' 0.
        Dim IDCU As Integer = 0
        Dim dataAProduzirEfeito As DateTime
        Dim _US As New InovarServices.GLOBAL_.UtilService

        If Not _Mat.IsNew Then
            ' When Data is not a valid date the fallback is 1 January 1900, giving Dia from 1, Mes
            ' from month 1 and Ano from 1900.
            dataAProduzirEfeito = New DateTime(1900, 1, 1)
            If IsDate(_Mat.Data) Then dataAProduzirEfeito = _Mat.Data
            _Dic("Dia") = _US.PorExtenso2(dataAProduzirEfeito.Day).ToLower
            _Dic("Mes") = _US.DaNomeMes(dataAProduzirEfeito.Month, False)
            _Dic("Ano") = _US.PorExtenso2(dataAProduzirEfeito.Year).ToLower

            IDCU = _Mat.Fk_Turma
        End If

        ' The student is loaded from Fk_Aluno whether or not the enrolment is new.
        Dim _Aluno As New InovarDal.DALIDENT.IdentAluno(_Mat.Fk_Aluno)

        _Dic("NomeAluno") = _Aluno.Nome
        _Dic("MoradaAluno") = _Aluno.Residencia
        _Dic("TipoIdentificacao") = _US.DaTipoIdentificacao(_Aluno.Id_TipoDocIdent, False)
        _Dic("NumeroIdentificacao") = _Aluno.OutroDocIdent
        Dim _Turma As New Turma(IDCU)

        ' The same logo table feeds both subreports.
        Dim dt As DataTable = GetDTLogos(_Turma.Financiamento)


        Using dtAlu As DataTable = New ContratosService().ImprimeRelatorio(pkMatricula)

            ' An empty result stops here, and the Using block still disposes dtAlu.
            If dtAlu.Rows.Count = 0 Then
                W("Não existem dados para imprimir.")
                Exit Sub
            End If


            Using rpt As New EFA_Contrato
                rpt.Subreports(0).Database.Tables(0).SetDataSource(dt) 'logotipos
                rpt.Subreports(0).SetFormula("NomeEscola", UserHelper.EscolaNomeEscolaImpressao)

                ' Each dictionary key is sent as a main-report formula of the same name, so the
                ' keys must match the formula fields in EFA_Contrato.
                For Each kvp As KeyValuePair(Of String, String) In _Dic
                    rpt.SetFormula(kvp.Key, kvp.Value)
                Next
                rpt.Database.Tables(0).SetDataSource(dtAlu)
                rpt.Subreports(1).Database.Tables(0).SetDataSource(dt) 'logotipos
                rpt.Subreports(1).SetFormula("NomeMod", "EFA011")
                ' Address and postal code are each passed through FazTexto and joined with " - ".
                rpt.Subreports(1).SetFormula("MoradaEscola", FazTexto(UserHelper.EscolaMoradaEscola) & " - " & FazTexto(UserHelper.EscolaCodigoPostalEscola))
                rpt.Subreports(1).SetFormula("TelEscola", UserHelper.EscolaTelefoneEscola)
                rpt.Subreports(1).SetFormula("FaxEscola", UserHelper.EscolaFaxEscola)
                rpt.Subreports(1).SetFormula("EmailEscola", UserHelper.EscolaEmailEscola)

                ' The file is sent inside the Using block, before the report is disposed.
                SendFile(rpt, "EFA011.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' School-level values come from UserHelper; date and student keys start empty and are filled
    ''' by Imprime.
    ''' </summary>
    Private Function GetDefaultData() As Dictionary(Of String, String)
        Dim _Dic As New Dictionary(Of String, String)

        _Dic("Dia") = ""
        _Dic("Mes") = ""
        _Dic("Ano") = ""

        _Dic("NomeEscola") = UserHelper.EscolaNomeEscolaImpressao
        _Dic("CargoDireccao") = UserHelper.EscolaTipoOrgaoGestao
        _Dic("NomePresCE") = UserHelper.EscolaNomePresidente

        _Dic("NomeAluno") = ""
        _Dic("MoradaAluno") = ""
        _Dic("TipoIdentificacao") = ""
        _Dic("NumeroIdentificacao") = ""

        Return _Dic
    End Function

    ''' <summary>
    ''' Builds a one-row table of eight byte-array logo columns from the school's logo settings.
    ''' </summary>
    Private Function DaDTLogotipos() As DataTable
        Dim tabLog As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte = New InovarServices.EnsinoBasico.ImagensService() _
                   .DaLogotiposRelatoriosByte(UserHelper.IDDaEscola)

        Dim dt As New DataTable
        dt.Columns.Add("SecretariaRegional", GetType(Byte()))
        dt.Columns.Add("EscolaDireita", GetType(Byte()))
        dt.Columns.Add("EscolaEsquerda", GetType(Byte()))
        dt.Columns.Add("EscolaCentro", GetType(Byte()))
        dt.Columns.Add("Rodape", GetType(Byte()))
        dt.Columns.Add("Esquerda", GetType(Byte()))
        dt.Columns.Add("Centro", GetType(Byte()))
        dt.Columns.Add("Direita", GetType(Byte()))

        dt.AcceptChanges()

        Dim direita As Byte() = Nothing
        Dim esquerda As Byte() = Nothing
        Dim centro As Byte() = Nothing
        Dim escolaDireita As Byte() = Nothing
        Dim escolaEsquerda As Byte() = Nothing
        Dim escolaCentro As Byte() = Nothing
        Dim rodape As Byte() = Nothing
        Dim secretariaRegional As Byte() = Nothing

        ' When the school logo is enabled, escolaCentro always receives it, and the position
        ' letter also fills one positional column; any letter other than E, C or D fills only
        ' escolaCentro.
        If tabLog.LogotipoEscolaNaImpressao Then
            escolaCentro = tabLog.Logotipo_Escola
            If tabLog.LogotipoEscola_Posicao = "E" Then
                escolaEsquerda = tabLog.Logotipo_Escola
                esquerda = tabLog.Logotipo_Escola
            ElseIf tabLog.LogotipoEscola_Posicao = "C" Then
                centro = tabLog.Logotipo_Escola
            ElseIf tabLog.LogotipoEscola_Posicao = "D" Then
                escolaDireita = tabLog.Logotipo_Escola
                direita = tabLog.Logotipo_Escola
            End If
        End If

        ' Runs after the school block, so the ministry logo replaces a school logo in the same
        ' slot: with both at "E", esquerda holds Logotipo_ME while escolaEsquerda keeps the school
        ' logo.
        If tabLog.LogotipoMinisterioNaImpressao Then
            secretariaRegional = tabLog.Logotipo_ME
            If tabLog.Logotipo_ME_Posicao = "E" Then
                esquerda = tabLog.Logotipo_ME
            ElseIf tabLog.Logotipo_ME_Posicao = "C" Then
                centro = tabLog.Logotipo_ME
            ElseIf tabLog.Logotipo_ME_Posicao = "D" Then
                direita = tabLog.Logotipo_ME
            End If
        End If

        If tabLog.LogotipoFundoSocialEuropeuNaImpressao Then
            rodape = tabLog.Logotipo_FundoSocialEuropeu
        End If

        ' Values are added by position and must follow the column order declared above.
        dt.Rows.Add(
            secretariaRegional,
            escolaDireita,
                escolaEsquerda,
                escolaCentro,
                rodape,
                esquerda,
                centro,
                direita
        )
        dt.AcceptChanges()
        Return dt
    End Function

End Class
