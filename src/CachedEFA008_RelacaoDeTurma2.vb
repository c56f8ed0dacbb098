''' <summary>
'''  This is a report object intended for use with a CrystalReportViewer.
''' </summary>
<global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedEFA008_RelacaoDeTurma2
    
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Builds a new EFA008_RelacaoDeTurma2 report on each call and passes it this component's Site,
    ''' so the report joins the same container; an unsited component hands on Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As EFA008_RelacaoDeTurma2 = New EFA008_RelacaoDeTurma2()
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Always reports true, and the empty setter discards any assigned value, so caching cannot be
    ''' turned off here.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at false; assignments are ignored, so logon details are never marked as shareable.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the library's default timeout constant regardless of any value assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Every request gets Nothing, so no request-specific cache key is supplied.
        Dim key As String = Nothing
        Return key
    End Function
End Class
