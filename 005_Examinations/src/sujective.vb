''' <summary>
''' Typed wrapper around the embedded Crystal report resource Examinations.sujective.rpt. Its
''' section properties expose ReportDefinition.Sections by fixed position, so they hold only while
''' the .rpt keeps that section layout. Cachedsujective implements ICachedReport so that a report
''' host can build fresh sujective instances through CreateReport and cache them under the default
''' key. All setters ignore assignments, so these values cannot be changed at run time.
''' </summary>
Public Class sujective
Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

Public Sub New()
MyBase.New
End Sub

''' <summary>
''' Short file name of the report; the setter discards any value.
''' </summary>
Public Overrides Property ResourceName() As String
Get
Return "sujective.rpt"
End Get
Set
'Do nothing
End Set
End Property

Public Overrides Property NewGenerator() As Boolean
Get
Return true
End Get
Set
'Do nothing
End Set
End Property


''' <summary>
''' Namespace-qualified manifest resource name used to find the embedded .rpt, so renaming the root
''' namespace or the file means updating this string.
''' </summary>
Public Overrides Property FullResourceName() As String
Get
Return "Examinations.sujective.rpt"
End Get
Set
'Do nothing
End Set
End Property

''' <summary>
''' Section positions follow the order of the report definition: report header 0, page header 1,
''' group headers 2 to 5, detail 6, group footers 7 to 10, report footer 11, page footer 12. The
''' attributes hide these properties from the property grid and from designer serialization.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(0)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(1)
End Get
End Property

''' <summary>
''' The number in a section's name does not match its position; GroupHeaderSection3 is at index 2
''' and GroupHeaderSection1 at index 3.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(2)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(3)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(4)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(5)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(6)
End Get
End Property

''' <summary>
''' Group footers come in the reverse of the header order: headers are 3, 1, 4, 2 and footers are 2,
''' 4, 1, 3, so each group's footer closes in nested order.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(7)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(8)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(9)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(10)
End Get
End Property

''' <summary>
''' The report footer sits at index 11, before the page footer at 12.
''' </summary>
<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(11)
End Get
End Property

<System.ComponentModel.BrowsableAttribute(false), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
Get
Return Me.ReportDefinition.Sections(12)
End Get
End Property
End Class

''' <summary>
''' The component factory a report host uses to create and cache sujective reports; the attribute
''' only sets its toolbox icon.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedsujective
Inherits System.ComponentModel.Component
Implements CrystalDecisions.ReportSource.ICachedReport

Public Sub New()
MyBase.New
End Sub

''' <summary>
''' Always reports the report as cacheable; the setter is ignored.
''' </summary>
Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
Get
Return true
End Get
Set
'Do nothing
End Set
End Property

''' <summary>
''' False keeps database logon information from being shared across cached copies.
''' </summary>
Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
Get
Return false
End Get
Set
'Do nothing
End Set
End Property

''' <summary>
''' Uses the library's default cache lifetime rather than a custom span.
''' </summary>
Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
Get
Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
End Get
Set
'Do nothing
End Set
End Property

''' <summary>
''' Each call builds a new sujective and passes on this component's Site, so the report lives in the
''' same container as the factory.
''' </summary>
Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
Dim report as sujective
report = New sujective
report.Site = Me.Site
Return report
End Function

''' <summary>
''' Gets the result from request only when a custom key is built; as written it ignores request and
''' returns Nothing.
''' </summary>
Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
Dim key As String
key = Nothing

'The key is used as the prefix of the cache entry. If it is nothing, then the report's name is used as the default.
'If you want to cache multiple copies for the report, then you need to return a unique string as the key.
'The prefix of the key is appended by a string which uniquely identifies the cached copy of the report.
'This string takes into consideration report parameters, user permissions etc. If this identifier is not enough, then
'return a unique string based on the request context (i.e. using Session ID) in order to have the report cached per session
Return key
End Function

End Class
