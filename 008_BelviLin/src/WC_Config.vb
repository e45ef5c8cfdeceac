Imports System.IO

''' <summary>
''' The launcher's settings for one installation folder: the settings file kept in its Settings
''' folder, else (or when RefreshFromServer is set) the settings that the web service hands out
''' for the licence key in LicKey.txt (WC_ApplicationManager.PopulateApplicationSettingsFromRemoteServer).
''' </summary>
Public Class WC_Config

    Private mbol_LoadedFromServer As Boolean = False

    Public Sub New(ByVal Activity As WC_ActivityMonitor, ByVal RefreshFromServer As Boolean, ByVal StartUpPath As String)
        WC_ApplicationManager.ApplicationInstance.LocalSettingsStorageFolderPath = Path.Combine(StartUpPath, "Settings")
        If RefreshFromServer Then
            LoadFromServer(Activity)
        Else
            Try
                WC_ApplicationManager.ApplicationInstance.PopulateAllSettingsFromLocalMachine()
                Activity.AddActivity("Settings read from " & WC_ApplicationManager.ApplicationInstance.GetLocalSettingsFileName())
            Catch ex As Exception
                Activity.AddActivity("Local settings not read: " & ex.Message)
                LoadFromServer(Activity)
            End Try
        End If
    End Sub

    Private Sub LoadFromServer(ByVal Activity As WC_ActivityMonitor)
        Activity.AddActivity("Reading settings from the web service")
        WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromRemoteServer()
        WC_ApplicationManager.ApplicationInstance.Save()
        mbol_LoadedFromServer = True
    End Sub

    ''' <summary>
    ''' The setting's value as text; a setting that the local file leaves empty is read again from
    ''' the web service once.
    ''' </summary>
    Public Function GetSettingValue(ByVal SettingName As String, ByVal Activity As WC_ActivityMonitor) As String
        Dim objValue As Object = WC_ApplicationManager.ApplicationInstance.GetApplicationSettingValue(SettingName)
        If (objValue Is Nothing OrElse objValue.ToString.Trim = "") AndAlso Not mbol_LoadedFromServer Then
            LoadFromServer(Activity)
            objValue = WC_ApplicationManager.ApplicationInstance.GetApplicationSettingValue(SettingName)
        End If
        Dim strValue As String = If(objValue Is Nothing, "", objValue.ToString)
        Activity.AddActivity("Setting " & SettingName & " = " & strValue)
        Return strValue
    End Function

End Class
