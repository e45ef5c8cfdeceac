''' <summary>
''' The stored part of a WC_ConfigSetting (no editing hints), as the settings cache and theme XML
''' files hold it. SettingGroup is the group's number, SettingValue its text.
''' </summary>
<Serializable>
Public Class WC_ConfigSetting_Optimized
    Inherits WC_DataStructureBase

    Property SettingID As Integer = 0
    Property SettingGroup As Integer = 0
    Property SettingName As String = ""
    Property SettingValue As String = ""
    Property SettingValues As New List(Of String)
    Property SettingBatch As String = ""
    Property SettingSubBatch As String = ""

End Class
