' Wraps the regnoupdt report so that a caching report source can build it and cache it. The cache
' asks this component whether the report may be cached, for how long, and under what key, then
' calls CreateReport to get a fresh instance. No state is kept: each property returns a fixed
' value and ignores writes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedregnoupdt
  Inherits Component
  Implements ICachedReport
	
	Public Sub New()
		MyBase.new()
	End Sub
	
  ''' <summary>
  ''' The setter is empty, so assigning False has no effect and the getter still returns True.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set
    End Set
  End Property
  
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set
    End Set
  End Property
  
  ''' <summary>
  ''' The timeout always comes from the shared default constant, and any assigned value is
  ''' discarded.
  ''' </summary>
  Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set
    End Set
  End Property

  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim report As regnoupdt = New regnoupdt
	' Copies this component's Site onto the new report, so the report sits in the same container
	' site as its wrapper.
	report.Site = Me.Site
    Return report
  End Function
  
  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' Returning Nothing supplies no per-request key customization.
	Dim key As String = Nothing
    Return key
  End Function

End Class
