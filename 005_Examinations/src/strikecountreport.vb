' Defines a typed Crystal Reports report whose layout is loaded from an embedded .rpt resource,
' with read-only properties that return its sections by fixed position. A second class implements
' ICachedReport so the report cache can build fresh instances of that report on demand. The cache
' wrapper reports fixed settings: cacheable, no shared database logon, and the library's default
' timeout. Values assigned to the overridden properties are discarded, because every getter
' returns a constant.
Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' The section accessors below assume the embedded layout has at least thirteen sections in the
''' order their indexes give.
''' </summary>
Public Class strikecountreport
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Short resource name of the layout. The getter always returns this constant, so
            ' assigning a value has no effect.
            Return "strikecountreport.rpt"
        End Get
        Set
            ' Do nothing really
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Constant true. As with the other overrides, the setter ignores what is assigned.
            Return true
        End Get
        Set
            ' Do nothing really
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' Namespace-qualified name of the embedded layout. It has to match the manifest name
            ' of the .rpt in the assembly for the report to load.
            Return "Examinations.strikecountreport.rpt"
        End Get
        Set
            ' Do nothing really
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable false and hidden serialization keep these section accessors out of the property
    ''' grid and out of designer-generated code.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Each accessor looks its section up by position on every call. The order is report
            ' header, page header, group headers 1 to 4, detail, group footers 4 down to 1, report
            ' footer, then page footer.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            ' Group headers take indexes 2 to 5 and footers mirror them in reverse at 7 to 10. For
            ' example, GroupHeaderSection2 at 3 pairs with GroupFooterSection2 at 9.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            ' The detail section at 6 sits between the innermost group header at 5 and its footer
            ' at 7.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' The page footer comes last at 12, after the report footer at 11. If the layout's
            ' section order changes, these fixed indexes return different sections.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
End Class
    
''' <summary>
''' The toolbox icon is the report.bmp resource looked up beside the ExportOptions type.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedstrikecountreport
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always reports the report as cacheable. The setters on all three settings properties
            ' discard assigned values.
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' False, so cached instances do not share database logon information.
            Return false
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default cache timeout constant rather than a report-specific
            ' value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' Each call builds a new report instance. Copying Site gives it the same container site as
        ' this component.
        Dim rpt As strikecountreport = New strikecountreport
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, so no request-specific cache key is supplied.
        Dim key As String = Nothing
        Return key
    End Function
End Class
