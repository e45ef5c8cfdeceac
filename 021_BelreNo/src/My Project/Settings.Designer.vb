Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://wcws.example/WC_Login/EVRATORLogin.asmx")> _
        Public ReadOnly Property BelreNo_WCWS_EVRATORLogin() As String
            Get
                Return CType(Me("BelreNo_WCWS_EVRATORLogin"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.cvent.com/soap/V200611.ASMX")> _
        Public ReadOnly Property BelreNo_ws_CVENT_V200611() As String
            Get
                Return CType(Me("BelreNo_ws_CVENT_V200611"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.example/CALLANIX/External/WCWebServices/WCExternalService.asmx")> _
        Public ReadOnly Property BelreNo_ws_WCExternalService_WCExternalService() As String
            Get
                Return CType(Me("BelreNo_ws_WCExternalService_WCExternalService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.example/CALLANIX/External/WCWebServices/WCInternalService.asmx")> _
        Public ReadOnly Property BelreNo_ws_WCInternalService_WCInternalService() As String
            Get
                Return CType(Me("BelreNo_ws_WCInternalService_WCInternalService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx")> _
        Public ReadOnly Property BelreNo_ws_WCWebControlService_WCWebControlService() As String
            Get
                Return CType(Me("BelreNo_ws_WCWebControlService_WCWebControlService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://ws.interfax.net/dfs.asmx")> _
        Public ReadOnly Property BelreNo_wsinterfax_InterFax() As String
            Get
                Return CType(Me("BelreNo_wsinterfax_InterFax"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.BelreNo.My.MySettings
            Get
                Return Global.BelreNo.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
