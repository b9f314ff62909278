' Exposes CrystalReport27 through ICachedReport so that a caching report host can build it on
' demand. Caching is switched on, database logon is not shared, and the timeout is the common
' default.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrystalReport27
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    ''' <summary>
    ''' All three setters discard the assigned value, so each getter keeps returning its fixed
    ''' policy whatever a caller assigns.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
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

    Public Overridable Property CacheTimeOut() As TimeSpan  Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument  Implements ICachedReport.CreateReport
        Dim rpt As CrystalReport27 = new CrystalReport27
        ' Passes on this component's container site, so the new report joins the same hosting
        ' context.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String  Implements ICachedReport.GetCustomizedCacheKey
        ' No key is derived from the request, so this always returns Nothing.
        Dim key As String = Nothing

        Return key
    End Function

End Class
