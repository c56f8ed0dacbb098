' Turns an error text into a PDF error report, sends it to the user as a download, and then saves
' a copy under the web application's physical path. GravaMostraErrosNaActualizacao puts the whole
' text into a single data row. It binds that row and an empty logo table to
' EB068_Relatorio_Erros_Texto and fills the header formulas with the school name and placeholder
' contact values. It then exports the same report twice: once through SendFile and once to a
' stream that is written to disk.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports InovarDal
Imports InovarServices
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Public Class EB068
    Inherits InovarMais.Core.Web.UserControlBase

    Public Sub GravaMostraErrosNaActualizacao(erros As String, nomeFicheiro As String)

        Dim dtErros = New DataTable()
        dtErros.Columns.Add("Tipo", GetType(String))
        dtErros.Columns.Add("Processo", GetType(Integer))
        dtErros.Columns.Add("Nome", GetType(String))
        dtErros.Columns.Add("Observacoes", GetType(String))
        dtErros.AcceptChanges()

        Dim rows = dtErros.Rows
        ' One row carries the whole message in Observacoes, with empty text and 0 as neutral
        ' values for the other columns.
        rows.Add("", 0, "", erros)
        dtErros.AcceptChanges()

        Using rl As New EB068_Relatorio_Erros_Texto()
            Dim dtLogos = New DataTable()

            dtLogos.Columns.Add("SecretariaRegional", GetType(Byte()))
            dtLogos.Columns.Add("EscolaDireita", GetType(Byte()))
            dtLogos.Columns.Add("EscolaEsquerda", GetType(Byte()))
            dtLogos.Columns.Add("EscolaCentro", GetType(Byte()))
            rl.Subreports(0).Database.Tables(0).SetDataSource(dtLogos)
            ' The single quotes turn the school name into a Crystal string literal inside the
            ' formula.
            rl.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & UserHelper.EscolaNomeEscolaImpressao & "'"

            rl.Database.Tables(0).SetDataSource(dtErros)
            rl.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'EFA ERROS'"
            rl.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'n/a'"
            rl.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'n/a'"
            rl.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'n/a'"
            rl.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'n/a'"
            SendFile(rl, Guid.NewGuid().ToString() & ".pdf", DownloadContentType.Pdf)
            Using stream = rl.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                ' Plain concatenation: no separator is inserted between the base path and
                ' nomeFicheiro.
                Dim mypath As String = Utils.GetPhysicalWebPath(Me) & nomeFicheiro
                Dim bytesData As Integer = Convert.ToInt32(stream.Length)
                ' VB array bounds are inclusive, so length - 1 gives exactly length bytes; a
                ' 2048-byte stream gives indices 0 to 2047.
                Dim img(bytesData - 1) As Byte
                stream.Read(img, 0, bytesData)
                stream.Close()
                stream.Dispose()
                ' A failed write is passed on to the caller, and the PDF has already been sent by then.
                ' FileMode.Create overwrites any existing file at this path.
                Using FS As New FileStream(mypath, FileMode.Create, FileAccess.ReadWrite)
                    FS.Write(img, 0, img.Length)
                    FS.Flush()
                End Using
            End Using

        End Using

    End Sub

End Class
