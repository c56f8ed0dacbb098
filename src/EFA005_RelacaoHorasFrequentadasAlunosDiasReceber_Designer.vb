' Ties the report class EFA005_RelacaoHorasFrequentadasAlunosDiasReceber to its embedded .rpt and
' gives typed access to the layout's six sections by index. A companion component implements
' ICachedReport and builds new instances of the report for a caching caller. The base class
' consults the resource name overrides when it loads the layout. The companion answers cache
' questions with constants. Every setter in both classes is empty, so none of these values can be
' set from outside.
Imports CrystalDecisions.ReportSource

Public Class EFA005_RelacaoHorasFrequentadasAlunosDiasReceber
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Plain file name of the layout; writes are ignored.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "EFA005_RelacaoHorasFrequentadasAlunosDiasReceber.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True, whatever is assigned.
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
    ''' Full manifest name, made of the root namespace and then ResourceName's file name; it must
    ''' match how the .rpt is embedded for the layout to load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "EducacaoFormacaoAdultos.EFA005_RelacaoHorasFrequentadasAlunosDiasReceber.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section accessors rely on the .rpt's section order: they index ReportDefinition.Sections(0)
    ''' to (5), so editing the layout's sections can silently shift what each name returns.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 2, which holds DetailSection3; DetailSection2 comes after it at index 3.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4, placing the report footer before the page footer at index 5.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

End Class

''' <summary>
''' Carries no fields; only the inherited Site reaches the created report.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedEFA005_RelacaoHorasFrequentadasAlunosDiasReceber
    Inherits Global.System.ComponentModel.Component
    Implements ICachedReport

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Constant True, so every created instance can go into the cache.
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Constant False: cached copies do not share database logon information.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Global.System.ComponentModel.Browsable(False)> _
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Shares the DEFAULT_TIMEOUT constant with any other report that returns it.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As Global.System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Each call yields a brand-new report object.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New EFA005_RelacaoHorasFrequentadasAlunosDiasReceber
        ' Copies this component's site onto the report; Nothing carries over as Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' No customized key: the request is ignored and Nothing is returned.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.[Shared].RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
