' Binds the embedded Crystal Reports layout EB019_RelacaoTurma_Fotografias.rpt to a typed
' ReportClass and pairs it with a component that implements ICachedReport. The report class gives
' the engine fixed resource names for loading the layout from the assembly, and it offers typed
' accessors for five layout sections by position. A report source calls the wrapper's CreateReport
' to get a fresh report instance and reads its constant settings to decide about caching. Every
' setter here ignores the value assigned to it.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class EB019_RelacaoTurma_Fotografias
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The getter returns a constant and the empty setter drops any assignment, so the name cannot
    ''' change at run time. Renaming the .rpt file means editing this literal.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "EB019_RelacaoTurma_Fotografias.rpt"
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

    ''' <summary>
    ''' This namespace-qualified name must match the project root namespace plus the file name, or
    ''' the embedded layout will not be found when the report loads.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "EducacaoFormacaoAdultos.EB019_RelacaoTurma_Fotografias.rpt"
        End Get
        Set
            '''Do nothing
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each section accessor indexes ReportDefinition.Sections by position, so indexes 0 to
            ' 4 must follow the section order stored in the .rpt. If the sections in the layout
            ' are reordered, an accessor quietly returns the wrong section.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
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
            ' The page footer is index 4, after the report footer at 3, so the positions follow
            ' the layout's stored order and do not pair headers with their footers.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedEB019_RelacaoTurma_Fotografias
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)
            '''       Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returning False means cached copies keep their own database logon details. Assigning a value
    ''' changes nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(value As Boolean)
            '''       Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
            '''       Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report object on each call and passes on this component's Site, so a designer
    ''' container reaches the report. Any caching of the returned object is left to the report
    ''' source.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As EB019_RelacaoTurma_Fotografias
        rptDoc = New EB019_RelacaoTurma_Fotografias()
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
