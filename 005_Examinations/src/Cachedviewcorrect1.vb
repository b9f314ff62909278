' Supplies the viewcorrect1 report to Crystal Reports as a cached report source through
' ICachedReport. The engine calls CreateReport to get a fresh report and reads IsCacheable,
' ShareDBLogonInfo and CacheTimeOut to manage caching. Every setter discards its value, so caching
' stays on, ShareDBLogonInfo stays False and the timeout stays at the library default.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedviewcorrect1
    Inherits Component
    Implements ICachedReport


    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As viewcorrect1 = New viewcorrect1
        oRpt.Site = Site
        Return oRpt
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so no part of the request is folded into a custom cache
    ''' key here.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
