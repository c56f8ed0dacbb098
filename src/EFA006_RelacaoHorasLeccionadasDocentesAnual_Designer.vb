' Connects the report class EFA006_RelacaoHorasLeccionadasDocentesAnual to its embedded .rpt and
' exposes seven layout sections by index, one more than the single-header reports. The layout has
' two report headers ahead of the page header. A companion component implements ICachedReport and
' builds a new instance for each request. The base class reads the resource name overrides to load
' the layout. All cache answers are constants, and every setter discards its value.
Imports CrystalDecisions.ReportSource

Public Class EFA006_RelacaoHorasLeccionadasDocentesAnual
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Layout file name; the setter discards assignments.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "EFA006_RelacaoHorasLeccionadasDocentesAnual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Constant True; writes are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Root namespace plus the .rpt file name; this must equal the embedded resource's manifest
    ''' name for the layout to load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "EducacaoFormacaoAdultos.EFA006_RelacaoHorasLeccionadasDocentesAnual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Index 0 holds ReportHeaderSection2, and ReportHeaderSection1 follows at index 1; the
    ''' suffixes do not give the order.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Like every accessor here, this reads a fixed position in ReportDefinition.Sections, so
    ''' inserting or moving a section in the .rpt shifts every later index.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2, after both report headers.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3; DetailSection2 follows at index 4.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5, before the page footer.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6, the seventh and last section; a layout with fewer sections makes this fail.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class

''' <summary>
''' Stateless apart from the Site it inherits from Component.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedEFA006_RelacaoHorasLeccionadasDocentesAnual
    Inherits Global.System.ComponentModel.Component
    Implements ICachedReport

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always True, so every instance may be cached.
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; cached instances do not share database logon information.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Falls back on the common DEFAULT_TIMEOUT.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As Global.System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Constructs a fresh report per call.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New EFA006_RelacaoHorasLeccionadasDocentesAnual
        ' The report takes over this component's site, which may be Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The request is unused, and returning Nothing supplies no customized cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.[Shared].RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
