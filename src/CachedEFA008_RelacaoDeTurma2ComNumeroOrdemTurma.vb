''' <summary>
'''  This is a report object intended for use with a CrystalReportViewer.
''' </summary>
<global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedEFA008_RelacaoDeTurma2ComNumeroOrdemTurma
    
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Creates a fresh EFA008_RelacaoDeTurma2ComNumeroOrdemTurma report on each call, never a
    ''' reused one, and copies this component's Site onto it so both share one container; if this
    ''' component has no Site, the report gets Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As EFA008_RelacaoDeTurma2ComNumeroOrdemTurma = New EFA008_RelacaoDeTurma2ComNumeroOrdemTurma()
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Always true; the setter body is empty, so assigning false has no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Always false, and assigning true is silently dropped, so logon information is not declared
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
    ''' Gives the library's default timeout constant; the setter stores nothing.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for any request, leaving no custom cache key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
