' Defines the HreportN Crystal Reports class and its cacheable wrapper, using the same pattern as
' the grouped report classes but for a layout with no group sections. The report class names the
' embedded HreportN.rpt resource and maps five sections by position. CachedHreportN answers the
' cache with fixed settings and builds a new HreportN each time one is requested, carrying over
' its own Site.
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Public Class HreportN
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "HreportN.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Must match the embedded resource name; because the setter ignores assignments, the
            ' report cannot be redirected to another resource at runtime.
            Return "Examinations.HreportN.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property DetailSection1() As Section
        Get
            ' With no group sections, the detail section moves up to index 2 and the report and
            ' page footers follow at 3 and 4. These indexes differ from those of the grouped
            ' reports.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' Last of five sections, numbered 0 to 4; any section added to the report file shifts
            ' this index.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class
''' <summary>
''' Summary description for CachedHreportN.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedHreportN
    Inherits Component
    Implements ICachedReport
    Public Sub New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Each call yields its own HreportN, with this component's Site copied onto it.
        Dim rpt As New HreportN
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Returning Nothing supplies no custom key; the request argument is not used.
        key = Nothing

        Return key
    End Function
End Class
