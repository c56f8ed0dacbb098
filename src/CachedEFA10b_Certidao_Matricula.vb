''' <summary>
'''  This is a report object intended for use with a CrystalReportViewer.
''' </summary>
<global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedEFA10b_Certidao_Matricula
    
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Makes a new EFA10b_Certidao_Matricula report on each call rather than reusing one, and
    ''' passes it this component's Site so both sit in one container; when this component has no
    ''' Site, the report receives Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As EFA10b_Certidao_Matricula = New EFA10b_Certidao_Matricula()
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Constant true; the setter does nothing, so the report stays marked cacheable.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Constant false; the empty setter ignores writes, so logon details are not shared.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Answers with the library's default timeout constant; assigning another span has no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key is left as Nothing for every request, so no custom cache key is supplied.
        Dim key As String = Nothing
        Return key
    End Function
End Class
