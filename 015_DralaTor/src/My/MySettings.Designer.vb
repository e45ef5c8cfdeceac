Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' The Authorize.Net service addresses (SOAP API and payment gateway, live and test). They are
    ''' application settings, so a run can point them at another server from the configuration file.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.7.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.authorize.net/soap/v1/Service.asmx")>  _
        Public ReadOnly Property DralaTor_ws_AuthorizeNetServiceAPI_Service() As String
            Get
                Return CType(Me("DralaTor_ws_AuthorizeNetServiceAPI_Service"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.authorize.net/soap/v1/Service.asmx")>  _
        Public ReadOnly Property AuthorizeNet_APIServiceURL() As String
            Get
                Return CType(Me("AuthorizeNet_APIServiceURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://apitest.authorize.net/soap/v1/Service.asmx")>  _
        Public ReadOnly Property AuthorizeNet_APIServiceTestURL() As String
            Get
                Return CType(Me("AuthorizeNet_APIServiceTestURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://secure.authorize.net/gateway/transact.dll")>  _
        Public ReadOnly Property AuthorizeNet_GatewayURL() As String
            Get
                Return CType(Me("AuthorizeNet_GatewayURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://test.authorize.net/gateway/transact.dll")>  _
        Public ReadOnly Property AuthorizeNet_GatewayTestURL() As String
            Get
                Return CType(Me("AuthorizeNet_GatewayTestURL"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DralaTor.My.MySettings
            Get
                Return Global.DralaTor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
