Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports InovarMais.Core.Shared

Namespace InovarMais.Core.Web

    Partial Public Class UserControlBase

        ' Exports the report through the engine (Word for DownloadContentType.Word, PDF otherwise) and sends it as a download
        Public Sub SendFile(report As ReportDocument, fileName As String, type As DownloadContentType)
            Using s = report.ExportToStream(If(type = DownloadContentType.Word, ExportFormatType.WordForWindows, ExportFormatType.PortableDocFormat)),
                  m As New IO.MemoryStream
                s.CopyTo(m)
                SendFile(m.ToArray, fileName, type)
            End Using
        End Sub

    End Class

End Namespace
