' Supplies EFA_Contrato reports to Crystal Reports' report caching through ICachedReport.
' CreateReport builds a new EFA_Contrato on every call. The three properties return fixed
' settings, and their setters discard the value. So caching is always on, database logon sharing
' is always off, and the timeout is always CachedReportConstants.DEFAULT_TIMEOUT.
' GetCustomizedCacheKey returns Nothing, so the key comes from the default generator.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedEFA_Contrato
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing...
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing...
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing...
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Rpt As ReportDocument = New EFA_Contrato
        ' Copying Site gives the new report the same container site as this component, or Nothing
        ' when the component is not sited.
        Rpt.Site = Site
        Return Rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default caching is sufficient, so just return nothing here
        ' to pass on the control to the default cache key generator.
        Return Nothing
    End Function

End Class
