Imports BelreNo
Imports WelviNo
Imports System.Windows
Imports System.Windows.Controls
Imports Telerik.Windows.Controls.GridView
Imports System.IO.Packaging

Partial Public Class WC_WPFCommands

#Region "Navigate To"

    Public Shared Sub ProfileSelector_OpenProfileSelectorSettings()
        If CType(ProfileSelector_CanAccessProfileSelectorSettings(), Boolean) = True Then
            Dim logonManager As New WC_LogonManager()
            Dim logonToken As String = logonManager.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password, 1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)
            Dim manager As New WC_SystemURLManager()
            WebBrowsing_ViewWebPageInDefaultBrowser(String.Format("{0}/WebClient/profile/selector/settings.aspx?token={1}",
                                                                  manager.GetWCPagesV12FolderPath_Secure, logonToken))
        End If
    End Sub

    Public Shared Function ProfileSelector_CanAccessProfileSelectorSettings()
        Return CType(WC_ApplicationManager.ApplicationInstance.SecurityManager.
                        GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.ProfileSelector_ProfileSelectorSettings_ToolsMenu,
                                          WC_ApplicationManager.ApplicationInstance.WC_UserRoleID), WC_UserSecurityElement.WC_SecurityElementAccessLevel) _
                        = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
    End Function

    Public Shared Sub SendEmailFromFromSPA()
        WebBrowsing_ViewWebPageInBackOfficeSpaApp("/communications/message/draft/0")
    End Sub

#End Region

End Class
