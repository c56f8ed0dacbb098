' Exposes the embedded Crystal Reports layout EB081_CartaoAutorizacaoDeSaida_Fotografias.rpt as a
' typed ReportClass, together with an ICachedReport component for report sources that cache. The
' report class answers the engine with constant short and namespace-qualified resource names, and
' it hands out the layout's sections by fixed index from 0 to 4. When a report source asks the
' cached component for a report, it constructs a new instance of the report class and copies its
' own Site onto it. Caching flags and timeout are constants, and their setters are no-ops.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class EB081_CartaoAutorizacaoDeSaida_Fotografias
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This short resource name must match the .rpt file name. Because the setter is empty,
            ' the engine always sees this literal.
            Return "EB081_CartaoAutorizacaoDeSaida_Fotografias.rpt"
        End Get
        Set
            '''Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            '''Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The engine loads the layout from the assembly's embedded resources under this full
            ' name, so it must carry the project root namespace in front of the file name.
            Return "EducacaoFormacaoAdultos.EB081_CartaoAutorizacaoDeSaida_Fotografias.rpt"
        End Get
        Set
            '''Do nothing
        End Set
    End Property

    <Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are fetched by position, not by name, so these accessors stay correct only
            ' while the layout keeps the order report header, page header, detail, report footer,
            ' page footer.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the last position these accessors read, so a layout with fewer sections
            ' will not satisfy this property.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedEB081_CartaoAutorizacaoDeSaida_Fotografias
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' A constant True tells the report source it may cache instances. Assigning False has
            ' no effect.
            Return True
        End Get
        Set(value As Boolean)
            '''       Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False, so cached instances do not share database logon information with one
            ' another.
            Return False
        End Get
        Set(value As Boolean)
            '''       Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The expiry uses the library's default constant and cannot be overridden through the
            ' setter.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
            '''       Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report on every call and copies this component's Site onto it, so a report
    ''' placed in a designer container gets that container.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As EB081_CartaoAutorizacaoDeSaida_Fotografias
        rptDoc = New EB081_CartaoAutorizacaoDeSaida_Fotografias()
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        'The default cache Key is generated by CrystalDecisions.ReportSource
        'If you wish to generate you own key, return it here

        Return key
    End Function

End Class
