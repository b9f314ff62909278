' Defines two Crystal Reports report classes, each paired with a cacheable component that builds
' it. Each report class names the embedded .rpt resource the engine loads. It also exposes every
' layout section as a typed property that fetches the section by position from
' ReportDefinition.Sections, so the property order mirrors the section order stored in the report
' file. The Cached classes implement ICachedReport with fixed answers: caching on, logon info not
' shared, the library's default time-out, and a fresh report for every CreateReport call.
Imports System.ComponentModel
Imports System.Drawing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
''' <summary>
''' Class Hreport.
''' </summary>
Public Class Hreport
    Inherits ReportClass

    ''' <summary>
    ''' Does no setup; everything the report needs is described by the overridden properties below.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' ResourceName.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Every overridden property here has a setter that discards the assigned value, so the
            ' getter always returns this fixed file name whatever a caller sets.
            Return "Hreport.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' NewGenerator.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' FullResourceName.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Resource name qualified with the Examinations prefix; it has to match the manifest
            ' name of the embedded .rpt, otherwise the report definition cannot be located.
            Return "Examinations.Hreport.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The report's ReportHeaderSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Sections are fetched by zero-based position, so index 0 is the first section in the
            ' report file. Adding, removing or reordering sections in the report shifts these
            ' indexes. The properties would then return the wrong section, or point past the end
            ' of the collection.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' The report's PageHeaderSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The report's GroupHeaderSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' The report's GroupHeaderSection2 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            ' Hreport has two group headers and three group footers around the detail section, so
            ' the footers that follow it occupy indexes 5 to 7.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' The report's DetailSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' The report's GroupFooterSection2 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' The report's GroupFooterSection3 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupFooterSection3() As Section
        Get
            ' GroupFooterSection3 sits between footers 2 and 1 at index 6. Hreportfull has no such
            ' section, which is why its GroupFooterSection1 is at index 6 while Hreport's is at 7.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' The report's GroupFooterSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' The report's ReportFooterSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' The report's PageFooterSection1 Section.
    ''' </summary>
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' The page footer is the last section, after the report footer, so Hreport exposes ten
            ' sections numbered 0 to 9.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
End Class

''' <summary>
''' Summary description for CachedHreport.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedHreport
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Holds no state of its own; every value it reports to the cache comes from a constant getter.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The setter is empty, so assigning False has no effect; turning caching off requires
    ''' overriding the getter in a subclass.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Tells the cache not to share database logon info; as with the other properties, assignments
    ''' are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The time-out is the library's CachedReportConstants.DEFAULT_TIMEOUT rather than a value
    ''' configured here, and the empty setter means it cannot be changed by assignment.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Builds a new Hreport on every call, so each object the cache asks for is a separate
    ''' instance.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New Hreport
        ' Copies this component's Site onto the report so it shares the wrapper's container
        ' context; Site is Nothing when the component is not sited.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Ignores the request and returns Nothing, so no request-specific key is supplied and the
    ''' cache's own keying applies.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing

        Return key
    End Function
End Class

''' <summary>
''' Report class for Hreportfull.rpt, built on the same pattern as Hreport, but its layout has one
''' fewer group footer, giving nine sections.
''' </summary>
Public Class Hreportfull
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Hreportfull.rpt"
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
            ' Must match the embedded resource name of the full variant; a mismatch with the
            ' actual resource breaks loading.
            Return "Examinations.Hreportfull.rpt"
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
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            ' Index 6 here, whereas Hreport puts this section at 7 because of its extra
            ' GroupFooterSection3. Section indexes therefore cannot be copied between the two
            ' classes.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>
    <Browsable(False)>
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' Last of nine sections, numbered 0 to 8.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
End Class
''' <summary>
''' Summary description for CachedHreportfull.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>
Public Class CachedHreportfull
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

    ''' <summary>
    ''' Creates Hreportfull instead of Hreport; apart from the type built, this wrapper answers the
    ''' cache exactly as CachedHreport does.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New Hreportfull
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' No custom key is produced; the request argument is never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing

        Return key
    End Function
End Class
