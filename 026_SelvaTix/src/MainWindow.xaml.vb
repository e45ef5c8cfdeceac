' Hosts the application's main WPF window: it exposes its tab container and navigation parts
' through IMainWindow, handles the custom title bar buttons, and guards closing with a
' confirmation prompt and a background-process check. A single non-repeating timer, started when
' the window loads, drives two jobs: an application update check and the rescheduling of the next
' check on the dispatcher. The notification display path shares state with the Closing handler
' through flags that decide whether the user is prompted and whether notifications may be shown.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Telerik.Windows.Controls.Navigation
Imports BelreNo
Imports BeltaNo
Imports TeltaTia.Notification
Imports ElsaRo
Imports WelviNo
Imports TeltaTia.Update
Imports SyvaLio

Public Class MainWindow
	Inherits WC_Window
	Implements IMainWindow

#Region "Class Variables"

#Region "BelbeNix Notifications"
	''' <summary>
	''' IDs of notifications already shown in this session; the list only grows, so a notification
	''' is shown at most once per run.
	''' </summary>
	Private _alreadySeenWcNotificationIds As New List(Of Integer)
	''' <summary>
	''' Created in MeLoaded with AutoReset off, so each firing must be restarted explicitly by
	''' HandleWcRemoteCheckTimerElapsed.
	''' </summary>
	Private _wcRemoteCheckTimer As System.Timers.Timer
	''' <summary>
	''' Set just before a notification asks the window to close, so me_Closing skips the Yes/No
	''' prompt for that close.
	''' </summary>
	Private _wcNotificationCloseTriggered As Boolean = False
	''' <summary>
	''' True only while me_Closing runs, so DisplayWCNotification does nothing while the
	''' confirmation prompt is open.
	''' </summary>
	Private _inWindowClosing As Boolean = False
#End Region

#Region "App Update"

	''' <summary>
	''' Shared by HandleWcUpdatesElapsed and its dispatcher callback, which fetch, download and then
	''' apply the update files.
	''' </summary>
	Private _updatePrep As WC_UpdatePrep = New WC_UpdatePrep
	''' <summary>
	''' Guard against overlapping update runs; it is cleared only after ProcessUpdate finishes on
	''' the dispatcher, or at once when nothing is pending.
	''' </summary>
	Private _updaterRunning As Boolean = False
#End Region

#End Region

#Region "Constructors"

	'''<summary>
	''' Constructor
	'''</summary>
	'''<remarks>
	''' This constructor is the only one available for this Type.
	'''</remarks>
	Public Sub New()
		InitializeComponent()
	End Sub

#End Region

#Region "Properties"

	''' <summary>
	''' Uses System.Drawing.Color, the GDI type, not the WPF brush and color types.
	''' </summary>
	Public Property FormBackgroundColor As Color = Color.White Implements IMainWindow.FormBackgroundColor

#End Region

#Region "Methods"

	Public Function GetTabContainer() As IMainTabContainer Implements IMainWindow.GetTabContainer
		Return Me.MainContainer.MainTabContainer
	End Function

	Public Function GetContainer() As IMainContainer Implements IMainWindow.GetContainer
		Return Me.MainContainer
	End Function

	Public Function GetLeftNavigation() As IMainLeftNavigation Implements IMainWindow.GetLeftNavigation
		Return Me.MainContainer.MainLeftNavigation
	End Function

	Public Function GetTopNavigation() As IMainTopNavigation Implements IMainWindow.GetTopNavigation
		Return Me.MainContainer.MainTopNavigation
	End Function

	''' <summary>
	''' Delegates to the tab container, which holds any Windows Forms forms hosted in tabs.
	''' </summary>
	Public Function GetAllWindowsFormChildren() As List(Of System.Windows.Forms.Form) Implements IMainWindow.GetAllWindowsFormChildren
		Return Me.GetTabContainer.GetAllWindowsFormChildren()
	End Function

#End Region

#Region "Events"

	Private Sub me_KeyUp(sender As Object, e As Input.KeyEventArgs) Handles Me.PreviewKeyUp
		Call WC_WPFCommands.GlobalKeyUpShortCutKeyEventHandler(sender, e)
	End Sub

	''' <summary>
	''' Order matters: the user prompt comes first, and the background-process check runs only if
	''' the user still wants to close, so the warning never follows a "No".
	''' </summary>
	Private Sub me_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

		_inWindowClosing = True
		Dim cancelClose As Boolean = False

		'If the BelbeNix Notification did not request this close (background processes dictate this is triggered not the user), then we need to verify.
		If Not _wcNotificationCloseTriggered Then

			If (WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to close Desktop Connect?", "Closing notification") = MessageBoxResult.No) Then
				cancelClose = True
			End If
		End If

		'Only check to see if an IsBusy Background Process exists if the Client is actually closing.
		If Not cancelClose Then

			If (WC_WPFApplicationHelper.BackgroundProcess_IsRunningAndMustCompleteBeforeApplicationClose()) Then
				WC_WPFDisplayMessage.DisplayWarningMessage("A background process is running.  Please wait for it to complete before closing the application.", "Closing notification")
				cancelClose = True
			End If
		End If

		e.Cancel = cancelClose

		_inWindowClosing = False

		' Runs on every Closing event, whether or not e.Cancel was set above.
		WC_WPFCommonDataManager.ProductLicenseManager.DeleteProductLicenseCache()

	End Sub

#Region "IMainWindow"

	Public Sub AddTab(ChildControl As UserControl, Optional ByVal Title As String = "", Optional ByVal ToolTip As String = "") Implements IMainWindow.AddTab
		Call WC_WPFApplicationHelper.AddWorkspaceTab(ChildControl, Title, ToolTip, False, True)
	End Sub

	Public Sub AddTab(frm As System.Windows.Forms.Form) Implements IMainWindow.AddTab
		Call WC_WPFApplicationHelper.AddWorkspaceTab(frm, False, "", "")
	End Sub

	Public Sub RemoveTab() Implements IMainWindow.RemoveTab
		Dim tabContainer As MainTabContainer = WC_WPFApplicationHelper.GetMainTabContainer()
		tabContainer.RemoveTab()
	End Sub

	Public Function GetWindowsFormChild(ByVal FormName As String) As System.Windows.Forms.Form Implements IMainWindow.GetWindowsFormChild
		Return WC_WPFApplicationHelper.GetMainTabContainer.GetWindowsFormChild(FormName)
	End Function

	Public Sub ShowStatusProgressBar() Implements IMainWindow.ShowStatusProgressBar
		WC_WPFApplicationHelper.ShowStatusProgressBar()
	End Sub

	Public Sub StopStatusProgressBar() Implements IMainWindow.StopStatusProgressBar
		WC_WPFApplicationHelper.StopStatusProgressBar()
	End Sub

#End Region

#Region "IUserSessionMainWindow"

	''' <summary>
	''' Each of these IUserSessionMainWindow accessors returns a new helper instance on every call.
	''' </summary>
	Public Function WPF_Commands() As WC_WPFCommands Implements IUserSessionMainWindow.WPF_Commands
		Return New WC_WPFCommands
	End Function

	Public Function WPF_ApplicationHelper() As WC_WPFApplicationHelper Implements IUserSessionMainWindow.WPF_ApplicationHelper
		Return New WC_WPFApplicationHelper
	End Function

	Public Function GetCurrentWCSessionID() As Integer Implements IUserSessionMainWindow.GetCurrentWCSessionID

		Return WC_WPFCommonDataManager.WC_SessionManager.ActiveSessionID

	End Function

	Public Function WPF_DisplayMessage() As WC_WPFDisplayMessage Implements IUserSessionMainWindow.WPF_DisplayMessage
		Return New WC_WPFDisplayMessage
	End Function

#End Region

#Region "IMainWindow_ViewModel"

	Public Function GetProductLicenseManager() As WC_ProductLicenseManager Implements IMainWindow_ViewModel.GetProductLicenseManager

		Return WC_WPFCommonDataManager.ProductLicenseManager

	End Function

#End Region

#Region "Titlebar Events"

	Private Sub PART_CLOSE_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
		e.Handled = True
		Me.Close()
	End Sub

	Private Sub PART_MINIMIZE_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
		e.Handled = True
		Me.WindowState = WindowState.Minimized
	End Sub

	''' <summary>
	''' Any state other than Normal (Maximized or Minimized) goes to Normal; only Normal goes to
	''' Maximized.
	''' </summary>
	Private Sub PART_MAXIMIZE_RESTORE_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
		e.Handled = True

		Dim WS As WindowState
		If Me.WindowState = WindowState.Normal Then
			WS = WindowState.Maximized
		Else
			WS = WindowState.Normal
		End If

		Me.WindowState = WS

	End Sub

	''' <summary>
	''' Dragging is allowed only in the Normal state, so a maximized window cannot be dragged out of
	''' place.
	''' </summary>
	Private Sub PART_TITLEBAR_MouseLeftButtonDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
		If e.LeftButton = MouseButtonState.Pressed And Me.WindowState = WindowState.Normal Then
			e.Handled = True
			Me.DragMove()
		End If
	End Sub

#End Region

#Region "General BelbeNix Code"

#Region "Presentation Events"

	''' <summary>
	''' The first check runs 5 seconds after load. Both handlers fire on a thread-pool thread
	''' because the timer has no synchronizing object.
	''' </summary>
	Private Sub MeLoaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
		_wcRemoteCheckTimer = New System.Timers.Timer(5000)
		_wcRemoteCheckTimer.AutoReset = False
		AddHandler _wcRemoteCheckTimer.Elapsed, AddressOf HandleWcUpdatesElapsed
		AddHandler _wcRemoteCheckTimer.Elapsed, AddressOf HandleWcRemoteCheckTimerElapsed
		_wcRemoteCheckTimer.Start()
	End Sub

#End Region

#Region "BelbeNix Notifications"
	''' <summary>
	''' Restarts the timer on the UI dispatcher. With AutoReset off, this is what keeps the checks
	''' repeating at roughly hourly intervals.
	''' </summary>
	Private Sub HandleWcRemoteCheckTimerElapsed()
		System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																'Reset the timer for the next check
																_wcRemoteCheckTimer.Interval = GetNextWcNotificationTimerInterval()
																_wcRemoteCheckTimer.Start()

															End Sub)
	End Sub
	<Obsolete("Notification service permenantly disabled")>
	Private Sub HandleWcNotificationsElapsed()
		Dim notifications As New List(Of WC_Notification)

		Try
			notifications = GetWcNotifications()
		Catch ex As Exception
			'Ignore error.  Internet connection could have dropped out.  We can try again in a bit.
		End Try

		If notifications Is Nothing Then
			notifications = New List(Of WC_Notification)
		End If

		'There is an outstanding notification that must be presented to the end user.
		If notifications.Any() Then

			System.Windows.Application.Current.Dispatcher.BeginInvoke(Sub()
																   Call DisplayWCNotification(notifications)
															   End Sub)

		Else
			'Reset the timer for the next check
			_wcRemoteCheckTimer.Interval = GetNextWcNotificationTimerInterval()
			_wcRemoteCheckTimer.Start()
		End If


	End Sub

	''' <summary>
	''' Runs on the timer thread and is skipped while a debugger is attached or an earlier run has
	''' not yet finished.
	''' </summary>
	Private Sub HandleWcUpdatesElapsed()

		If _updaterRunning OrElse Debugger.IsAttached Then
			Exit Sub
		End If
		_updaterRunning = True

		'Retrieve a list of the files that require downloading, and download them

		Dim fileInfos As New List(Of WC_EvratorApplicationFileDto)
		' Errors while listing or downloading are swallowed. Whatever list was obtained still
		' decides whether the dispatcher step below runs.
		Try

			fileInfos = _updatePrep.GetPendingUpdateFiles()

			_updatePrep.DownloadFiles(fileInfos)

		Catch ex As Exception
		End Try


		If fileInfos IsNot Nothing AndAlso fileInfos.Any() Then

			' The file list is passed as the delegate argument, and ProcessUpdate runs on the UI
			' thread.
			System.Windows.Application.Current.Dispatcher.BeginInvoke(New Action(Of List(Of WC_EvratorApplicationFileDto))(Sub(fileinfos2 As List(Of WC_EvratorApplicationFileDto))

																	Try
																		'Kick off the process of updating the needed files.
																		_updatePrep.ProcessUpdate(fileinfos2)

																	Catch ex As Exception
																		'Ignore error.  Internet connection could have dropped out.  We can try again in a bit.  
																	Finally
																		_updaterRunning = False
																	End Try

																End Sub), fileInfos)
		Else
			_updaterRunning = False
		End If

	End Sub


	''' <summary>
	''' Asks the web API for unread notifications for the running file version; a null reply becomes
	''' an empty list.
	''' </summary>
	Private Function GetWcNotifications() As List(Of WC_Notification)

		'Check to see if there is an outstanding notification
		Dim wcClient As New WebAPIClient


		Dim currentBelbeNixVersion As String = WC_WPFApplicationHelper.GetSelvaTixFileVersion()
		Dim notifications = wcClient.NotificationClient.GetUnreadNotifications(currentBelbeNixVersion)
		'Remove any notifications that are not to be displayed
		If notifications Is Nothing Then
			Return New List(Of WC_Notification)
		End If

		' Keeps only active notifications that have a non-blank message.
		notifications = notifications.Where(Function(n) Not n.Inactive AndAlso Not String.IsNullOrWhiteSpace(n.Message)).ToList()

		Return notifications

	End Function

	''' <summary>
	''' Aims at the next hour boundary, keeping the current seconds and milliseconds. At 10:20:00
	''' the target is 11:00:00, giving 40 minutes. At 10:50:20 the gap is 9 min 40 s, and since its
	''' Minutes part is under 15 an hour is added, giving about 69 min 40 s.
	''' </summary>
	Private Function GetNextWcNotificationTimerInterval() As Double

		Dim iOneHour As TimeSpan = TimeSpan.FromMinutes(60)
		Dim loTargetTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, DateTime.Now.Hour, 0, DateTime.Now.Second, DateTime.Now.Millisecond) + TimeSpan.FromHours(1)
		Dim loInterval As TimeSpan = loTargetTime - DateTime.Now

		If (loInterval.Minutes < 15) Then
			loInterval = loInterval.Add(New TimeSpan(1, 0, 0))
		End If

		Return loInterval.TotalMilliseconds
	End Function

	''' <summary>
	''' Displays each notification that has not been seen yet, and closes the application when a notification requests it.
	''' </summary>
	''' <param name="Notifications"></param>
	''' <remarks></remarks>
	Private Sub DisplayWCNotification(Notifications As List(Of WC_Notification))

		' Notifications are ignored entirely while the window is in its Closing handler.
		If Not _inWindowClosing AndAlso Notifications IsNot Nothing AndAlso Notifications.Any() Then

			Dim closeRequired As Boolean = False
			Dim lastWcNotificationInList As WC_Notification = Notifications.LastOrDefault()

			'Display Each Notification to the user
			For Each loNotification As WC_Notification In Notifications
				'Do not trigger the Close action more than once.
				If Not _alreadySeenWcNotificationIds.Contains(loNotification.NotificationId) Then

					' The "close" action is matched case-insensitively after trimming. Once
					' closeRequired is true it stays true for the rest of the list.
					If Not String.IsNullOrWhiteSpace(loNotification.Action) AndAlso loNotification.Action.ToLower().Trim() = "close" Then

						'The Close Action will only be triggered if no BackgroundProcess exists that must complete prior to the application closing.
						If Not WC_WPFApplicationHelper.BackgroundProcess_IsRunningAndMustCompleteBeforeApplicationClose() Then
							closeRequired = True
						End If

					End If

					Dim actionAdditionalMessage = ""

					' The auto-close notice is attached only to the last notification in the list,
					' and only if a close has been requested by then.
					If closeRequired AndAlso lastWcNotificationInList.NotificationId = loNotification.NotificationId Then
						actionAdditionalMessage = "BelbeNix Connect will now automatically close."
					End If

					Dim webBrowserExtendedStyles As String = "<style>body{font-family: sans-serif; font-size: 14px; line-height: 1.2} img {border: 0}</style>"
					Dim message As String = loNotification.Message
					' Plain-text messages are HTML-escaped before being shown in the browser
					' dialog, with "&" replaced first so later entities are not escaped twice. For
					' example, "a<b" becomes "a&lt;b", and each CRLF gains a "<br />".
					If Not loNotification.MessageInHtml Then
						'first replace Html special chars
						message = message.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;").Replace(vbCrLf, vbCrLf & "<br />")

					End If


					Call WC_WPFCommands.Dialogs_WebBrowserMessageOK("", webBrowserExtendedStyles & message, "Notification", 0, 0, actionAdditionalMessage, Me)

					' The ID is recorded after the dialog call, so a notification is marked as
					' seen only once it has been shown.
					_alreadySeenWcNotificationIds.Add(loNotification.NotificationId)
				End If
			Next

			'Now that the list has been displayed to the end user, close the DesktopConnect app if necessary.
			If (closeRequired) Then

				' Setting this flag first makes me_Closing skip the user prompt, but its
				' background-process check still applies.
				_wcNotificationCloseTriggered = True
				Me.Close()
			End If
		End If

	End Sub

#End Region


#End Region

#End Region

End Class

#Region "Class"

''' <summary>
''' A plain property bag with a parameterless constructor, holding a report name, contact details
''' and address fields.
''' </summary>
Public Class WC_DesignData_ProfileQuickSearch

	Public Sub New()
	End Sub

	Public Property ReportName As String

	Public Property Email As String

	Public Property WorkPhone As String

	Public Property HomePhone As String

	Public Property Website As String

	Public Property AddressDisplay As String
	Public Property AddressDisplaySingleLine As String

	Public Property Address1 As String

	Public Property Address2 As String

	Public Property City As String

	Public Property State As String

	Public Property Zip As String

End Class

''' <summary>
''' Adds no members; it exists only as a named List of WC_DesignData_ProfileQuickSearch.
''' </summary>
Public Class WC_DesignData_ProfileQuickSearch_Collection
	Inherits List(Of WC_DesignData_ProfileQuickSearch)
End Class

#End Region
