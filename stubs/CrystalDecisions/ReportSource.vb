' Stand-in for the Crystal Reports report-source types (CrystalDecisions.ReportSource, CrystalDecisions.Shared) that the report classes name
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

End Namespace

Namespace CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        ''' <summary>
        ''' Only three of the formats that Crystal's ExportFormatType lists are here; others, such
        ''' as RichText or HTML40, are missing.
        ''' </summary>
        WordForWindows
        Excel
        PortableDocFormat
    End Enum

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace
