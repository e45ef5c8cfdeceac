Option Strict On
Imports System.Collections.Generic
Imports BelreNo
Imports WelviNo

Module WC_WPFCommonDataManager

#Region "Utility Classes"

    Private mobj_AssociationInfoManager As WC_AssociationInfoManager
    Public Property AssociationInfoManager As WC_AssociationInfoManager
        Get
            If mobj_AssociationInfoManager Is Nothing Then mobj_AssociationInfoManager = New WC_AssociationInfoManager()
            Return mobj_AssociationInfoManager
        End Get
        Set(ByVal value As WC_AssociationInfoManager)
            mobj_AssociationInfoManager = value
        End Set
    End Property

    Private mobj_WC_SessionManager As WC_SessionManager
    Public Property WC_SessionManager As WC_SessionManager
        Get
            If mobj_WC_SessionManager Is Nothing Then mobj_WC_SessionManager = New WC_SessionManager()
            Return mobj_WC_SessionManager
        End Get
        Set(ByVal value As WC_SessionManager)
            mobj_WC_SessionManager = value
        End Set
    End Property

    Private mobj_BackgroundProcesses As List(Of WC_BackgroundProcess) = New List(Of WC_BackgroundProcess)()
    Public Property BackgroundProcesses As List(Of WC_BackgroundProcess)
        Get
            Return mobj_BackgroundProcesses
        End Get
        Set(ByVal value As List(Of WC_BackgroundProcess))
            mobj_BackgroundProcesses = value
        End Set
    End Property

    Private mobj_EnvironmentalHelper As WC_EnvironmentHelper
    Public Property EnvironmentalHelper As WC_EnvironmentHelper
        Get
            If mobj_EnvironmentalHelper Is Nothing Then mobj_EnvironmentalHelper = New WC_EnvironmentHelper()
            Return mobj_EnvironmentalHelper
        End Get
        Set(ByVal value As WC_EnvironmentHelper)
            mobj_EnvironmentalHelper = value
        End Set
    End Property

    Private mobj_ProductLicenseManager As WC_ProductLicenseManager
    Public Property ProductLicenseManager As WC_ProductLicenseManager
        Get
            If mobj_ProductLicenseManager Is Nothing Then mobj_ProductLicenseManager = New WC_ProductLicenseManager()
            Return mobj_ProductLicenseManager
        End Get
        Set(ByVal value As WC_ProductLicenseManager)
            mobj_ProductLicenseManager = value
        End Set
    End Property

    Private mobj_ReportMetaManager As WC_ReportMetaManager
    Public Property ReportMetaManager As WC_ReportMetaManager
        Get
            If mobj_ReportMetaManager Is Nothing Then mobj_ReportMetaManager = New WC_ReportMetaManager()
            Return mobj_ReportMetaManager
        End Get
        Set(ByVal value As WC_ReportMetaManager)
            mobj_ReportMetaManager = value
        End Set
    End Property

    Private mobj_ConfigSettingsManager As WC_ConfigSettingManager
    Public Property ConfigSettingsManager As WC_ConfigSettingManager
        Get
            If mobj_ConfigSettingsManager Is Nothing Then
                mobj_ConfigSettingsManager = New WC_ConfigSettingManager()
                mobj_ConfigSettingsManager.DeleteAllConfigXMLFiles()
            End If
            Return mobj_ConfigSettingsManager
        End Get
        Set(ByVal value As WC_ConfigSettingManager)
            mobj_ConfigSettingsManager = value
        End Set
    End Property

    Private mobj_SystemURLManager As WC_SystemURLManager
    Public Property SystemURLManager As WC_SystemURLManager
        Get
            If mobj_SystemURLManager Is Nothing Then mobj_SystemURLManager = New WC_SystemURLManager()
            Return mobj_SystemURLManager
        End Get
        Set(ByVal value As WC_SystemURLManager)
            mobj_SystemURLManager = value
        End Set
    End Property

#End Region

#Region "Events"

    Private mint_EventsVersion As Integer = 0
    Public Property EventsVersion As Integer
        Get
            If mint_EventsVersion = 0 Then mint_EventsVersion = CType(ConfigSettingsManager.GetConfigSettingValue(WC_ConfigSetting.SettingGroupEnum.EventRegistration,
                                                                                                                WC_ConfigSetting.EventRegistrationSettings.EventsVersion),
                                                                 Integer)
            Return mint_EventsVersion
        End Get
        Set(ByVal value As Integer)
            mint_EventsVersion = value
        End Set
    End Property

    Public ReadOnly Property EventsUsingVersion2 As Boolean
        Get
            If EventsVersion = 2 Or EventsVersion = 0 Then Return True
            Return False
        End Get
    End Property

#End Region

#Region "Spa"

    Private mstr_SpaEncryptUsername As String = ""
    Public Property SpaEncryptUsername As String
        Get
            Return mstr_SpaEncryptUsername
        End Get
        Set(ByVal value As String)
            mstr_SpaEncryptUsername = value
        End Set
    End Property

    Private mstr_SpaEncryptPassword As String = ""
    Public Property SpaEncryptPassword As String
        Get
            Return mstr_SpaEncryptPassword
        End Get
        Set(ByVal value As String)
            mstr_SpaEncryptPassword = value
        End Set
    End Property

    Private mstr_SpaEncryptUserNum As String = ""
    Public Property SpaEncryptUserNum As String
        Get
            Return mstr_SpaEncryptUserNum
        End Get
        Set(ByVal value As String)
            mstr_SpaEncryptUserNum = value
        End Set
    End Property

#End Region

    Private mbol_AtlasLite As Boolean = False
    Public Property AtlasLite As Boolean
        Get
            Return mbol_AtlasLite
        End Get
        Set(ByVal value As Boolean)
            mbol_AtlasLite = value
        End Set
    End Property

End Module
