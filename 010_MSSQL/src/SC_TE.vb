' Runs named stored procedures against SQL Server and returns each result as a DataTable, and
' defines a Crystal Reports class for faReg.rpt with a cached-report wrapper around it. The
' module's six helpers differ only in which connection string they use and whether the caller
' supplies the command (the names ending in p). Each helper opens its own connection, fills a
' fresh DataTable and closes the connection in a Finally block, so no connection is shared between
' calls. faReg exposes the report's sections by fixed position. CachedfaReg hands Crystal a new
' faReg each time it asks for one.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Drawing



Imports Excel = Microsoft.Office.Interop.Excel


Public Module nmod


    ''' <summary>
    ''' This reads the same examinations setting as cs_exam, so getsdata/getsdatap and
    ''' getedata/getedatap reach the same database; with no As clause it is typed Object but holds
    ''' that string.
    ''' </summary>
    Public cs_sovereign = My.Settings.examinationsConnectionString
    Public cs_exam As String = My.Settings.examinationsConnectionString
    ''' <summary>
    ''' Only gettdata and gettdatap use the timetable connection string.
    ''' </summary>
    Public cs_time As String = My.Settings.TimeTableConnectionString

    ''' <summary>
    ''' sp_name is untyped and goes straight into CommandText, so it must be a stored procedure
    ''' name; a procedure returning no rows yields an empty DataTable rather than Nothing.
    ''' </summary>
    Public Function getsdata(ByVal sp_name) As DataTable
        Dim cn = New SqlConnection(cs_sovereign)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()
        Dim cmd = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn

        ' This adapter replaces the empty one from the Dim above; because the connection is
        ' already open, Fill leaves it open, which is why the Finally block closes it explicitly.
        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' cmd is late-bound, so the caller can pass a SqlCommand with its parameters already added;
    ''' its CommandType, CommandText and Connection are overwritten here, and it is disposed once
    ''' Fill succeeds.
    ''' </summary>
    Public Function getsdatap(ByVal sp_name, ByVal cmd) As DataTable
        Dim cn = New SqlConnection(cs_sovereign)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn

        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Same steps as getsdata, but with the String-typed cs_exam connection string.
    ''' </summary>
    Public Function getedata(ByVal sp_name) As DataTable
        Dim cn = New SqlConnection(cs_exam)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()
        Dim cmd = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn

        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Same steps as getsdatap, using the examinations connection: the caller's parameters are kept
    ''' and its command settings are replaced.
    ''' </summary>
    Public Function getedatap(ByVal sp_name, ByVal cmd) As DataTable
        Dim cn = New SqlConnection(cs_exam)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn

        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Same steps as getsdata, but aimed at the timetable database.
    ''' </summary>
    Public Function gettdata(ByVal sp_name) As DataTable

        Dim cn = New SqlConnection(cs_time)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()
        Dim cmd = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn

        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Parameterised timetable query: it follows getsdatap except for the longer command timeout
    ''' set below.
    ''' </summary>
    Public Function gettdatap(ByVal sp_name, ByVal cmd) As DataTable
        Dim cn = New SqlConnection(cs_time)
        cn.Open()

        Dim da = New SqlDataAdapter
        Dim ds = New DataTable()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = sp_name
        cmd.Connection = cn
        ' Only this helper raises CommandTimeout, to 100 seconds; every other helper keeps the
        ' SqlCommand default of 30 seconds.
        cmd.CommandTimeout = 100
        da = New SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
            cmd.Dispose()
        Finally
            cn.Close()
        End Try
        Return ds
    End Function

End Module

''' <summary>
''' Binds to the embedded report resource faReg.rpt; the ResourceName setter ignores assignments, so
''' that name cannot be changed at run time.
''' </summary>
Public Class faReg
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "faReg.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Report Sections   "

    ''' <summary>
    ''' Each section property reads ReportDefinition.Sections at a fixed index from 0 to 8, so the
    ''' layout in faReg.rpt must keep this order: report header, page header, two group headers,
    ''' detail, two group footers, report footer, page footer; adding or removing a section shifts
    ''' every later index.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

#End Region


End Class


''' <summary>
''' Represents a cached report object.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedfaReg
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ' methods
    Public Sub New()
        ' simple constructor
    End Sub

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a separate faReg, so callers never share one report instance.
        Dim rpt As faReg = New faReg
        ' Passing on this component's Site lets the new report reach the same container services
        ' as the wrapper.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no request-specific part to the cache key.
        Dim key As String = Nothing
        Return key
    End Function

    ' properties
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always reports the report as cacheable; the setter discards any value assigned.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon information is never shared between cached instances, and the setter
            ' discards any value assigned.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The cache timeout is always the library's DEFAULT_TIMEOUT constant; values assigned
            ' through the setter are discarded.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            ' do nothing
        End Set
    End Property
End Class
