Imports BeltaNo.WC_Library

Partial Public Class ucMainMenu
    Inherits BeltaNo.WC_UserControl

#Region "Alternate Member All - Report Scheduler"

#Region "Report Scheduler Management"

#End Region

#End Region 'Alternate Member All - Report Scheduler

#Region "Alternate Member All - System Settings"

#Region "Settings Management"

#End Region

#End Region 'Alternate Member All - System Settings

#Region "Alternate Member All - Web Preferences"

#Region "Web Preferences Management"

#End Region

#End Region 'Alternate Member All - Web Preferences

#Region "Alternate Member All - Data Scripts"

#End Region 'Alternate Member All - Data Scripts

End Class
