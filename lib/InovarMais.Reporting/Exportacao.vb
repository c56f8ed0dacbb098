Imports System.Runtime.CompilerServices
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

Namespace InovarMais.Reporting

    ' Renderings of a report through the engine
    Public Module Exportacao

        <Extension()>
        Public Function ToPDF(report As Report) As Byte()
            ' Each export differs only in the format name handed to Renderiza.
            Return Renderiza(report, "PDF")
        End Function

        <Extension()>
        Public Function ToWord2007(report As Report) As Byte()
            Return Renderiza(report, "DOCX")
        End Function

        <Extension()>
        Public Function ToExcel97(report As Report) As Byte()
            Return Renderiza(report, "XLS")
        End Function

        Private Function Renderiza(report As Report, formato As String) As Byte()
            ' The instance is wrapped in an InstanceReportSource and rendered with no device-info
            ' settings; only the rendered bytes are kept, so each name must be a format the
            ' processor knows.
            Return New ReportProcessor().RenderReport(formato, New InstanceReportSource With {.ReportDocument = report}, Nothing).DocumentBytes
        End Function

    End Module

End Namespace
