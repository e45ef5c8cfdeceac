Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' The Beanstream service addresses. They are application settings, so a run can point them
    ''' at another server (this machine in the tests) from the configuration file.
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
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.beanstream.com/scripts/process_transaction.asp")>  _
        Public ReadOnly Property Beanstream_APIServiceURL() As String
            Get
                Return CType(Me("Beanstream_APIServiceURL"),String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.beanstream.com/scripts/recurring_billing.asp")>  _
        Public ReadOnly Property Beanstream_BillingChangeAPIServiceURL() As String
            Get
                Return CType(Me("Beanstream_BillingChangeAPIServiceURL"),String)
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
        Friend ReadOnly Property Settings() As Global.VelvoLin.My.MySettings
            Get
                Return Global.VelvoLin.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
