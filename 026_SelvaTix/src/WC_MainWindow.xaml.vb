Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports BelreNo
Imports BeltaNo

Public Class WC_MainWindow
    Inherits WC_Window
    Implements IMainWindow

    Public Sub New()
        FormBackgroundColor = New System.Drawing.Color
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Property FormBackgroundColor As System.Drawing.Color Implements IMainWindow.FormBackgroundColor

    ''' <summary>
    ''' Obtains the application container which has the contents of the application window
    ''' </summary>
    Public Function GetTabContainer() As IMainTabContainer Implements IMainWindow.GetTabContainer
        Return ucMainContainer.ucMainTabContainer
    End Function

    Public Function GetContainer() As IMainContainer Implements IMainWindow.GetContainer
        Return ucMainContainer
    End Function

    Public Function GetLeftNavigation() As IMainLeftNavigation Implements IMainWindow.GetLeftNavigation
        Return ucMainContainer.ucMainLeftNavigation
    End Function

    Public Function GetTopNavigation() As IMainTopNavigation Implements IMainWindow.GetTopNavigation
        Return ucMainContainer.ucMainTopNavigation
    End Function

    ''' <summary>
    ''' We gather all windows forms that are children of the main window. This is needed to hide these forms
    ''' when a user needs to navigate back to the main window and there are windows form accessing datasets
    ''' </summary>
    Public Function GetAllWindowsFormChildren() As System.Collections.Generic.List(Of System.Windows.Forms.Form) _
        Implements IMainWindow.GetAllWindowsFormChildren
        Return GetTabContainer.GetAllWindowsFormChildren
    End Function


    Private Sub me_KeyUp(sender As Object, e As KeyEventArgs) _
        Handles Me.PreviewKeyUp

        WC_WPFCommands.GlobalKeyUpShortCutKeyEventHandler(sender, e)

    End Sub
    '------------------------------------------
    'WC_PELNOVELApplication events
    'NOTE: Please note that these methods must be declared as public even if their
    'scope is to be protected or private
    '------------------------------------------
    ''' <summary>
    ''' Populates the security object default value for the elements selected in the database
    ''' We need to transform these values into security permissions.
    ''' </summary>
    Public Sub UpdateMainMenuSecurity()
        'Once the user system id has been initialized and the securityElement
        'check whether there are security element defined for this user.
        'If there are elements defined, update the permision status for those elements
        'Note: To access security elements, it is necessary to get a user role id for the user
        'The user role id is usually obtained from a previous search, otherwise, the same query used
        'to populate the security elements must be done to obtain the user role id
        WC_ApplicationManager.ApplicationInstance.SecurityManager.PopulateUserSecurityElements(WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
    End Sub


    Private Sub me_Closing(sender As Object, e As CancelEventArgs) _
        Handles Me.Closing


        If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to close Desktop Connect?", "Closing notification") = MessageBoxResult.No Then
            e.Cancel = True
        ElseIf WC_WPFApplicationHelper.BackgroundProcess_IsRunningAndMustCompleteBeforeApplicationClose() Then
            WC_WPFDisplayMessage.DisplayWarningMessage("A background process is running.  Please wait for it to complete before closing the application.",
                                                       "Closing notification")
            e.Cancel = True
        End If

        'Delete the product license cache file from the disk when user is exiting the application.
        WC_WPFCommonDataManager.ProductLicenseManager.DeleteProductLicenseCache()

    End Sub


    Public Sub AddTab(ChildControl As UserControl,
                      Optional Title As String = "",
                      Optional ToolTip As String = "") Implements IMainWindow.AddTab

        WC_WPFApplicationHelper.AddWorkspaceTab(ChildControl, Title, ToolTip, False, True)

    End Sub

    Public Sub AddTab(frm As System.Windows.Forms.Form) Implements IMainWindow.AddTab
        WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
    End Sub

    ''' <summary>
    ''' Method responsible for removing a tab in the main window.
    ''' </summary>
    Public Sub RemoveTab() Implements IMainWindow.RemoveTab

        WC_WPFApplicationHelper.GetMainTabContainer().RemoveTab()

    End Sub

    Public Function GetWindowsFormChild(FormName As String) As System.Windows.Forms.Form Implements IMainWindow.GetWindowsFormChild
        Return WC_WPFApplicationHelper.GetMainTabContainer.GetWindowsFormChild(FormName)
    End Function

    Public Sub ShowStatusProgressBar() Implements IMainWindow.ShowStatusProgressBar
        WC_WPFApplicationHelper.ShowStatusProgressBar()
    End Sub

    Public Sub StopStatusProgressBar() Implements IMainWindow.StopStatusProgressBar
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub

    Public Shadows Function WPF_Commands() As WC_WPFCommands Implements IMainWindow.WPF_Commands
        Return New WC_WPFCommands()
    End Function

    Public Shadows Function WPF_ApplicationHelper() As WC_WPFApplicationHelper Implements IMainWindow.WPF_ApplicationHelper
        Return New WC_WPFApplicationHelper
    End Function

    Public Function GetCurrentWCSessionID() As Integer Implements IMainWindow.GetCurrentWCSessionID
        Return WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID
    End Function

    Public Shadows Function WPF_DisplayMessage() As WC_WPFDisplayMessage Implements IMainWindow.WPF_DisplayMessage
        Return New WC_WPFDisplayMessage
    End Function

    Public Function GetProductLicenseManager() As WC_ProductLicenseManager Implements IMainWindow.GetProductLicenseManager
        Return WC_WPFCommonDataManager.ProductLicenseManager
    End Function

End Class
