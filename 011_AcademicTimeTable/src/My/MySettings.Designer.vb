Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DodgerBlue")>  _
        Public Property DBlue() As Global.System.Drawing.Color
            Get
                Return CType(Me("DBlue"),Global.System.Drawing.Color)
            End Get
            Set
                Me("DBlue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Short")>  _
        Public Property D1() As Global.System.Windows.Forms.DateTimePickerFormat
            Get
                Return CType(Me("D1"),Global.System.Windows.Forms.DateTimePickerFormat)
            End Get
            Set
                Me("D1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Short")>  _
        Public Property DatF() As Global.System.Windows.Forms.DateTimePickerFormat
            Get
                Return CType(Me("DatF"),Global.System.Windows.Forms.DateTimePickerFormat)
            End Get
            Set
                Me("DatF") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10,21443;Initial Catalog=TimeTable;User ID=<db-user>;Passwo"& _ 
            "rd=<db-password>")>  _
        Public ReadOnly Property TimeTableConnectionString() As String
            Get
                Return CType(Me("TimeTableConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://timetable.example/Service.asmx")>  _
        Public ReadOnly Property Academic_TimeTable_WebReference_Service() As String
            Get
                Return CType(Me("Academic_TimeTable_WebReference_Service"),String)
            End Get
        End Property
    End Class
End Namespace
