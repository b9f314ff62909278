Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The local SQL Server Express instance's academics (ADO/OLE DB): pmodule.con4.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Server=127.0.0.1\SQLEXPRESS;Database=academics;User ID=sa;Password=sa;")>  _
        Public ReadOnly Property AcademicsLocal() As String
            Get
                Return CType(Me("AcademicsLocal"), String)
            End Get
        End Property

        ''' <summary>The local SQL Server Express instance (the reports' connection): pmodule.sqlcon.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1\SQLEXPRESS")>  _
        Public ReadOnly Property LocalSqlServer() As String
            Get
                Return CType(Me("LocalSqlServer"), String)
            End Get
        End Property

        ''' <summary>The local academics through SqlClient: pmodule.con1 and Migrate Old Data.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Server=127.0.0.1\SQLEXPRESS;Database=academics;User ID=sa;Password=sa;")>  _
        Public ReadOnly Property AcademicsSql() As String
            Get
                Return CType(Me("AcademicsSql"), String)
            End Get
        End Property

        ''' <summary>The central server's centraldb: pmodule.con2.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Data Source=127.0.0.1;Initial Catalog=centraldb;User Id=sa;Password=sa;")>  _
        Public ReadOnly Property CentralDb() As String
            Get
                Return CType(Me("CentralDb"), String)
            End Get
        End Property

        ''' <summary>The central server's academics (security, schedules): pmodule.con3.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Data Source=127.0.0.1;Initial Catalog=academics;User Id=sa;Password=sa;")>  _
        Public ReadOnly Property CentralAcademics() As String
            Get
                Return CType(Me("CentralAcademics"), String)
            End Get
        End Property

        ''' <summary>The web server's solrenor (performance published on the web).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Server=127.0.0.1;Database=solrenor;Uid=sa;Pwd=sa;")>  _
        Public ReadOnly Property WebSolrenor() As String
            Get
                Return CType(Me("WebSolrenor"), String)
            End Get
        End Property

        ''' <summary>The web server's timetable (graphical data published on the web).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Server=127.0.0.1;Database=timetable;Uid=sa;Pwd=sa;")>  _
        Public ReadOnly Property WebTimetable() As String
            Get
                Return CType(Me("WebTimetable"), String)
            End Get
        End Property

        ''' <summary>The linked server holding sovereign.testresults (Import Admission Test Result).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>  _
        Public ReadOnly Property AdmissionTestServer() As String
            Get
                Return CType(Me("AdmissionTestServer"), String)
            End Get
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Project1.My.MySettings
            Get
                Return Global.Project1.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
