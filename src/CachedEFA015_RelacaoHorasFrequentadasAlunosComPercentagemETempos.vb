''' <summary>
'''  This is a report object intended for use with a CrystalReportViewer.
''' </summary>
<global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedEFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos
    
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Returns a newly constructed EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos
    ''' report each time, not a shared instance, and gives it this component's Site so it belongs to
    ''' the same container; if this component is unsited, Nothing is copied.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos = New EFA015_RelacaoHorasFrequentadasAlunosComPercentagemETempos()
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Always answers true; because the setter does nothing, callers cannot disable caching through
    ''' it.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Always answers false, and any value written is discarded, so logon info is not declared
    ''' shareable.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the library's default timeout constant; the setter keeps no assigned value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned whatever the request holds, so no per-request cache key exists.
        Dim key As String = Nothing
        Return key
    End Function
End Class
