' Prints a meeting notice for the selected pedagogical-team minutes record, showing its date,
' time, room, class and a numbered agenda. The result is either downloaded as a PDF or kept as
' bytes in memory. Both the public Print(send) and the button click go through the parameterless
' Print, which checks that a record is selected and calls Print(pkEquipa) under a wait cursor.
' That method loads the record and its class, builds the agenda table with ImprimeMapa109, and
' fills the report's formula fields and subreports. It then reads the shared _send flag to choose
' between sending the file and storing it in _pdf.
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web.Extensions
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarDal
Imports InovarMais.Core.Shared
Imports InovarServices.EducacaoFormacaoAdultos

Partial Public Class EFA17
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton


#Region "Buttons"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(btEFA01)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return btEFA01.Text
        End Get
    End Property

    ''' <summary>
    ''' _send defaults to True, so a button click downloads the file; only Print(send) can switch it
    ''' off, and only for one run.
    ''' </summary>
    Private _send As Boolean = True
    ''' <summary>
    ''' Holds the exported PDF bytes from the latest run made with send set to False.
    ''' </summary>
    Private _pdf As Byte()

    Public Sub Print(send As Boolean) Implements IAmReportButton.Print
        _send = send
        Print()
        ' The flag is put back to True so that later button clicks download again.
        _send = True
    End Sub

    Private Sub Print()
        ' A zero key means no minutes record is selected.
        If Reporting_PK_EquipaPedagogicaActa = 0 Then
            MyMsg.W("Não seleccionou a convocatória.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Print(Reporting_PK_EquipaPedagogicaActa)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Print(pkEquipa As Integer)
        Dim oEPA As New EquipaPedagogicaActas(pkEquipa)
        Dim oT As New Turma(oEPA.Fk_Turma)
        ' Both the agenda table and the report object are disposed once the file has been sent or
        ' exported.
        Using dt = ImprimeMapa109(pkEquipa)
            Using R109 = New EB109_Convocatoria()
                Dim idsSala = New Integer() {oEPA.Fk_Sala}
                ' The room is looked up through a one-item id list. If no room comes back, the
                ' abbreviation stays empty, so the Sala formula still gets a value.
                Dim sala = SalasService.DaListaDeSalas(idsSala.ToList).FirstOrDefault
                Dim abreviaturaSala As String = ""
                If sala IsNot Nothing Then
                    abreviaturaSala = sala.Abreviatura
                End If

                R109.Subreports(1).DataDefinition.FormulaFields("NomeEscola").Text = UserHelper.EscolaNomeEscolaImpressao.ToCrystal
                ' Formula text is a Crystal expression, so literal strings are wrapped in single
                ' quotes here and in the date and time lines below. The other values go through
                ' ToCrystal instead.
                R109.DataDefinition.FormulaFields("TipoConvocatoria").Text = "'Reunião Conselho de Turma'"
                R109.DataDefinition.FormulaFields("DataReuniao").Text = "'" & oEPA.Data.To_ddmmyyyy_ZeroPadded & "'"
                R109.DataDefinition.FormulaFields("HorasReuniao").Text = "'" & oEPA.Hora & "'"
                R109.DataDefinition.FormulaFields("Sala").Text = abreviaturaSala.ToCrystal
                R109.DataDefinition.FormulaFields("Turma").Text = oT.Nome.ToCrystal
                ' The agenda rows feed the first subreport, not the main report.
                R109.Subreports(0).Database.Tables(0).SetDataSource(dt)
                R109.DataDefinition.FormulaFields("Freguesia").Text = UserHelper.EscolaMoradaEscola.ToCrystal
                R109.DataDefinition.FormulaFields("DataPorExtenso").Text = "'" & Utils.ConstroiDataExtenso(Now, False) & "'"
                R109.DataDefinition.FormulaFields("CargoDireccao").Text = UserHelper.EscolaTipoOrgaoGestao.ToCrystal
                R109.Subreports(2).DataDefinition.FormulaFields("NomeMod").Text = NomeReduzidoRelatorio.ToCrystal
                R109.Subreports(2).DataDefinition.FormulaFields("MoradaEscola").Text =
                    (UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola).ToCrystal
                R109.Subreports(2).DataDefinition.FormulaFields("TelEscola").Text = UserHelper.EscolaTelefoneEscola.ToCrystal
                R109.Subreports(2).DataDefinition.FormulaFields("FaxEscola").Text = UserHelper.EscolaFaxEscola.ToCrystal
                R109.Subreports(2).DataDefinition.FormulaFields("EmailEscola").Text = UserHelper.EscolaEmailEscola.ToCrystal
                If _send Then
                    SendFile(R109, "convocatoria.pdf", DownloadContentType.PDF)
                Else
                    ' With send set to False, the report is exported to a stream and copied into a
                    ' MemoryStream so its full contents can be kept as a byte array.
                    Using st = R109.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                        Using ms As New IO.MemoryStream()
                            st.CopyTo(ms)
                            _pdf = ms.ToArray()
                        End Using
                    End Using
                End If
            End Using
        End Using
    End Sub

    Public Function ImprimeMapa109(pkEquipaPedagogica As Integer) As DataTable
        ' These two columns are what subreport 0 reads: the item number and the item text.
        Dim dt = New DataTable()
        dt.Columns.Add("NumeroPonto", GetType(String))
        dt.Columns.Add("DescricaoPonto", GetType(String))
        dt.AcceptChanges()

        ' Loads every agenda item linked to the minutes record, in whatever order Load returns
        ' them.
        Dim oPasso = New EquipaPedagogicaActasOrdemTrabalhosCollection().Where(EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, pkEquipaPedagogica).Load()
        Dim o = 0
        For Each i In oPasso
            ' Items are numbered from 1 in load order, so three items become 1, 2 and 3. Each
            ' integer is stored into the String column.
            o += 1
            dt.Rows.Add(o, i.OrdemTrabalhos)
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Private Sub btEFA01_Click(sender As Object, e As EventArgs) Handles btEFA01.Click
        Print()
    End Sub

#End Region
End Class
