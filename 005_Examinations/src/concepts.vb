Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

'''<summary>
'''A class which provides the report.
'''</summary>
Public Class concepts
  Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

  Public Sub New()
  End Sub

  ''' <summary>
  ''' Setters ignore assignments; the report is always loaded from the fixed resource names below.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "concepts.rpt"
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

  ''' <summary>
  ''' Must match the embedded .rpt resource name, namespace included. Renaming the namespace or the
  ''' file breaks report loading.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "Examinations.concepts.rpt"
    End Get
    Set(ByVal value As String)
      ' do nothing
    End Set
  End Property


#Region "Report Sections"

  'NOTE:  If you delete a section in your report, comment out the corresponding property.
  ' For example, if you delete the PageFooterSection, comment out the PageFooterSection1 property.

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Sections are addressed by fixed position in the report design. Deleting or reordering a
      ' section shifts these indexes and makes the properties return the wrong section.
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(1)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(2)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(3)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(4)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(5)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(6)
    End Get
  End Property
#End Region


End Class

#Region "CachedReport Object"
'This is used to bind to the CrystalReportsViewer class
'The Cached Report Object is only needed when used to bind to a CrystalReportViewer  and turning on the Cache
'property in the CrystalReportViewer is turned on via the CacheReport property or the viewers cache options dialog.
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedconcepts
  Inherits System.ComponentModel.Component
  Implements ICachedReport

  Public Sub New()
    MyBase.New()
  End Sub

  'NOTE: Changes to this function may affect the Cache Key used by the Cache Manager.
  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    ' Returning Nothing leaves the cache key to the cache manager's default.
    Dim key As String = Nothing

    Return key
  End Function

  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    ' Each call builds a new report and hands it this component's Site.
    Dim rpt As concepts = New concepts
    rpt.Site = Site
    Return rpt
  End Function

  ''' <summary>
  ''' The setter discards values, so caching is always on.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      ' Always False, so logon info is not shared with other cached reports.
      Return False
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      'return the default value
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)
    End Set
  End Property

End Class
#End Region
