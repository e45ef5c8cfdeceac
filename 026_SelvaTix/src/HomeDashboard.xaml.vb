' Drives a home dashboard of tabs showing the current user's recent profiles, tasks, events, web
' content, invoices and saved data queries, plus counters for items awaiting attention. The
' LoadedInitally handler restores the stored default tab and shows, disables or hides the web
' content and tasks tabs by access level and license. On every Loaded event nine background
' workers each fetch one data set off the UI thread, and each hands it to a matching completed
' handler that binds a list or sets a counter. Link handlers read the bound item from the clicked
' link's DataContext and open the matching screen through WC_WPFCommands. The make-default
' checkboxes and the stored default tab index feed each other through SetSelectedTabCheckbox and
' UnsetSelectedTabCheckbox, and the saved-queries tab runs batch actions over the queries whose
' selection flag is set.
#Region " Imports "

Imports BelreNo
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports WelviNo
Imports System.Data.SqlClient
Imports ElsaRo
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports SyvaLio

#End Region

''' <summary>
''' Two load events are handled separately: LoadedInitally, from the base control, sets up the tabs,
''' while the WPF Loaded event starts the data refresh.
''' </summary>
Public Class HomeDashboard
    Inherits BeltaNo.WC_UserControl

#Region " Constructors"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Event Handlers "

#Region " Load "

    Private _isUsingNewProfileUpdateForm As Boolean? = Nothing

    ''' <summary>
    ''' Restores the stored default tab and decides whether the web content and tasks tabs can be
    ''' seen, before any data arrives from the workers started in Me_Loaded.
    ''' </summary>
    Public Sub Me_LoadedInitially(Sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally

        'Default to the default screen number.
        Dim defaultSelectedTabIndex As Integer = WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex
        ' A negative stored index leaves the tab selection unchanged and ticks no make-default
        ' checkbox.
        If defaultSelectedTabIndex >= 0 Then
            ' SelectedIndex must be set before SetSelectedTabCheckbox runs, because ticking a
            ' checkbox raises chkMakeDefault_Checked, which reads tbHomeDashboard.SelectedIndex;
            ' in the other order that handler would store whichever tab was selected before.
            ' Example: stored index 2 selects the tasks tab, the call finds the stored value
            ' already 2, so it saves nothing and only ticks chkMakeDefault_Tasks.
            tbHomeDashboard.SelectedIndex = defaultSelectedTabIndex
            SetSelectedTabCheckbox(defaultSelectedTabIndex)
        End If

        ' Both access checks are joined with And, so both lookups always run. Full access to both
        ' elements shows and enables the tab; read-only on both keeps it but disables it; any
        ' other mix, such as full access to content with read-only templates, collapses it.
        If WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Web_Content_Management, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess And WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Web_Template_Manager, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
            tabWebContent.IsEnabled = True
            tabWebContent.Visibility = Windows.Visibility.Visible
        ElseIf WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Web_Content_Management, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess And WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Web_Template_Manager, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess Then
            ' Visibility is left as it is here, so the tab stays in place and only becomes
            ' unclickable.
            tabWebContent.IsEnabled = False
        Else
            tabWebContent.Visibility = Windows.Visibility.Collapsed
        End If

        'Hide the tasks tab for wc_en
        If WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore() = True Then
            ' The tab is matched by Name against tabTasks rather than by position, and the loop
            ' stops at the first match. Collapsing keeps the tab in Items, so the indices 0 to 5
            ' used by the default-tab logic do not shift.
            For Each tbHomeDashboardItem As BeltaNo.WC_TabItem In tbHomeDashboard.Items

                If tbHomeDashboardItem.Name = tabTasks.Name Then
                    tbHomeDashboardItem.Visibility = Windows.Visibility.Collapsed
                    Exit For
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Each Loaded event builds nine fresh workers and starts them all, so every load refetches
    ''' every panel. The workers run at the same time and can finish in any order; each completed
    ''' handler writes only its own controls, so none of them waits on another.
    ''' </summary>
    Public Sub Me_Loaded(Sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        Dim bw1 As New WC_WPFBackgroundWorker
        Dim bw2 As New WC_WPFBackgroundWorker
        Dim bw3 As New WC_WPFBackgroundWorker
        Dim bw4 As New WC_WPFBackgroundWorker
        Dim bw5 As New WC_WPFBackgroundWorker
        Dim bw8 As New WC_WPFBackgroundWorker
        Dim bw9 As New WC_WPFBackgroundWorker
        Dim bw11 As New WC_WPFBackgroundWorker
        Dim bw12 As New WC_WPFBackgroundWorker

        ' Attach events
        AddHandler bw1.DoWork,
            AddressOf BW1_DoWork
        AddHandler bw1.RunWorkerCompleted,
            AddressOf BW1_Completed
        AddHandler bw2.DoWork,
            AddressOf BW2_DoWork
        AddHandler bw2.RunWorkerCompleted,
            AddressOf BW2_Completed
        AddHandler bw3.DoWork,
            AddressOf BW3_DoWork
        AddHandler bw3.RunWorkerCompleted,
            AddressOf BW3_Completed
        AddHandler bw4.DoWork,
            AddressOf BW4_DoWork
        AddHandler bw4.RunWorkerCompleted,
            AddressOf BW4_Completed
        AddHandler bw5.DoWork,
            AddressOf BW5_DoWork
        AddHandler bw5.RunWorkerCompleted,
            AddressOf BW5_Completed
        AddHandler bw8.DoWork,
            AddressOf BW8_DoWork
        AddHandler bw8.RunWorkerCompleted,
            AddressOf BW8_Completed
        AddHandler bw9.DoWork,
            AddressOf BW9_DoWork
        AddHandler bw9.RunWorkerCompleted,
            AddressOf BW9_Completed
        AddHandler bw11.DoWork,
            AddressOf BW11_DoWork
        AddHandler bw11.RunWorkerCompleted,
            AddressOf BW11_Completed
        AddHandler bw12.DoWork,
            AddressOf BW12_DoWork
        AddHandler bw12.RunWorkerCompleted,
            AddressOf BW12_Completed

        ' Handlers are attached above before any worker starts, so no DoWork or completion event
        ' can be raised without a handler.
        If Not bw1.IsBusy Then bw1.RunWorkerAsync()
        If Not bw2.IsBusy Then bw2.RunWorkerAsync()
        If Not bw3.IsBusy Then bw3.RunWorkerAsync()
        If Not bw4.IsBusy Then bw4.RunWorkerAsync()
        If Not bw5.IsBusy Then bw5.RunWorkerAsync()
        If Not bw8.IsBusy Then bw8.RunWorkerAsync()
        If Not bw9.IsBusy Then bw9.RunWorkerAsync()
        If Not bw11.IsBusy Then bw11.RunWorkerAsync()
        If Not bw12.IsBusy Then bw12.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread and touches no controls: it fetches the current user's recent
    ''' profile activity, passing the argument 30, and leaves the list in e.Result for
    ''' BW1_Completed.
    ''' </summary>
    Private Sub BW1_DoWork(sender As Object, e As DoWorkEventArgs)
        e.Result = WC_WPFCommonDataManager.WC_SessionManager.GetRecentProfileActivity(WC_ApplicationManager.ApplicationInstance.WC_UserNum, 30)
    End Sub

    ''' <summary>
    ''' Runs when BW1_DoWork ends and binds the profile carousel.
    ''' </summary>
    Private Sub BW1_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        ' When DoWork threw, reading e.Result would rethrow that exception, so the error is shown
        ' and the handler returns before touching the result; every completed handler below
        ' follows this pattern.
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        Dim belbenixUserActivities As List(Of WC_Profile) = CType(e.Result, List(Of WC_Profile))
        For Each wUserActivity In belbenixUserActivities
            ' ReportName is expected to be non-Nothing, since Trim is called on it directly; blank
            ' or whitespace-only names get placeholder text so each carousel item has a visible
            ' link.
            If wUserActivity.ReportName.Trim = "" Then
                wUserActivity.ReportName = "No Profile Name"
            End If
        Next

        'sort
        Dim ViewSource As New Data.CollectionViewSource()
        ' The sort lives on a CollectionViewSource view, not on the list: items are ordered
        ' descending by ObjectSortValue1, a name looked up at run time, so it must match a public
        ' property of WC_Profile.
        Dim Sort1 As New System.ComponentModel.SortDescription
        Sort1.Direction = ComponentModel.ListSortDirection.Descending
        Sort1.PropertyName = "ObjectSortValue1"
        ViewSource.SortDescriptions.Add(Sort1)
        ViewSource.Source = belbenixUserActivities
        ' Binding the view rather than the raw list lets the carousel show sorted items while the
        ' list keeps its own order.
        lstProfileHomeCarouselItemRecentProfiles.ItemsSource = ViewSource.View


    End Sub

    ''' <summary>
    ''' Fetches the current user's recent task activity with the argument 30 for BW2_Completed.
    ''' </summary>
    Private Sub BW2_DoWork(sender As Object, e As DoWorkEventArgs)
        e.Result = WC_WPFCommonDataManager.WC_SessionManager.GetRecentTaskActivity(WC_ApplicationManager.ApplicationInstance.WC_UserNum, 30)
    End Sub

    Private Sub BW2_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        Dim belbenixTaskActivities As List(Of WC_Task) = CType(e.Result, List(Of WC_Task))
        For Each wUserActivity In belbenixTaskActivities
            ' Tasks with a blank Descr get placeholder text, in the same way as the profile names
            ' above.
            If wUserActivity.Descr.Trim = "" Then
                wUserActivity.Descr = "No Description"
            End If
        Next

        'sort
        Dim ViewSource As New Data.CollectionViewSource()
        ' Same ordering as the profile carousel, descending by ObjectSortValue1, which must be a
        ' public property of WC_Task.
        Dim Sort1 As New System.ComponentModel.SortDescription
        Sort1.Direction = ComponentModel.ListSortDirection.Descending
        Sort1.PropertyName = "ObjectSortValue1"
        ViewSource.SortDescriptions.Add(Sort1)
        ViewSource.Source = belbenixTaskActivities
        lstTaskHomeCarouselItemRecentTasks.ItemsSource = ViewSource.View

    End Sub

    ''' <summary>
    ''' Picks which pending-change-request counter to query from the Profile UseNewForm
    ''' configuration setting; SettingValue is used directly as the If condition, so it must convert
    ''' to Boolean.
    ''' </summary>
    Private Sub BW3_DoWork(sender As Object, e As DoWorkEventArgs)
        If WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.Profile, "", "", WC_ConfigSetting.ProfileUpdateFormSettings.UseNewForm).SettingValue Then
            e.Result = WC_ProfileManager.GetNewProfilePendingChangeRequestsCount()
        Else
            e.Result = WC_ProfileManager.GetProfilePendingChangeRequestsCount()
        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the profile change request counter from the count BW3_DoWork returned.
    ''' </summary>
    Private Sub BW3_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        ' The result is boxed, so CInt converts it back. Only a positive count shows the number
        ' label, its background element and the link; zero hides all three so no empty counter
        ' appears. Example: 3 shows the label text 3 next to a visible link.
        Dim returnValue As Integer = CInt(e.Result)
        If returnValue > 0 Then
            Me.lblHSProfileChangeRequestsNumber.Content = returnValue.ToString()
            Me.lblHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Visible
            Me.geHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Visible
            Me.lnkHSProfileChangeRequests.Visibility = Windows.Visibility.Visible
        Else
            Me.lblHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Collapsed
            Me.geHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Collapsed
            Me.lnkHSProfileChangeRequests.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Fetches the pending event submission count for BW4_Completed.
    ''' </summary>
    Private Sub BW4_DoWork(sender As Object, e As DoWorkEventArgs)
        e.Result = WC_EventManager.GetPendingEventSubmissions()
    End Sub

    Private Sub BW4_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        ' Same show-or-hide rule as the change request counter: a count above 0 shows the label,
        ' background and link, and 0 collapses them.
        Dim returnValue As Integer = CInt(e.Result)
        If returnValue > 0 Then
            Me.lblHSPendingEventSubmissions.Content = returnValue.ToString()
            Me.lblHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
            Me.geHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
            Me.lnkHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
        Else
            ' The label text is still updated in this branch even though the label is collapsed.
            Me.lblHSPendingEventSubmissions.Content = returnValue.ToString()
            Me.lblHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
            Me.geHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
            Me.lnkHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Builds its own WC_EventManager instance and fetches upcoming events that are not community
    ''' events, for both the events carousel and the pending registrations summary.
    ''' </summary>
    Private Sub BW5_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim eventManager As New WC_EventManager
        e.Result = eventManager.GetUpcomingEventsThatAreNotCommunityEvents()
    End Sub

    Private Sub BW5_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        Dim belbenixEvents As List(Of WC_Event) = CType(e.Result, List(Of WC_Event))

        ' Events with a blank EventName get placeholder text before sorting, so untitled events
        ' sort under that text.
        For Each wEvent In belbenixEvents
            If wEvent.EventName.Trim = "" Then
                wEvent.EventName = "No Event Name"
            End If
        Next

        Dim AtLeastOneRegistrationPending As Boolean = False
        Dim pendingRegistrations As Integer = 0
        Dim numberOfEventsWithPendingRegistrations As Integer = 0
        AtLeastOneRegistrationPending = True
        ' Only events with pending registrations above 0 and Version 0 count toward the legacy
        ' summary; each such event adds one to the event count and its pending number to the
        ' total. Example: events with (3 pending, Version 0), (2, Version 1) and (4, Version 0)
        ' give 2 events and 7 registrations.
        For Each wEvent In belbenixEvents
            If wEvent.PendingRegistrations > 0 And wEvent.Version = 0 Then
                numberOfEventsWithPendingRegistrations = numberOfEventsWithPendingRegistrations + 1
                pendingRegistrations = pendingRegistrations + wEvent.PendingRegistrations
            End If
        Next
        If AtLeastOneRegistrationPending Then
            ' The wording follows the event count: 1 gives a link ending in "1 legacy event", and
            ' the example above gives one ending in "2 legacy events".
            If numberOfEventsWithPendingRegistrations = 1 Then
                Me.lnkHSPendingEventRegistrations.Content = "Pending event registration(s) for " & numberOfEventsWithPendingRegistrations.ToString() & " legacy event"

            Else
                Me.lnkHSPendingEventRegistrations.Content = "Pending event registration(s) for " & numberOfEventsWithPendingRegistrations.ToString() & " legacy events"
            End If

            ' The number beside the link is the summed registration total, not the event count.
            Me.lblHSPendingEventRegistrations.Content = pendingRegistrations.ToString()
            Me.geHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible
            Me.lblHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible

            Me.lnkHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible
        Else
            Me.geHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed
            Me.lblHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed

            Me.lnkHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed
        End If


        'sort
        Dim ViewSource As New Data.CollectionViewSource()
        ' Events are ordered by start date and time, earliest first, and events that start at the
        ' same moment fall back to alphabetical order by name.
        Dim Sort1, Sort2 As New System.ComponentModel.SortDescription
        Sort1.Direction = ComponentModel.ListSortDirection.Ascending
        Sort1.PropertyName = "EventStartSortDateTime"
        Sort2.Direction = ComponentModel.ListSortDirection.Ascending
        Sort2.PropertyName = "EventName"
        ViewSource.SortDescriptions.Add(Sort1)
        ViewSource.SortDescriptions.Add(Sort2)
        ViewSource.Source = belbenixEvents
        lstEventsHomeCarouselItemRecentEvents.ItemsSource = ViewSource.View

    End Sub

    ''' <summary>
    ''' Builds a WC_WebContentManager and fetches the current user's recent web content with the
    ''' argument 25.
    ''' </summary>
    Private Sub BW8_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim objWC As New WC_WebContentManager

        e.Result = objWC.GetRecentWebContentList(WC_ApplicationManager.ApplicationInstance.WC_UserNum, 25)
    End Sub

    Private Sub BW8_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        ' Blank titles are replaced before the sort is set up, so they take part in the title
        ' ordering under the placeholder text.
        Dim recentWebContents As List(Of WC_WebContent) = CType(e.Result, List(Of WC_WebContent))
        For Each rWebContent In recentWebContents
            If rWebContent.ContentTitle.Trim = "" Then
                rWebContent.ContentTitle = "No Content Title"
            End If
        Next

        'sort
        Dim ViewSource As New Data.CollectionViewSource()
        ' Descending by ObjectSortValue1 first; items that tie on it are then ordered
        ' alphabetically by ContentTitle.
        Dim Sort1, Sort2 As New System.ComponentModel.SortDescription
        Sort1.Direction = ComponentModel.ListSortDirection.Descending
        Sort1.PropertyName = "ObjectSortValue1"
        Sort2.Direction = ComponentModel.ListSortDirection.Ascending
        Sort2.PropertyName = "ContentTitle"

        ViewSource.SortDescriptions.Add(Sort1)
        ViewSource.SortDescriptions.Add(Sort2)
        ViewSource.Source = recentWebContents
        lstWebContentHomeCarouselItemRecentWebContent.ItemsSource = ViewSource.View


    End Sub


    ''' <summary>
    ''' Fetches the current user's recent invoices with the argument 25 as a DataTable rather than a
    ''' typed list.
    ''' </summary>
    Private Sub BW9_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim objRevenue As New WC_RevenueManager
        e.Result = objRevenue.GetRecentInvoices(WC_ApplicationManager.ApplicationInstance.WC_UserNum, 25)
    End Sub

    Private Sub BW9_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If
        ' No placeholder or sort step here: the table's rows are shown in the order the query
        ' returned them.
        Dim recentInvoices As DataTable = CType(e.Result, DataTable)
        ' DefaultView yields DataRowView items, which is why the invoice link handlers cast
        ' DataContext to DataRowView and read columns by name.
        lstRevenueHomeCarouselItemRecentRevenue.ItemsSource = recentInvoices.DefaultView


    End Sub

    ''' <summary>
    ''' Loads the current user's saved data queries through GetDataQuerysForUserNoXML and wraps them
    ''' in a WC_ObservableCollection for the saved queries grid.
    ''' </summary>
    Private Sub BW11_DoWork(sender As Object, e As DoWorkEventArgs)

        Dim _mySavedQueries As New WC_ObservableCollection(Of WC_DataQuery)

        Dim dqManager As New WC_DataQueryManager
        _mySavedQueries = New WC_ObservableCollection(Of WC_DataQuery)(dqManager.GetDataQuerysForUserNoXML(WC_ApplicationManager.ApplicationInstance.WC_UserNum))

        e.Result = _mySavedQueries

    End Sub

    Private Sub BW11_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
            Exit Sub
        End If

        ' The grid's ItemsSource must stay a WC_ObservableCollection of WC_DataQuery, because
        ' btnGoAction_Click casts it back to that type to find the ticked queries.
        Dim _mySavedQueries As WC_ObservableCollection(Of WC_DataQuery) = CType(e.Result, WC_ObservableCollection(Of WC_DataQuery))
        dgSavedQueries.ItemsSource = _mySavedQueries

    End Sub

    ''' <summary>
    ''' e.Result starts at 0 so that, when the student drop-date setting is off, BW12_Completed
    ''' receives zero and collapses the drop panel.
    ''' </summary>
    Private Sub BW12_DoWork(sender As Object, e As DoWorkEventArgs)

        e.Result = 0
        Try
            ' The count comes from WebAPIClient's membership API and is requested only when the
            ' Membership UseStudentDropDateLogic setting is on.
            If WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.Membership, "", "", WC_ConfigSetting.MembershipSettings.UseStudentDropDateLogic).SettingValue Then
                Dim client As New WebAPIClient()
                e.Result = client.Membership.CountMembersForDrop()
            End If
        Catch

        End Try
    End Sub

    Private Sub BW12_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' A count of 1 picks the singular link text and any higher count the plural; zero
            ' collapses the whole panel. Example: 4 shows the number 4 beside "Members eligible to
            ' be dropped".
            Dim numberOfMembersEligibleToBeDropped As Integer = CInt(e.Result)
            If numberOfMembersEligibleToBeDropped > 0 Then
                Me.lblDropableMembersNumber.Content = numberOfMembersEligibleToBeDropped.ToString
                Me.grdDropableMembers.Visibility = Windows.Visibility.Visible
                Me.lnkDropableMembers.Content = If(numberOfMembersEligibleToBeDropped = 1, "Member eligible to be dropped", "Members eligible to be dropped")
            Else
                Me.grdDropableMembers.Visibility = Windows.Visibility.Collapsed
            End If
        End If
    End Sub

#End Region

#Region " Relay Commands "

#Region " Recent Edits "

    ''' <summary>
    ''' Each link's DataContext is the item its list template was bound to, so the cast must match
    ''' the list the link sits in: WC_Profile here, and WC_Task, WC_WebContent, WC_Event,
    ''' WC_DataQuery or DataRowView in the handlers below.
    ''' </summary>
    Private Sub lnkRecentProfiles_Click(sender As Object, e As RoutedEventArgs)
        Dim belbenixProfile As WC_Profile
        belbenixProfile = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_Profile)
        WC_WPFCommands.Profile_ViewProfile(belbenixProfile.ProfileId)
    End Sub

    Private Sub lnkRecentTasks_Click(sender As Object, e As RoutedEventArgs)
        Dim objTask As WC_Task
        objTask = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_Task)
        WC_WPFCommands.Task_ViewTask(objTask.TaskId)
    End Sub

    ''' <summary>
    ''' Uses the same WC_Task item as the task link but opens the task's project, by ProjectID.
    ''' </summary>
    Private Sub lnkRecentTasksProject_Click(Sender As Object, e As RoutedEventArgs)
        Dim objTask As WC_Task
        objTask = CType(CType(Sender, BeltaNo.WC_LinkButton).DataContext, WC_Task)
        WC_WPFCommands.Project_ViewProject(objTask.ProjectID)
    End Sub

    ''' <summary>
    ''' A contact tied to a profile, with ProfileId above 0, opens that profile's contacts view; one
    ''' with ProfileId 0 or less opens the contact on its own, with ContactId passed through CInt.
    ''' </summary>
    Private Sub lnkRecentContacts_Click(sender As Object, e As RoutedEventArgs)
        Dim belbenixContact As WC_Contact
        belbenixContact = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_Contact)
        If belbenixContact.ProfileId > 0 Then
            WC_WPFCommands.Profile_ViewProfileContacts(belbenixContact.ProfileId)
        Else
            WC_WPFCommands.Contact_ViewContact(CInt(belbenixContact.ContactId))
        End If

    End Sub

    Private Sub lnkRecentWebContent_Click(sender As Object, e As RoutedEventArgs)
        Dim recentWebContent As WC_WebContent
        recentWebContent = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_WebContent)
        WC_WPFCommands.WebContent_ViewWebContent(recentWebContent.ContentID)
    End Sub

    ''' <summary>
    ''' Column names must match those in the DataTable from GetRecentInvoices; CInt converts the
    ''' boxed column value into the invoice number.
    ''' </summary>
    Private Sub lnkRecentInvoice_Click(sender As Object, e As RoutedEventArgs)
        Dim dr As DataRowView
        dr = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, DataRowView)
        WC_WPFCommands.Invoice_ViewInvoice(CInt(dr("Invoice_InvoiceNum")))
    End Sub

    ''' <summary>
    ''' Opens the invoice's profile from the Invoice_ProfileID column of the same row.
    ''' </summary>
    Private Sub lnkRecentInvoiceProfile_Click(sender As Object, e As RoutedEventArgs)
        Dim dr As DataRowView
        dr = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, DataRowView)
        WC_WPFCommands.Profile_ViewProfile(CInt(dr("Invoice_ProfileID")))
    End Sub

#End Region

#Region " Home Screen "

    Private Sub lnkHSProfileChangeRequests_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSProfileChangeRequests.Click
        WC_WPFCommands.Profile_ViewProfileChangeRequests_Unprocessed()
    End Sub

    Private Sub lnkDropableMembers_Click(sender As Object, e As RoutedEventArgs) Handles lnkDropableMembers.Click
        WC_WPFCommands.Profile_ViewBatchDropMembers()
    End Sub


    ''' <summary>
    ''' Link inside an event item: opens the sign-ups holding tank for that one event.
    ''' </summary>
    Private Sub lnkHSPendingEventRegistrationsListBox_Click(sender As Object, e As RoutedEventArgs)
        Dim objEvent As WC_Event
        objEvent = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_Event)
        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(objEvent.EventId)
    End Sub

    ''' <summary>
    ''' Walks the items shown in the events carousel, in their sorted order, and gathers every event
    ''' with pending registrations into one list so a single holding tank view opens for all of
    ''' them.
    ''' </summary>
    Private Sub lnkHSPendingEventRegistrations_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSPendingEventRegistrations.Click

        Dim eventIDs As New List(Of Integer)
        For Each wEvent As WC_Event In lstEventsHomeCarouselItemRecentEvents.Items
            If wEvent.PendingRegistrations > 0 Then
                eventIDs.Add(wEvent.EventId)
            End If
        Next
        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(eventIDs)


    End Sub

    Private Sub lnkHSPendingEventSubmissions_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSPendingEventSubmissions.Click
        WC_WPFCommands.Event_ViewPendingEventSubmissions()
    End Sub

    Private Sub lnkRecentEvents_Click(sender As Object, e As RoutedEventArgs)
        Dim objEvent As WC_Event
        objEvent = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_Event)
        WC_WPFCommands.Event_ViewEvent(objEvent.EventId)
    End Sub


#End Region

#End Region

#Region " Set Default Tab "

    ''' <summary>
    ''' Whichever box raised the event, the index stored is the tab selected at that moment.
    ''' </summary>
    Private Sub chkMakeDefault_Checked(sender As Object, e As RoutedEventArgs) Handles chkMakeDefault_Profile.Checked, chkMakeDefault_Events.Checked, chkMakeDefault_Tasks.Checked, chkMakeDefault_Revenue.Checked, chkMakeDefault_WebContent.Checked, chkMakeDefault_MySavedQueries.Checked
        Dim selectedTabIndex As Integer
        selectedTabIndex = tbHomeDashboard.SelectedIndex
        SetSelectedTabCheckbox(selectedTabIndex)
    End Sub

    ''' <summary>
    ''' Unticking hands over to UnsetSelectedTabCheckbox, which rebuilds the default from the boxes
    ''' still ticked.
    ''' </summary>
    Private Sub chkMakeDefault_Unchecked(sender As Object, e As RoutedEventArgs) Handles chkMakeDefault_Profile.Unchecked, chkMakeDefault_Events.Unchecked, chkMakeDefault_Tasks.Unchecked, chkMakeDefault_Revenue.Unchecked, chkMakeDefault_WebContent.Unchecked, chkMakeDefault_MySavedQueries.Unchecked
        Dim selectedTabIndex As Integer
        selectedTabIndex = tbHomeDashboard.SelectedIndex
        UnsetSelectedTabCheckbox(selectedTabIndex)
    End Sub

    ''' <summary>
    ''' The default comes from the box states alone, scanned in tab order so the last ticked box
    ''' wins; with none ticked it falls back to 0, and settings are saved on every call. Example:
    ''' unticking the events box while it is the only one ticked stores 0.
    ''' </summary>
    Private Sub UnsetSelectedTabCheckbox(SelectedTabIndex As Object)

        Dim tabChecked As Boolean = False

        If chkMakeDefault_Profile.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 0
            tabChecked = True
        End If
        If chkMakeDefault_Events.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 1
            tabChecked = True
        End If
        If chkMakeDefault_Tasks.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 2
            tabChecked = True
        End If
        If chkMakeDefault_Revenue.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 3
            tabChecked = True
        End If
        If chkMakeDefault_WebContent.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 4
            tabChecked = True
        End If
        If chkMakeDefault_MySavedQueries.IsChecked = True Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 5
            tabChecked = True
        End If
        If tabChecked = False Then WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 0

        WC_ApplicationManager.ApplicationInstance.SaveSettings()
    End Sub


    ''' <summary>
    ''' Saves the index and shows a confirmation only when it differs from the stored one, then
    ''' ticks the matching box and unticks the others. Each IsChecked change is guarded because a
    ''' change raises Checked or Unchecked, whose handlers call this method or
    ''' UnsetSelectedTabCheckbox again; only real changes re-enter, so the chain stops once the
    ''' boxes agree.
    ''' </summary>
    Private Sub SetSelectedTabCheckbox(SelectedTabIndex As Object)

        ' SelectedTabIndex is typed Object, so this comparison and the Select Case below are
        ' resolved at run time; the callers pass Integer values.
        If WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex <> SelectedTabIndex Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = CInt(SelectedTabIndex)
            WC_ApplicationManager.ApplicationInstance.SaveSettings()
            WC_WPFDisplayMessage.DisplayInformationMessage("Your default home screen has been saved.", Nothing)
        End If

        ' Any value outside 0 to 5 changes no boxes.
        Select Case SelectedTabIndex

            Case 0 '  Profile tab
                ' The target box is ticked before the others are unticked, so when each Unchecked
                ' event reruns UnsetSelectedTabCheckbox it finds this box ticked and saves this
                ' same index again.
                If chkMakeDefault_Profile.IsChecked = False Then chkMakeDefault_Profile.IsChecked = True
                If chkMakeDefault_Events.IsChecked = True Then chkMakeDefault_Events.IsChecked = False
                If chkMakeDefault_Revenue.IsChecked = True Then chkMakeDefault_Revenue.IsChecked = False
                If chkMakeDefault_Tasks.IsChecked = True Then chkMakeDefault_Tasks.IsChecked = False
                If chkMakeDefault_WebContent.IsChecked = True Then chkMakeDefault_WebContent.IsChecked = False
                If chkMakeDefault_MySavedQueries.IsChecked = True Then chkMakeDefault_MySavedQueries.IsChecked = False

            Case 1 '  Event tab
                If chkMakeDefault_Events.IsChecked = False Then chkMakeDefault_Events.IsChecked = True
                If chkMakeDefault_Profile.IsChecked = True Then chkMakeDefault_Profile.IsChecked = False
                If chkMakeDefault_Revenue.IsChecked = True Then chkMakeDefault_Revenue.IsChecked = False
                If chkMakeDefault_Tasks.IsChecked = True Then chkMakeDefault_Tasks.IsChecked = False
                If chkMakeDefault_WebContent.IsChecked = True Then chkMakeDefault_WebContent.IsChecked = False
                If chkMakeDefault_MySavedQueries.IsChecked = True Then chkMakeDefault_MySavedQueries.IsChecked = False

            Case 2 '  Task tab
                If chkMakeDefault_Tasks.IsChecked = False Then chkMakeDefault_Tasks.IsChecked = True
                If chkMakeDefault_Profile.IsChecked = True Then chkMakeDefault_Profile.IsChecked = False
                If chkMakeDefault_Events.IsChecked = True Then chkMakeDefault_Events.IsChecked = False
                If chkMakeDefault_Revenue.IsChecked = True Then chkMakeDefault_Revenue.IsChecked = False
                If chkMakeDefault_WebContent.IsChecked = True Then chkMakeDefault_WebContent.IsChecked = False
                If chkMakeDefault_MySavedQueries.IsChecked = True Then chkMakeDefault_MySavedQueries.IsChecked = False

            Case 3 '  Revenue tab
                If chkMakeDefault_Revenue.IsChecked = False Then chkMakeDefault_Revenue.IsChecked = True
                If chkMakeDefault_Profile.IsChecked = True Then chkMakeDefault_Profile.IsChecked = False
                If chkMakeDefault_Events.IsChecked = True Then chkMakeDefault_Events.IsChecked = False
                If chkMakeDefault_Tasks.IsChecked = True Then chkMakeDefault_Tasks.IsChecked = False
                If chkMakeDefault_WebContent.IsChecked = True Then chkMakeDefault_WebContent.IsChecked = False
                If chkMakeDefault_MySavedQueries.IsChecked = True Then chkMakeDefault_MySavedQueries.IsChecked = False

            Case 4 '  Web content tab
                If chkMakeDefault_WebContent.IsChecked = False Then chkMakeDefault_WebContent.IsChecked = True
                If chkMakeDefault_Profile.IsChecked = True Then chkMakeDefault_Profile.IsChecked = False
                If chkMakeDefault_Events.IsChecked = True Then chkMakeDefault_Events.IsChecked = False
                If chkMakeDefault_Revenue.IsChecked = True Then chkMakeDefault_Revenue.IsChecked = False
                If chkMakeDefault_Tasks.IsChecked = True Then chkMakeDefault_Tasks.IsChecked = False
                If chkMakeDefault_MySavedQueries.IsChecked = True Then chkMakeDefault_MySavedQueries.IsChecked = False

            Case 5 '  My saved queries tab
                If chkMakeDefault_MySavedQueries.IsChecked = False Then chkMakeDefault_MySavedQueries.IsChecked = True
                If chkMakeDefault_Profile.IsChecked = True Then chkMakeDefault_Profile.IsChecked = False
                If chkMakeDefault_Events.IsChecked = True Then chkMakeDefault_Events.IsChecked = False
                If chkMakeDefault_Revenue.IsChecked = True Then chkMakeDefault_Revenue.IsChecked = False
                If chkMakeDefault_Tasks.IsChecked = True Then chkMakeDefault_Tasks.IsChecked = False
                If chkMakeDefault_WebContent.IsChecked = True Then chkMakeDefault_WebContent.IsChecked = False

        End Select
    End Sub

#End Region

#Region " My Saved Queries "

    ''' <summary>
    ''' Runs the action picked in ddActionOptions on every saved query whose ObjectIsSelected flag
    ''' is set; index 0 runs nothing, and every path ends by clearing the flags and resetting the
    ''' dropdown to 0.
    ''' </summary>
    Private Sub btnGoAction_Click(sender As System.Object, e As RoutedEventArgs)

        Dim _mySavedQueries As WC_ObservableCollection(Of WC_DataQuery) = CType(dgSavedQueries.ItemsSource, WC_ObservableCollection(Of WC_DataQuery))

        Dim action As Integer = ddActionOptions.SelectedIndex
        Select Case action
            Case 1 'Edit in Query Wizard

                ' Opens a new query wizard tab and replays each ticked query into its view model
                ' through UseSavedQueryCommand; with several ticked, each is applied in turn on
                ' top of the one before.
                Dim ucdq As New ucDataQuery
                Dim dvm As New WC_DataQueryViewModel(-1, False)
                ' Tables are loaded only when the view model has none yet, since the table
                ' dropdown below is bound to that collection.
                If dvm.AvailableTableViewCollection.Count = 0 Then dvm.LoadTables()
                ucdq.DataContext = dvm
                WC_WPFApplicationHelper.AddWorkspaceTab(ucdq, "", "", False, True)


                ucdq.ddTableViews.ItemsSource = dvm.AvailableTableViewCollection.CollectionView
                ucdq.ddTableViews.DisplayMemberPath = "Name"
                ucdq.ddTableViews.SelectedValuePath = "Value"
                For Each qry In _mySavedQueries
                    If qry.ObjectIsSelected Then
                        dvm.UseSavedQueryCommand.Execute(qry)
                    End If
                Next
                ucdq.grdSort.Visibility = Windows.Visibility.Collapsed
                ucdq.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
                ucdq.grdFinish.Visibility = Windows.Visibility.Collapsed
                ucdq.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
                ucdq.grdFilters.Visibility = Windows.Visibility.Collapsed
                ' The highlighted wizard step depends on the table the replayed query left
                ' selected: index 0 highlights the choose-data-group step and shows only the data
                ' source grid, any other index highlights field selection and shows both grids;
                ' with nothing selected neither grid changes.
                If ucdq.ddTableViews.SelectedItem IsNot Nothing Then
                    If ucdq.ddTableViews.SelectedIndex = 0 Then
                        ucdq.lblChooseDataGroup.Background = Brushes.Yellow
                        ucdq.lblSelectFields.Background = Brushes.Transparent
                        ucdq.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                        ucdq.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    Else
                        ucdq.lblChooseDataGroup.Background = Brushes.Transparent
                        ucdq.lblSelectFields.Background = Brushes.Yellow
                        ucdq.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                        ucdq.grdSelectFields.Visibility = Windows.Visibility.Visible
                    End If
                End If

                ' The remaining step labels are cleared so only one step looks active.
                ucdq.lblSetFilters.Background = Brushes.Transparent
                ucdq.lblSetSortOrder.Background = Brushes.Transparent
                ucdq.lblPreview.Background = Brushes.Transparent
                ucdq.lblSaveExport.Background = Brushes.Transparent
                ucdq.stkPath.Visibility = Windows.Visibility.Visible

                WC_WPFDisplayMessage.DisplayInformationMessage("The original query parameters have been loaded.  Proceed through the steps, making changes as needed.  At the end, save your query with a new name.", Nothing)

            Case 2 'Export Definition (XML) 
                Dim dvm As New WC_DataQueryViewModel(0, False)

                ' Only the first ticked query is exported: the loop exits after one dialog whether
                ' the user saves or cancels.
                For Each qry In _mySavedQueries
                    If qry.ObjectIsSelected Then
                        ' PopulateXMLDefinition is called on the query before its XMLDefinition is
                        ' written to disk.
                        dvm.PopulateXMLDefinition(qry)
                        Dim saveFileDialog As New Microsoft.Win32.SaveFileDialog()
                        saveFileDialog.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
                        saveFileDialog.FilterIndex = 1
                        ' ShowDialog returns a nullable Boolean; Nothing and False both mean the
                        ' dialog was cancelled, so nothing is written.
                        Dim returnValue? As Boolean = saveFileDialog.ShowDialog()
                        If returnValue Is Nothing OrElse CBool(returnValue) = False Then
                            Exit For
                        Else
                            ' The append argument is False, so a file already at the chosen path
                            ' is overwritten.
                            My.Computer.FileSystem.WriteAllText(saveFileDialog.FileName, qry.XMLDefinition, False)
                            Exit For
                        End If
                    End If
                Next
            Case 3 ' Select in Profile Details
                Dim profileIds As New List(Of Integer)
                For Each qry In _mySavedQueries
                    If qry.ObjectIsSelected Then
                        Dim dvm As New WC_DataQueryViewModel(-1, False)
                        Dim newProfileIds As New List(Of Integer)
                        ' A query that throws is reported by name and skipped, leaving its ID list
                        ' empty, so the other ticked queries still contribute IDs.
                        Try
                            newProfileIds = dvm.GetProfileIdsFromQuery(qry)

                        Catch ex As Exception
                            WC_WPFDisplayMessage.DisplayInformationMessage($"{qry.Name}: {ex.Message}", Nothing)
                        End Try
                        If newProfileIds IsNot Nothing Then
                            profileIds.AddRange(newProfileIds)
                        End If
                    End If
                Next
                If profileIds.Any Then
                    ' Distinct drops IDs found by more than one query. Example: queries returning
                    ' 1, 2 and 2, 3 open the profile search with 1, 2 and 3.
                    WC_WPFCommands.Profile_FindAdvancedProfileIds(profileIds.Distinct.ToList())
                Else
                    WC_WPFDisplayMessage.DisplayInformationMessage("There are no profile IDs the in selected queires.", Nothing)
                End If

            Case 4 'Delete the checked queries
                Dim personalQueries As New List(Of WC_DataQuery)
                Dim systemQueries As New List(Of WC_DataQuery)

                Dim dqManager As New WC_DataQueryManager
                For Each dq In _mySavedQueries
                    If dq.ObjectIsSelected Then
                        ' Queries with UserNum above 0 belong to one user; any other UserNum marks
                        ' a query shared with several users, which gets its own, stronger warning.
                        If dq.UserNum > 0 Then
                            personalQueries.Add(dq)
                        Else
                            systemQueries.Add(dq)
                        End If
                    End If
                Next

                ' One confirmation covers the whole group, however many queries it holds; AndAlso
                ' skips the question when the group is empty.
                If personalQueries.Count > 0 AndAlso WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query?", Nothing) = Windows.MessageBoxResult.Yes Then
                    For Each dq In personalQueries
                        dqManager.Delete(dq, Nothing, Nothing)
                    Next
                End If


                If systemQueries.Count > 0 AndAlso WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query? It is saved to multiple users.", Nothing) = Windows.MessageBoxResult.Yes Then
                    For Each dq In systemQueries
                        dqManager.Delete(dq, Nothing, Nothing)
                    Next
                End If

                ' The grid is refilled from the database whether or not anything was deleted, with
                ' ItemsSource cleared first so the grid drops the old collection before the new
                ' one is bound.
                dgSavedQueries.ItemsSource = Nothing
                Dim _mySavedQueries2 As New WC_ObservableCollection(Of WC_DataQuery)
                _mySavedQueries2 = New WC_ObservableCollection(Of WC_DataQuery)(dqManager.GetDataQuerysForUser(WC_ApplicationManager.ApplicationInstance.WC_UserNum))

                dgSavedQueries.ItemsSource = _mySavedQueries2

        End Select

        ' Clearing the flags means the next action starts with nothing ticked.
        For Each qry In _mySavedQueries
            qry.ObjectIsSelected = False
        Next
        ddActionOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the clicked query into a fresh view model, runs its preview to fill PreviewDataTable,
    ''' writes that table as CSV to a fixed file name in the temp folder and opens it with its
    ''' associated program; each export overwrites the previous file.
    ''' </summary>
    Private Sub lnkExportData_Click(sender As Object, e As RoutedEventArgs)

        Dim belbenixViewModel As New WC_DataQueryViewModel(-1, False)
        Dim belbenixDataQuery As WC_DataQuery = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_DataQuery)
        belbenixViewModel.UseSavedQueryCommand.Execute(belbenixDataQuery)
        belbenixViewModel.PreviewDataCommand.Execute(belbenixViewModel.DataQuery)

        Dim csvHelper As New WC_CSV
        Dim filePath As String = Path.GetTempPath + "\wc_export.csv"

        ' The Using block closes and flushes the writer before Process.Start, so the program that
        ' opens the file sees the whole CSV.
        Using writer As New StreamWriter(filePath)
            writer.Write(csvHelper.CsvFromDatatable(belbenixViewModel.PreviewDataTable))
        End Using
        System.Diagnostics.Process.Start(filePath)
    End Sub

    ''' <summary>
    ''' Opens the clicked query in a new preview tab built from its ID with True as the second
    ''' argument; IsPreviewLoadedFromDashboard is set before the view model becomes the DataContext,
    ''' and any failure is shown as an error message rather than propagating.
    ''' </summary>
    Private Sub lnkQueryPreview_Click(sender As Object, e As RoutedEventArgs)

        Dim qryUC As New ucDataQuery
        Try
            qryUC.dgData.ItemsSource = Nothing

            Dim belbenixDataQuery As WC_DataQuery = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_DataQuery)
            Dim _dataQueryViewModel As New WC_DataQueryViewModel(belbenixDataQuery.ID, True)
            _dataQueryViewModel.IsPreviewLoadedFromDashboard = True
            qryUC.DataContext = _dataQueryViewModel
            WC_WPFApplicationHelper.AddWorkspaceTab(qryUC, "", "", False, True)
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the query in the same way as the preview link but without the dashboard flag and
    ''' without error handling, so an exception here reaches the caller.
    ''' </summary>
    Private Sub lnkEditQuery_Click(sender As Object, e As RoutedEventArgs)
        Dim qryUC As New ucDataQuery
        Dim belbenixDataQuery As WC_DataQuery = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_DataQuery)
        Dim _dataQueryViewModel As New WC_DataQueryViewModel(belbenixDataQuery.ID, True)
        qryUC.DataContext = _dataQueryViewModel
        WC_WPFApplicationHelper.AddWorkspaceTab(qryUC, "", "", False, True)

    End Sub


    ''' <summary>
    ''' Resolves the clicked query to profile IDs and opens the advanced profile search with them; a
    ''' failure or an empty result each shows a message and stops, and IDs are passed on as
    ''' returned, without removing duplicates.
    ''' </summary>
    Private Sub lnkOpenResultsInProfileSelector_Click(sender As Object, e As RoutedEventArgs)
        Dim belbenixDataQuery As WC_DataQuery = CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WC_DataQuery)
        Dim _tempViewModel As New WC_DataQueryViewModel(-1, False)
        Dim profileIds As New List(Of Integer)
        Try
            profileIds = _tempViewModel.GetProfileIdsFromQuery(belbenixDataQuery)

        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayInformationMessage(ex.Message, Nothing)
            Exit Sub
        End Try
        If Not profileIds.Any Then
            WC_WPFDisplayMessage.DisplayInformationMessage("There are no profile IDs.", Nothing)
            Exit Sub
        End If

        WC_WPFCommands.Profile_FindAdvancedProfileIds(profileIds)

    End Sub

#End Region


#End Region

End Class
