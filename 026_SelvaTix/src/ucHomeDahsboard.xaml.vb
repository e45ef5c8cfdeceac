' Drives a home dashboard control. On first load it restores the saved default tab and shows or
' hides the web content and tasks tabs by security access levels and license flags. On each Loaded
' event it starts eight background workers, each fetching one data set off the UI thread. Each
' worker's DoWork only stores e.Result; its completed handler reports e.Error or binds the result,
' after patching blank names and sorting through a CollectionViewSource. Link handlers forward
' clicked ids to shared WC_WPFCommands actions, and the saved-query handlers build ucDataQuery
' tabs around a WC_DataQueryViewModel. The default-tab checkboxes share
' Home_Dashboard_Default_SelectedTabIndex with the application settings, and their Checked and
' Unchecked handlers re-enter one another when one box clears the others.
Imports BelreNo
Imports WelviNo
Imports Belbenix_Server
Imports BeltaNo
Imports ElsaRo
Imports WC_Core = BelreNo

Imports System.Threading
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

''' <summary>
''' Tab indices used throughout follow the order Profiles 0, Events 1, Tasks 2, Revenue 3, Web
''' Content 4, My Saved Queries 5, as both UnsetSelectedTabCheckbox and the Select Case in
''' SetSelectedTabCheckbox assume. Collapsing a tab keeps it in the tab control's Items, so hiding
''' the tasks tab does not shift these numbers.
''' </summary>
Public Class ucHomeDahsboard
    Inherits WC_UserControl

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One-time setup driven by the base class's LoadedInitally event; the data loading lives in
    ''' Me_Loaded, which runs on every Loaded event.
    ''' </summary>
    Public Sub Me_LoadedInitially(Sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        'set default tab
        Dim intSelectedHomeDashboardDefaultIndex As Integer = WC_Core.WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex
        If intSelectedHomeDashboardDefaultIndex >= 0 Then
            ' The tab must be selected before the checkbox is set. Checking a box raises
            ' chkMakeDefault_Checked, which reads tbHomeDashboard.SelectedIndex, and with another
            ' tab still selected it would overwrite and save a different default.
            tbHomeDashboard.SelectedIndex = intSelectedHomeDashboardDefaultIndex
            ' The stored and passed index are equal here, so SetSelectedTabCheckbox only ticks the
            ' matching box; it neither saves nor shows the confirmation message at startup.
            SetSelectedTabCheckbox(intSelectedHomeDashboardDefaultIndex)
        End If

        'set webcontent visibility
        If WC_Core.WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_Core.WC_SecurityElement.WC_SecurityElementName.Web_Content_Management, WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_Core.WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess And WC_Core.WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_Core.WC_SecurityElement.WC_SecurityElementName.Web_Template_Manager, WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_Core.WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
            tabWebContent.IsEnabled = True
            tabWebContent.Visibility = Windows.Visibility.Visible
        ElseIf WC_Core.WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_Core.WC_SecurityElement.WC_SecurityElementName.Web_Content_Management, WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_Core.WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess And WC_Core.WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(WC_Core.WC_SecurityElement.WC_SecurityElementName.Web_Template_Manager, WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID) = WC_Core.WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess Then
            ' Only IsEnabled changes in this branch, so the tab stays visible but cannot be used.
            tabWebContent.IsEnabled = False
        Else
            tabWebContent.Visibility = Windows.Visibility.Collapsed
        End If

        ' A license with the core flag hides the tasks tab.
        If WC_WPFCommonDataManager.ProductLicenseManager.HasSyvaTixCore = True Then
            ' The loop variable is typed WC_TabItem, so every item in the tab control must be of
            ' that type or the For Each cast throws.
            For Each tabSelection As WC_TabItem In tbHomeDashboard.Items


                ' Matching by Name finds the tasks tab, and the loop stops at the first match.
                If tabSelection.Name = tabTasks.Name Then
                    tabSelection.Visibility = Windows.Visibility.Collapsed
                    Exit For
                End If
            Next
        End If

        ' Without the projects license, the tab header and the section label drop the project
        ' wording and read just Tasks.
        If WC_WPFCommonDataManager.ProductLicenseManager.HasProjects() = False Then
            tpTasksHeader.Content = "Tasks"
            lblTasksAndProjects.Content = "Tasks"
        End If

    End Sub

    ''' <summary>
    ''' Handles every Loaded event, and WPF raises Loaded each time the control re-enters the visual
    ''' tree, so the dashboard data is fetched again each time the user returns to it, not just
    ''' once.
    ''' </summary>
    Public Sub Me_Loaded(Sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        'perform all of the initial filling of data

        'fill a series of background workers
        Dim BW1 As New WC_WPFBackgroundWorker, BW2 As New WC_WPFBackgroundWorker, BW3 As New WC_WPFBackgroundWorker, BW4 As New WC_WPFBackgroundWorker, BW5 As New WC_WPFBackgroundWorker
        Dim BW8 As New WC_WPFBackgroundWorker(), BW9 As New WC_WPFBackgroundWorker()
        Dim BW11 As New WC_WPFBackgroundWorker()

        ' DoWork handlers run off the UI thread and only fill e.Result. All control updates sit in
        ' the completed handlers, which touch WPF controls and so depend on completion being
        ' raised back on the UI thread.
        AddHandler BW1.DoWork, AddressOf BW1_DoWork
        AddHandler BW1.RunWorkerCompleted, AddressOf BW1_Completed

        AddHandler BW2.DoWork, AddressOf BW2_DoWork
        AddHandler BW2.RunWorkerCompleted, AddressOf BW2_Completed

        AddHandler BW3.DoWork, AddressOf BW3_DoWork
        AddHandler BW3.RunWorkerCompleted, AddressOf BW3_Completed

        AddHandler BW4.DoWork, AddressOf BW4_DoWork
        AddHandler BW4.RunWorkerCompleted, AddressOf BW4_Completed

        AddHandler BW5.DoWork, AddressOf BW5_DoWork
        AddHandler BW5.RunWorkerCompleted, AddressOf BW5_Completed


        AddHandler BW8.DoWork, AddressOf BW8_DoWork
        AddHandler BW8.RunWorkerCompleted, AddressOf BW8_Completed

        AddHandler BW9.DoWork, AddressOf BW9_DoWork
        AddHandler BW9.RunWorkerCompleted, AddressOf BW9_Completed

        AddHandler BW11.DoWork, AddressOf BW11_DoWork
        AddHandler BW11.RunWorkerCompleted, AddressOf BW11_Completed

        ' Each worker was created a few lines above, so IsBusy is False and each one starts here.
        ' The order of starts does not decide the order in which the panels fill.
        If BW1.IsBusy <> True Then
            BW1.RunWorkerAsync()
        End If

        If BW2.IsBusy <> True Then
            BW2.RunWorkerAsync()
        End If

        If BW3.IsBusy <> True Then
            BW3.RunWorkerAsync()
        End If

        If BW4.IsBusy <> True Then
            BW4.RunWorkerAsync()
        End If

        If BW5.IsBusy <> True Then
            BW5.RunWorkerAsync()
        End If



        If BW8.IsBusy <> True Then
            BW8.RunWorkerAsync()
        End If

        If BW9.IsBusy <> True Then
            BW9.RunWorkerAsync()
        End If

        If BW11.IsBusy <> True Then
            BW11.RunWorkerAsync()
        End If

    End Sub

#Region "Background Workers"

#Region "Home Screen - Profiles"

    ''' <summary>
    ''' Gets RecentProfileActivity
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Runs on a worker thread and touches no controls; the returned list of WC_Profile becomes
        ' e.Result for BW1_Completed. The current user's number is read from the shared
        ' application instance.
        e.Result = WC_WPFCommonDataManager.WC_SessionManager.GetRecentProfileActivity(WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum, 30)
    End Sub

    Private Sub BW1_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Error must be checked first, because reading e.Result after the worker threw raises an
        ' exception instead of returning a value.
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' The cast assumes DoWork returned a List(Of WC_Profile); any other type throws here.
            Dim lstResultsList = CType(e.Result, List(Of WC_Profile))

            ' Trim means whitespace-only names count as blank too, so "   " is replaced with the
            ' placeholder. The objects are changed in place, and the bound view shows the new
            ' text.
            For Each objCurrentProfile As WC_Profile In lstResultsList
                If objCurrentProfile.ReportName.Trim = "" Then
                    objCurrentProfile.ReportName = "No Profile Name"
                End If
            Next

            ' A CollectionViewSource sorts the view, not the list, so the list itself keeps its
            ' fetched order. Descending on ObjectSortValue1 puts the highest value first.
            Dim CV As New CollectionViewSource()
            Dim sort1 As New SortDescription()
            sort1.Direction = System.ComponentModel.ListSortDirection.Descending
            sort1.PropertyName = "ObjectSortValue1"
            CV.SortDescriptions.Add(sort1)

            CV.Source = lstResultsList
            ' The carousel is bound to the sorted view, not to the raw list, so it displays items
            ' in the view's order.
            lstProfileHomeCarouselItemRecentProfiles.ItemsSource = CV.View

        End If
    End Sub

#End Region

#Region "Home Screen - Tasks"

    ''' <summary>
    ''' Gets recent task activity
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BW2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Same pattern as BW1: a fetch on the worker thread whose list of WC_Task is handed to
        ' BW2_Completed through e.Result.
        e.Result = WC_WPFCommonDataManager.WC_SessionManager.GetRecentTaskActivity(WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum, 30)
    End Sub

    Private Sub BW2_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' The cast assumes a List(Of WC_Task); any other result type throws here.
            Dim lstResultTasks = CType(e.Result, List(Of WC_Task))

            'replace tasks with null description with "No Description"
            For Each objTask In lstResultTasks
                ' Blank or whitespace-only descriptions get a placeholder so every carousel entry
                ' has visible text.
                If objTask.Descr.Trim() = "" Then
                    objTask.Descr = "No Description"
                End If
            Next

            ' Same single-key sort as the profiles panel: highest ObjectSortValue1 first.
            Dim CV As New CollectionViewSource()
            Dim sort1 As New SortDescription()
            sort1.Direction = System.ComponentModel.ListSortDirection.Descending
            sort1.PropertyName = "ObjectSortValue1"
            CV.SortDescriptions.Add(sort1)

            CV.Source = lstResultTasks
            lstTaskHomeCarouselItemRecentTasks.ItemsSource = CV.View
        End If
    End Sub

#End Region

#Region "Home Screen - Membership"

    ''' <summary>
    ''' Gets a count  of profile changes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BW3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Calls a shared method on WC_ProfileManager without creating an instance and returns a
        ' single count.
        e.Result = WC_Core.WC_ProfileManager.GetProfilePendingChangeRequestsCount()
    End Sub

    Private Sub BW3_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' e.Result is an Object that is converted implicitly to Integer, which Visual Basic
            ' only allows with Option Strict off; a value that cannot convert throws here.
            Dim intProfileChangeCount As Integer = e.Result

            ' For example, 3 pending changes set the badge text to "3" and show the label, its ge
            ' element and the link together. A count of 0 collapses all three, so no empty badge
            ' or dead link remains.
            If intProfileChangeCount > 0 Then
                lblHSProfileChangeRequestsNumber.Content = intProfileChangeCount.ToString
                lblHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Visible
                geHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Visible
                lnkHSProfileChangeRequests.Visibility = Windows.Visibility.Visible
            Else
                lblHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Collapsed
                geHSProfileChangeRequestsNumber.Visibility = Windows.Visibility.Collapsed
                lnkHSProfileChangeRequests.Visibility = Windows.Visibility.Collapsed
            End If

        End If
    End Sub

#End Region

#Region "Home Screen - Events"
    Private Sub BW4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Returns a count of pending event submissions rather than a list, which BW4_Completed
        ' converts to Integer.
        e.Result = WC_Core.WC_EventManager.GetPendingEventSubmissions
    End Sub

    Private Sub BW4_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else

            Dim intResult As Integer = e.Result

            ' Same badge rule as BW3: a positive count shows the label, ge element and link, and
            ' anything else collapses them.
            If intResult > 0 Then
                lblHSPendingEventSubmissions.Content = intResult.ToString

                lblHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
                geHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
                lnkHSPendingEventSubmissions.Visibility = Windows.Visibility.Visible
            Else
                ' The text is updated in this branch as well, but the label is collapsed right
                ' after, so the number stays hidden.
                lblHSPendingEventSubmissions.Content = intResult.ToString

                lblHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
                geHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
                lnkHSPendingEventSubmissions.Visibility = Windows.Visibility.Collapsed
            End If
        End If
    End Sub

    Private Sub BW5_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Unlike BW4's shared call, this one uses an instance of WC_EventManager to get upcoming
        ' events that are not community events.
        Dim objEventManager As New WC_EventManager
        e.Result = objEventManager.GetUpcomingEventsThatAreNotCommunityEvents
    End Sub

    ''' <summary>
    ''' completed method for BW5 - populate the last few fields for events
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BW5_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' The cast assumes a List(Of WC_Event); the same list feeds both the
            ' pending-registration badge and the carousel.
            Dim lstResultsList = CType(e.Result, List(Of WC_Event))

            ' Blank or whitespace-only event names get a placeholder before any counting or
            ' sorting, so the EventName sort below also sees the placeholder text.
            For Each objCurrentEvent In lstResultsList
                If objCurrentEvent.EventName.Trim = "" Then
                    objCurrentEvent.EventName = "No Event Name"
                End If
            Next

            'go through original list a second time to see if any of the events have pending registrations
            Dim blnPendRegistrations As Boolean = False
            ' intReg totals pending registrations and intEventCount counts the events that
            ' contribute to it; both start at zero.
            Dim intReg As Integer = 0
            Dim intEventCount As Integer = 0
            blnPendRegistrations = True

            ' Only events that have pending registrations and a Version of 0 (the link text calls
            ' these legacy) are counted. For example, events with 2 pending at Version 0, 3
            ' pending at Version 0 and 4 pending at Version 1 give intEventCount 2 and intReg 5,
            ' so the badge reads 5 and the link reads "for 2 legacy events".
            For Each objEvent As WC_Event In lstResultsList
                If objEvent.PendingRegistrations > 0 And objEvent.Version = 0 Then
                    intEventCount += 1
                    intReg += objEvent.PendingRegistrations
                End If
            Next

            If blnPendRegistrations = True Then
                ' Exactly one counted event takes the singular wording; any other count takes the
                ' plural.
                If intEventCount = 1 Then
                    lnkHSPendingEventRegistrations.Content = "Pending event registration(s) for " & intEventCount.ToString & " legacy event"
                Else
                    lnkHSPendingEventRegistrations.Content = "Pending event registration(s) for " & intEventCount.ToString & " legacy events"
                End If

                ' The badge shows the total number of registrations, while the link text carries
                ' the number of events.
                lblHSPendingEventRegistrations.Content = intReg.ToString
                geHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible
                lblHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible
                lnkHSPendingEventRegistrations.Visibility = Windows.Visibility.Visible
            Else
                geHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed
                lblHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed
                lnkHSPendingEventRegistrations.Visibility = Windows.Visibility.Collapsed
            End If

            ' Sort descriptions apply in the order they are added, so EventDate is the primary key
            ' and EventName only breaks ties between events on the same date. Both are ascending,
            ' so the earliest date comes first.
            Dim CV As New CollectionViewSource()
            Dim sort1 As New SortDescription()
            Dim sort2 As New SortDescription()
            sort2.Direction = System.ComponentModel.ListSortDirection.Ascending
            sort2.PropertyName = "EventDate"
            sort1.Direction = System.ComponentModel.ListSortDirection.Ascending
            sort1.PropertyName = "EventName"
            CV.SortDescriptions.Add(sort2)
            CV.SortDescriptions.Add(sort1)
            CV.Source = lstResultsList
            lstEventsHomeCarouselItemRecentEvents.ItemsSource = CV.View

        End If
    End Sub


#End Region

#Region "Home Screen - Web Content"

    Private Sub BW8_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Instance call for the current user's recent web content, returned as a List(Of
        ' WC_WebContent).
        Dim objWebContentManager As New WC_WebContentManager
        e.Result = objWebContentManager.GetRecentWebContentList(WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum, 25)
    End Sub

    Private Sub BW8_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim lstWebContent = CType(e.Result, List(Of WC_WebContent))

            For Each objWebContent As WC_WebContent In lstWebContent
                ' Blank or whitespace-only titles get a placeholder, which then also takes part in
                ' the title tie-break below.
                If objWebContent.ContentTitle.Trim = "" Then
                    objWebContent.ContentTitle = "No Content Title"
                End If
            Next

            ' Two keys added in order: highest ObjectSortValue1 first, then ContentTitle A to Z
            ' among items with equal sort values.
            Dim CV As New CollectionViewSource()
            Dim sort1 As New SortDescription()
            Dim sort2 As New SortDescription()
            sort1.Direction = System.ComponentModel.ListSortDirection.Descending
            sort1.PropertyName = "ObjectSortValue1"
            sort2.Direction = System.ComponentModel.ListSortDirection.Ascending
            sort2.PropertyName = "ContentTitle"
            CV.SortDescriptions.Add(sort1)
            CV.SortDescriptions.Add(sort2)
            CV.Source = lstWebContent
            lstWebContentHomeCarouselItemRecentWebContent.ItemsSource = CV.View

        End If
    End Sub

#End Region

#Region "Home Screen - Revenue"

    Private Sub BW9_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim objRevenueManager As New WC_RevenueManager
        ' Returns a DataTable rather than a typed list. Its rows must carry the Invoice_InvoiceNum
        ' and Invoice_ProfileID columns that lnkRecentInvoice_Click and
        ' lnkRecentInvoiceProfile_Click read.
        e.Result = objRevenueManager.GetRecentInvoices(WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum, 25)
    End Sub

    Private Sub BW9_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' The implicit conversion throws if the worker returned anything other than a
            ' DataTable. Binding DefaultView makes each carousel row a DataRowView, which the
            ' invoice click handlers cast to.
            Dim objResultDT As DataTable = e.Result
            lstRevenueHomeCarouselItemRecentRevenue.ItemsSource = objResultDT.DefaultView
        End If
    End Sub

#End Region

#Region "My Saved Queries"

    ''' <summary>
    ''' Load saved queries
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BW11_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)

        Dim objDataQueryList As New WC_ObservableCollection(Of WC_DataQuery)
        Dim objDataQueryManager As New WC_DataQueryManager
        ' The current user's saved queries are copied into a WC_ObservableCollection.
        ' btnGoAction_Click later reads this collection back from the grid by that exact type and
        ' uses each item's ObjectIsSelected flag.
        objDataQueryList = New WC_ObservableCollection(Of WC_DataQuery)(objDataQueryManager.GetDataQuerysForUserNoXML(WC_Core.WC_ApplicationManager.ApplicationInstance.WC_UserNum))
        e.Result = objDataQueryList
    End Sub

    Private Sub BW11_Completed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Dim objDataQueryList = CType(e.Result, WC_ObservableCollection(Of WC_DataQuery))
            ' btnGoAction_Click casts dgSavedQueries.ItemsSource back to
            ' WC_ObservableCollection(Of WC_DataQuery), so the bound object must keep this type.
            dgSavedQueries.ItemsSource = objDataQueryList
        End If
    End Sub

#End Region

#End Region


#Region "Screen Functions"


#Region "LookUp"

#Region "Members"

    ''' <summary>
    ''' The link handlers below take no state from the dashboard; each forwards to one shared
    ''' WC_WPFCommands action.
    ''' </summary>
    Private Sub lnkLookUpMember_Click(sender As Object, e As RoutedEventArgs) Handles lnkLookUpMember.Click
        WC_WPFCommands.Profile_FindMembers()
    End Sub


#End Region

#Region "Organizations"

    Private Sub lnkLookUpOrg_Click(sender As Object, e As RoutedEventArgs) Handles lnkLookUpOrg.Click
        WC_WPFCommands.Profile_FindCompanies()
    End Sub

    Private Sub lnkAddaNewProspect_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewProspect.Click
        WC_WPFCommands.Profile_NewProspectOrganizationWizard()
    End Sub

#End Region

#Region "Individuals"

    Private Sub lnkLookUpInd_Click(sender As Object, e As RoutedEventArgs) Handles lnkLookUpInd.Click
        WC_WPFCommands.Profile_FindIndividuals()
    End Sub

#End Region

#End Region

#Region "Membership"

    ''' <summary>
    ''' This link is only visible when BW3_Completed found a positive count of change requests.
    ''' </summary>
    Private Sub lnkHSProfileChangeRequests_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSProfileChangeRequests.Click
        WC_WPFCommands.Profile_ViewProfileChangeRequests_Unprocessed()
    End Sub

#End Region

#Region "Events"

    Private Sub lnkNewEvent_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewEvent.Click
        WC_WPFCommands.Event_NewEvent()
    End Sub

    Private Sub lnkFindEvent_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindEvent.Click
        WC_WPFCommands.Event_FindEvents()
    End Sub


    ''' <summary>
    ''' Has no Handles clause, so it is wired from an item template. The button's DataContext is the
    ''' WC_Event of its row, and the cast fails if the template is bound to another item type.
    ''' </summary>
    Private Sub lnkHSPendingEventRegistrationsListBox_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(CType(CType(sender, WC_LinkButton).DataContext, WC_Event).EventId) 'View the pending event registrations for this event

    End Sub

    ''' <summary>
    ''' Walks the event carousel's Items, which follow the sorted view from BW5_Completed, and
    ''' gathers the ids of all events with pending registrations, whatever their Version. The whole
    ''' list goes to the list overload of the same command. If BW5 has not filled the carousel yet,
    ''' the list is empty.
    ''' </summary>
    Private Sub lnkHSPendingEventRegistrations_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSPendingEventRegistrations.Click
        Dim lstEventIDs As New List(Of Integer)
        For Each objEvent As WC_Event In lstEventsHomeCarouselItemRecentEvents.Items
            If objEvent.PendingRegistrations > 0 Then
                lstEventIDs.Add(objEvent.EventId)
            End If
        Next

        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(lstEventIDs) 'will send all of the event sign ups for all of the events that have pending event sign ups
    End Sub

    Private Sub lnkHSPendingEventSubmissions_Click(sender As Object, e As RoutedEventArgs) Handles lnkHSPendingEventSubmissions.Click
        WC_WPFCommands.Event_ViewPendingEventSubmissions()
    End Sub

#End Region

#Region "Recent Activity"

    ''' <summary>
    ''' Like the other handlers without Handles below, this is wired from an item template. It reads
    ''' the bound row's id through the link's DataContext, so the cast must match the item type of
    ''' the list that template shows.
    ''' </summary>
    Private Sub lnkRecentProfiles_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)
    End Sub

    Private Sub lnkRecentTasks_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Task_ViewTask(CType(CType(sender, WC_LinkButton).DataContext, WC_Task).TaskId)
    End Sub

    Private Sub lnkRecentTasksProject_Click(Sender As Object, e As RoutedEventArgs)
        ' Reads ProjectID from the same WC_Task row that lnkRecentTasks_Click uses, so one task
        ' row can open either its task or its project.
        WC_WPFCommands.Project_ViewProject(CType(CType(Sender, WC_LinkButton).DataContext, WC_Task).ProjectID)
    End Sub

    Private Sub lnkRecentContacts_Click(sender As Object, e As RoutedEventArgs)
        ' A contact tied to a profile (ProfileId above 0) opens that profile's contacts view.
        ' Otherwise the contact itself opens, with ContactId narrowed by CInt.
        Dim objContact As WC_Contact = CType(CType(sender, WC_LinkButton).DataContext, WC_Contact)
        If objContact.ProfileId > 0 Then
            WC_WPFCommands.Profile_ViewProfileContacts(objContact.ProfileId)
        Else
            WC_WPFCommands.Contact_ViewContact(CInt(objContact.ContactId))
        End If
    End Sub

    Private Sub lnkRecentWebContent_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.WebContent_ViewWebContent(CType(CType(sender, WC_LinkButton).DataContext, WC_WebContent).ContentID)
    End Sub

    Private Sub lnkRecentInvoice_Click(sender As Object, e As RoutedEventArgs)
        ' The row arrives as a DataRowView from BW9's DefaultView. CInt converts the column value,
        ' and a DBNull in that column throws.
        WC_WPFCommands.Invoice_ViewInvoice(CInt(CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("Invoice_InvoiceNum")))
    End Sub

    Private Sub lnkRecentInvoiceProfile_Click(sender As Object, e As RoutedEventArgs)
        ' Same DataRowView source as the invoice link, reading the profile id column from the same
        ' row.
        WC_WPFCommands.Profile_ViewProfile(CInt(CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("Invoice_ProfileID")))
    End Sub

    Private Sub lnkRecentEvents_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Event_ViewEvent(CType(CType(sender, WC_LinkButton).DataContext, WC_Event).EventId)
    End Sub

    Private Sub lnkPendingRegistration_Click(Sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Event_ViewEvent_EventSignUpsHoldingTank(CType(CType(Sender, WC_LinkButton).DataContext, WC_Event).EventId)
    End Sub

#End Region

#Region "Revenues"

    Private Sub lnkNewInvoice_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewInvoice.Click
        WC_WPFCommands.Invoice_NewInvoice()
    End Sub

    Private Sub lnkFindInvoice_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindInvoice.Click
        WC_WPFCommands.Invoice_FindInvoices()
    End Sub

    Private Sub lnkApplyPayment_Click(sender As Object, e As RoutedEventArgs) Handles lnkApplyPayment.Click
        WC_WPFCommands.Payment_NewPayment()
    End Sub

    ''' <summary>
    ''' Wired to lnkAddaNewCompany by its Handles clause; it runs Profile_NewMember.
    ''' </summary>
    Private Sub lnkNewMember_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewCompany.Click
        WC_WPFCommands.Profile_NewMember()
    End Sub

    Private Sub lnkNewRegistration_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewRegistration.Click
        WC_WPFCommands.Event_NewRegistration()
    End Sub

#End Region

#Region "Web Content"

    Private Sub lnkNewWebContent_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContent.Click
        WC_WPFCommands.WebContent_NewWebContent()
    End Sub

    Private Sub lnkFindWebContent_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindWebContent.Click
        WC_WPFCommands.WebContent_FindWebContent()
    End Sub

    Private Sub lnkFindWebInput_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindWebInput.Click
        WC_WPFCommands.WebInput_FindWebInputRecords()
    End Sub

    Private Sub lnkPostTransactions_Click(sender As Object, e As RoutedEventArgs) Handles lnkPostTransactions.Click
        WC_WPFCommands.Transaction_PostTransactions()
    End Sub


    Private Sub lnkPrintNameBadges_Click(sender As Object, e As RoutedEventArgs) Handles lnkPrintNameBadges.Click
        WC_WPFCommands.Event_PrintNameBadges()
    End Sub


    Private Sub lnkViewAttendanceReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewAttendanceReport.Click
        WC_WPFCommands.Event_ViewAttendeesReport()
    End Sub

    Private Sub lnkViewTemplateManager_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewTemplateManager.Click
        ' Goes to the template manager, one of the two security elements that decide in
        ' Me_LoadedInitially whether the web content tab is shown.
        WC_WPFCommands.WebContent_ViewTemplateManager_VersionSpecific()
    End Sub

#End Region

#Region "Tasks"

    Private Sub lnkNewTask_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewTask.Click
        WC_WPFCommands.Task_NewTask(0)
    End Sub


    Private Sub lnkEditTask_Click(Sender As Object, e As RoutedEventArgs) Handles lnkEditTask.Click
        ' The edit link opens the task search rather than a specific task, since it has no row to
        ' read an id from.
        WC_WPFCommands.Task_FindTask()
    End Sub

#End Region

#Region "Projects"

    Private Sub lnkNewProject_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewProject.Click
        WC_WPFCommands.Project_NewProject()
    End Sub

    Private Sub lnkEditProject_Click(sender As Object, e As RoutedEventArgs) Handles lnkEditProject.Click
        ' As with tasks, the edit link leads to a project search.
        WC_WPFCommands.Project_FindProject()
    End Sub

    Private Sub lnkViewProjectTemplates_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectTemplates.Click
        WC_WPFCommands.Project_ViewProjectTemplates()
    End Sub

    Private Sub lnkViewProjectSummary_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectSummary.Click
        WC_WPFCommands.Project_ViewProjectSummary()
    End Sub

#End Region

#Region "Set the User Preference for what panel to go to when first going to the Home Screen"

    ''' <summary>
    ''' Any of the six checkboxes saves the currently selected tab index, not the index of the box
    ''' that was clicked.
    ''' </summary>
    Private Sub chkMakeDefault_Checked(sender As Object, e As RoutedEventArgs) Handles chkMakeDefault_Profile.Checked, chkMakeDefault_Events.Checked, chkMakeDefault_Tasks.Checked, chkMakeDefault_Revenue.Checked, chkMakeDefault_WebContent.Checked, chkMakeDefault_MySavedQueries.Checked
        Dim intSelectedTab As Integer = tbHomeDashboard.SelectedIndex
        SetSelectedTabCheckbox(intSelectedTab)
    End Sub
    ''' <summary>
    ''' Unchecking a box does not store a fixed value; UnsetSelectedTabCheckbox works out the
    ''' default again from whichever boxes are still checked.
    ''' </summary>
    Private Sub chkMakeDefault_Unchecked(sender As Object, e As RoutedEventArgs) Handles chkMakeDefault_Profile.Unchecked, chkMakeDefault_Events.Unchecked, chkMakeDefault_Tasks.Unchecked, chkMakeDefault_Revenue.Unchecked, chkMakeDefault_WebContent.Unchecked, chkMakeDefault_MySavedQueries.Unchecked
        Dim intSelectedTab As Integer = tbHomeDashboard.SelectedIndex
        UnsetSelectedTabCheckbox(intSelectedTab)
    End Sub


    ''' <summary>
    ''' The checks run in tab order and each one overwrites the last, so the highest checked index
    ''' wins: with Events and Web Content both checked, the default becomes 4. With none checked it
    ''' falls back to 0, the Profiles tab. Settings are saved on every call, even when the stored
    ''' value is unchanged.
    ''' </summary>
    Private Sub UnsetSelectedTabCheckbox(SelectedTabIndex As Object)
        'make sure that all toggle buttons are off
        Dim blnOneToggles As Boolean = False

        If chkMakeDefault_Profile.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 0
            blnOneToggles = True
        End If

        If chkMakeDefault_Events.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 1
            blnOneToggles = True
        End If

        If chkMakeDefault_Tasks.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 2
            blnOneToggles = True
        End If

        If chkMakeDefault_Revenue.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 3
            blnOneToggles = True
        End If

        If chkMakeDefault_WebContent.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 4
            blnOneToggles = True
        End If

        If chkMakeDefault_MySavedQueries.IsChecked Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 5
            blnOneToggles = True
        End If


        If blnOneToggles = False Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = 0 'set the first tab as the default
        End If

        WC_ApplicationManager.ApplicationInstance.SaveSettings()

    End Sub

    ''' <summary>
    ''' The stored default is compared with the passed index through late binding on the Object
    ''' parameter. Only a difference stores, saves and shows the confirmation, so repeat calls with
    ''' the same index stay silent. The Select Case then checks the box for that index and clears
    ''' the other five. Clearing a box raises Unchecked, which runs UnsetSelectedTabCheckbox, finds
    ''' the newly checked box and saves the same index again. An index outside 0 to 5 updates the
    ''' stored default but touches no checkbox.
    ''' </summary>
    Private Sub SetSelectedTabCheckbox(SelectedTabIndex As Object)

        If WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex <> SelectedTabIndex Then
            WC_ApplicationManager.ApplicationInstance.Home_Dashboard_Default_SelectedTabIndex = CType(SelectedTabIndex, Integer)
            WC_ApplicationManager.ApplicationInstance.SaveSettings()
            WC_WPFDisplayMessage.DisplayInformationMessage("Your default home screen has been saved.", Nothing)
        End If

        Select Case SelectedTabIndex
            'make sure that the toggle buttons are set correctly
            Case 0 'Profiles
                ' Each box is only written when its state differs, so boxes that are already right
                ' raise no extra Checked or Unchecked events and cause no extra saves.
                If chkMakeDefault_Profile.IsChecked <> True Then
                    chkMakeDefault_Profile.IsChecked = True
                End If

                If chkMakeDefault_Events.IsChecked = True Then
                    chkMakeDefault_Events.IsChecked = False
                End If

                If chkMakeDefault_Revenue.IsChecked = True Then
                    chkMakeDefault_Revenue.IsChecked = False
                End If

                If chkMakeDefault_Tasks.IsChecked = True Then
                    chkMakeDefault_Tasks.IsChecked = False
                End If

                If chkMakeDefault_WebContent.IsChecked = True Then
                    chkMakeDefault_WebContent.IsChecked = False
                End If

                If chkMakeDefault_MySavedQueries.IsChecked = True Then
                    chkMakeDefault_MySavedQueries.IsChecked = False
                End If


            Case 1 'Events
                ' Same pattern for Events: check its own box and clear the five others, each
                ' written only if it is in the wrong state.
                If chkMakeDefault_Events.IsChecked <> True Then
                    chkMakeDefault_Events.IsChecked = True
                End If

                If chkMakeDefault_Profile.IsChecked = True Then
                    chkMakeDefault_Profile.IsChecked = False
                End If

                If chkMakeDefault_Revenue.IsChecked = True Then
                    chkMakeDefault_Revenue.IsChecked = False
                End If

                If chkMakeDefault_Tasks.IsChecked = True Then
                    chkMakeDefault_Tasks.IsChecked = False
                End If

                If chkMakeDefault_WebContent.IsChecked = True Then
                    chkMakeDefault_WebContent.IsChecked = False
                End If

                If chkMakeDefault_MySavedQueries.IsChecked = True Then
                    chkMakeDefault_MySavedQueries.IsChecked = False
                End If


            Case 2 'Tasks
                ' Same pattern for Tasks: tick its box and clear the other five.
                If chkMakeDefault_Tasks.IsChecked <> True Then
                    chkMakeDefault_Tasks.IsChecked = True
                End If

                If chkMakeDefault_Profile.IsChecked = True Then
                    chkMakeDefault_Profile.IsChecked = False
                End If

                If chkMakeDefault_Events.IsChecked = True Then
                    chkMakeDefault_Events.IsChecked = False
                End If

                If chkMakeDefault_Revenue.IsChecked = True Then
                    chkMakeDefault_Revenue.IsChecked = False
                End If

                If chkMakeDefault_WebContent.IsChecked = True Then
                    chkMakeDefault_WebContent.IsChecked = False
                End If

                If chkMakeDefault_MySavedQueries.IsChecked = True Then
                    chkMakeDefault_MySavedQueries.IsChecked = False
                End If

            Case 3 'Revenue
                ' Same pattern for Revenue: tick its box and clear the other five.
                If chkMakeDefault_Revenue.IsChecked <> True Then
                    chkMakeDefault_Revenue.IsChecked = True
                End If

                If chkMakeDefault_Profile.IsChecked = True Then
                    chkMakeDefault_Profile.IsChecked = False
                End If

                If chkMakeDefault_Events.IsChecked = True Then
                    chkMakeDefault_Events.IsChecked = False
                End If

                If chkMakeDefault_Tasks.IsChecked = True Then
                    chkMakeDefault_Tasks.IsChecked = False
                End If

                If chkMakeDefault_WebContent.IsChecked = True Then
                    chkMakeDefault_WebContent.IsChecked = False
                End If

                If chkMakeDefault_MySavedQueries.IsChecked = True Then
                    chkMakeDefault_MySavedQueries.IsChecked = False
                End If

            Case 4 'Web Content
                ' Same pattern for Web Content: tick its box and clear the other five.
                If chkMakeDefault_WebContent.IsChecked <> True Then
                    chkMakeDefault_WebContent.IsChecked = True
                End If

                If chkMakeDefault_Profile.IsChecked = True Then
                    chkMakeDefault_Profile.IsChecked = False
                End If

                If chkMakeDefault_Events.IsChecked = True Then
                    chkMakeDefault_Events.IsChecked = False
                End If

                If chkMakeDefault_Revenue.IsChecked = True Then
                    chkMakeDefault_Revenue.IsChecked = False
                End If

                If chkMakeDefault_Tasks.IsChecked = True Then
                    chkMakeDefault_Tasks.IsChecked = False
                End If

                If chkMakeDefault_MySavedQueries.IsChecked = True Then
                    chkMakeDefault_MySavedQueries.IsChecked = False
                End If

            Case 5 'My Saved Queries
                ' Same pattern for My Saved Queries: tick its box and clear the other five.
                If chkMakeDefault_MySavedQueries.IsChecked <> True Then
                    chkMakeDefault_MySavedQueries.IsChecked = True
                End If

                If chkMakeDefault_Profile.IsChecked = True Then
                    chkMakeDefault_Profile.IsChecked = False
                End If

                If chkMakeDefault_Events.IsChecked = True Then
                    chkMakeDefault_Events.IsChecked = False
                End If

                If chkMakeDefault_Revenue.IsChecked = True Then
                    chkMakeDefault_Revenue.IsChecked = False
                End If

                If chkMakeDefault_Tasks.IsChecked = True Then
                    chkMakeDefault_Tasks.IsChecked = False
                End If

                If chkMakeDefault_WebContent.IsChecked = True Then
                    chkMakeDefault_WebContent.IsChecked = False
                End If


        End Select
    End Sub

#End Region

#Region "Revenue"

    ''' <summary>
    ''' These links also forward straight to shared commands: this one for invoices, the next two
    ''' for web content images and documents, and the last for the adjustment wizard.
    ''' </summary>
    Private Sub lnkAutoGenerateInvoices_Click(sender As Object, e As RoutedEventArgs) Handles lnkAutoGenerateInvoices.Click
        WC_WPFCommands.Invoice_AutoGenerateInvoices()
    End Sub

    Private Sub lnkNewWebContentImage_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContentImage.Click
        WC_WPFCommands.WebContent_NewWebContentImage()
    End Sub

    Private Sub lnkNewWebContentDocument_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContentDocument.Click
        WC_WPFCommands.WebContent_NewWebContentDocument()
    End Sub

    Private Sub lnkAdjustmentWizard_Click(Sender As Object, e As RoutedEventArgs) Handles lnkAdjustmentWizard.Click
        WC_WPFCommands.Adjustments_AdjustmentWizard()
    End Sub

#End Region

#Region "My Saved Queries"

    ''' <summary>
    ''' Opens a new query wizard tab positioned at its first step. Tables are loaded only when the
    ''' view model does not already hold any table views.
    ''' </summary>
    Private Sub lnkNewQuery_Click(sender As Object, e As RoutedEventArgs)
        Dim objucDataQuery As New ucDataQuery
        Dim objViewModel As New WC_DataQueryViewModel(-1, False)

        If objViewModel.AvailableTableViewCollection.Count = 0 Then
            objViewModel.LoadTables()
        End If
        ' The view model becomes the control's DataContext before the tab is added, so the
        ' control's bindings resolve against it.
        objucDataQuery.DataContext = objViewModel

        WC_WPFApplicationHelper.AddWorkspaceTab(objucDataQuery, "", "", False, True)

        'fill controls
        objucDataQuery.ddTableViews.ItemsSource = objViewModel.AvailableTableViewCollection.CollectionView
        objucDataQuery.ddTableViews.DisplayMemberPath = "Name"
        objucDataQuery.ddTableViews.SelectedValuePath = "Value"
        objucDataQuery.ddTableViews.IsEnabled = True

        ' NewCommand runs after the drop-down has been bound, so any selection it makes can land
        ' on the bound items.
        objViewModel.NewCommand.Execute(Nothing)

        ' Every later step of the wizard is hidden. The labels inside stkPath act as a step path,
        ' and a yellow background marks the current step.
        objucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed

        ' The current step depends on the drop-down. Index 0 highlights choosing a data group and
        ' hides field selection; any other selection highlights field selection and shows both
        ' grids. With nothing selected, neither grid's visibility is changed here.
        If objucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
            If objucDataQuery.ddTableViews.SelectedIndex = 0 Then
                objucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                objucDataQuery.lblSelectFields.Background = Brushes.Transparent
                objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                objucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                objucDataQuery.lblSelectFields.Background = Brushes.Yellow
                objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible
            End If

        End If

        ' The remaining step labels are reset to transparent, so only one step on the path carries
        ' the yellow highlight.
        objucDataQuery.lblSetFilters.Background = Brushes.Transparent
        objucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
        objucDataQuery.lblPreview.Background = Brushes.Transparent
        objucDataQuery.lblSaveExport.Background = Brushes.Transparent

        objucDataQuery.stkPath.Visibility = Windows.Visibility.Visible

    End Sub

    ''' <summary>
    ''' Builds the same wizard tab as a new query, but fills it from a query file that the user
    ''' picks.
    ''' </summary>
    Private Sub lnkImportQuery_Click(sender As Object, e As RoutedEventArgs)
        Dim objucDataQuery As New ucDataQuery
        Dim objViewModel As New WC_DataQueryViewModel(0, False)

        If objViewModel.AvailableTableViewCollection.Count = 0 Then
            objViewModel.LoadTables()
        End If

        objucDataQuery.DataContext = objViewModel

        WC_WPFApplicationHelper.AddWorkspaceTab(objucDataQuery, "", "", False, True)

        'Ask the user what file they would like to open
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"

        ' ShowDialog returns a nullable Boolean; only an explicit True passes the test below, so a
        ' cancelled dialog skips all of the loading steps.
        Dim result? As Boolean = ofd.ShowDialog()

        If result = True Then

            'setup table picklist
            objucDataQuery.ddTableViews.ItemsSource = objViewModel.AvailableTableViewCollection.CollectionView
            objucDataQuery.ddTableViews.DisplayMemberPath = "Name"
            objucDataQuery.ddTableViews.SelectedValuePath = "Value"

            Dim strFilePath As String = ofd.FileName
            ' LoadQueryCommand receives the file path, not the file's contents.
            objViewModel.LoadQueryCommand.Execute(strFilePath)

            ' UpdateLayout forces the filter grid to generate its row containers now; otherwise
            ' ContainerFromIndex(0) would return Nothing until the next layout pass.
            objucDataQuery.dgFilters.UpdateLayout()

            'if AND filter, set first item logical join box to invisible (cannot join to group to nothing)
            Dim FirstFilterLine As DependencyObject = objucDataQuery.dgFilters.ItemContainerGenerator.ContainerFromIndex(0)
            If FirstFilterLine IsNot Nothing Then

                Dim ddAndOrBox As WC_ComboBox = WC_WPFVisualTreeHelper.FindChild(Of WC_ComboBox)(FirstFilterLine, "ddFilterAndOrJoin")

                If ddAndOrBox IsNot Nothing Then
                    ddAndOrBox.Visibility = Windows.Visibility.Collapsed
                End If
            End If

            ' This branch sets up the same first-step layout as a new query, but only after the
            ' file has been loaded, so the drop-down state reflects the imported query.
            objucDataQuery.ddTableViews.IsEnabled = True
            objucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed


            objucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed

            If objucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
                If objucDataQuery.ddTableViews.SelectedIndex = 0 Then
                    objucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                    objucDataQuery.lblSelectFields.Background = Brushes.Transparent
                    objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                    objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                Else
                    objucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                    objucDataQuery.lblSelectFields.Background = Brushes.Yellow
                    objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible
                End If

            End If

            objucDataQuery.lblSetFilters.Background = Brushes.Transparent
            objucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
            objucDataQuery.lblPreview.Background = Brushes.Transparent
            objucDataQuery.lblSaveExport.Background = Brushes.Transparent

            objucDataQuery.stkPath.Visibility = Windows.Visibility.Visible
        End If

    End Sub

    ''' <summary>
    ''' Runs the action chosen in ddActionOptions against every query whose ObjectIsSelected flag is
    ''' set in the grid. Index 0 matches no case, so it only clears the flags and resets the
    ''' drop-down.
    ''' </summary>
    Private Sub btnGoAction_Click(sender As Object, e As RoutedEventArgs)
        Dim objDataQueries As WC_ObservableCollection(Of WC_DataQuery) = dgSavedQueries.ItemsSource
        Dim intActionToTake As Integer = ddActionOptions.SelectedIndex

        Select Case intActionToTake
            Case 1 'Edit the Selected Query
                Dim objucDataQuery As New ucDataQuery
                Dim objViewModel As New WC_DataQueryViewModel(-1, False)

                If objViewModel.AvailableTableViewCollection.Count = 0 Then
                    objViewModel.LoadTables()
                End If

                objucDataQuery.DataContext = objViewModel

                WC_WPFApplicationHelper.AddWorkspaceTab(objucDataQuery, "", "", False, True)

                objucDataQuery.ddTableViews.ItemsSource = objViewModel.AvailableTableViewCollection.CollectionView
                objucDataQuery.ddTableViews.DisplayMemberPath = "Name"
                objucDataQuery.ddTableViews.SelectedValuePath = "Value"

                ' UseSavedQueryCommand runs once for each selected query, in grid order. With
                ' nothing selected, the new tab holds the query produced by the view model's
                ' constructor.
                For Each objCurrentDataQuery As WC_DataQuery In objDataQueries
                    If objCurrentDataQuery.ObjectIsSelected = True Then
                        objViewModel.UseSavedQueryCommand.Execute(objCurrentDataQuery)
                    End If
                Next

                objucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed

                If objucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
                    If objucDataQuery.ddTableViews.SelectedIndex = 0 Then
                        objucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                        objucDataQuery.lblSelectFields.Background = Brushes.Transparent
                        objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                        objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                    Else
                        objucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                        objucDataQuery.lblSelectFields.Background = Brushes.Yellow
                        objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                        objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible
                    End If
                End If

                objucDataQuery.lblSetFilters.Background = Brushes.Transparent
                objucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
                objucDataQuery.lblPreview.Background = Brushes.Transparent
                objucDataQuery.lblSaveExport.Background = Brushes.Transparent
                objucDataQuery.stkPath.Visibility = Windows.Visibility.Visible

                ' The message tells the user to save under a new name at the end; nothing here
                ' overwrites the stored query.
                WC_WPFDisplayMessage.DisplayInformationMessage("The original query parameters have been loaded.  Proceed through the steps, making changes as needed.  At the end, save your query with a new name.", Nothing)
            Case 2 'Export Selected Query
                Dim objViewModel As New WC_DataQueryViewModel(0, False)

                For Each objCurrentDataQuery As WC_DataQuery In objDataQueries
                    If objCurrentDataQuery.ObjectIsSelected = True Then
                        ' PopulateXMLDefinition fills XMLDefinition on the chosen query before it
                        ' is written. WriteAllText with append False replaces any file that
                        ' already exists at the chosen path.
                        objViewModel.PopulateXMLDefinition(objCurrentDataQuery)
                        Dim sfd As New SaveFileDialog
                        sfd.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
                        sfd.FilterIndex = 1
                        Dim result? As Boolean = sfd.ShowDialog

                        If result = True Then
                            My.Computer.FileSystem.WriteAllText(sfd.FileName, objCurrentDataQuery.XMLDefinition, False)
                        Else
                            Exit For 'User canceled out of SaveFileDialogBox, so stop exporting
                        End If

                        Exit For 'filename is the same for all, so only export the first file
                    End If
                Next


            Case 3 'Delete Query
                Dim objDataQueriesToDelete As New List(Of WC_DataQuery)
                Dim objDataQueriesToDeleteMultiple As New List(Of WC_DataQuery)
                Dim objDataQueryManager As New WC_DataQueryManager

                ' Queries with a UserNum above 0 go to the single-user list; 0 or below go to the
                ' list that triggers the multiple-users warning. Each group gets its own Yes/No
                ' question, so the user can confirm one group and decline the other.
                For Each objCurrentDatQuery As WC_DataQuery In objDataQueries
                    If objCurrentDatQuery.ObjectIsSelected = True Then
                        If objCurrentDatQuery.UserNum > 0 Then
                            objDataQueriesToDelete.Add(objCurrentDatQuery)
                        Else
                            objDataQueriesToDeleteMultiple.Add(objCurrentDatQuery)
                        End If
                    End If
                Next

                If objDataQueriesToDelete.Count > 0 Then
                    If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query?", Nothing) = MessageBoxResult.Yes Then
                        For Each objCurrentDataQuery As WC_DataQuery In objDataQueriesToDelete
                            ' Delete is passed only the query and two Nothing arguments; a failure
                            ' here propagates out of the click handler.
                            objDataQueryManager.Delete(objCurrentDataQuery, Nothing, Nothing)
                        Next
                    End If
                End If

                If objDataQueriesToDeleteMultiple.Count > 0 Then
                    If WC_WPFDisplayMessage.DisplayYesNoQuestion("Are you sure you want to delete this query? It is saved to multiple users.", Nothing) = MessageBoxResult.Yes Then
                        For Each objCurrentDataQuery As WC_DataQuery In objDataQueriesToDeleteMultiple
                            objDataQueryManager.Delete(objCurrentDataQuery, Nothing, Nothing)
                        Next
                    End If
                End If

                ' The binding is cleared and then set to a freshly fetched list, so deleted
                ' queries drop out of the grid. This reload calls GetDataQuerysForUser, not the
                ' call that BW11 uses.
                dgSavedQueries.ItemsSource = Nothing

                Dim objDataQueryList As New WC_ObservableCollection(Of WC_DataQuery)
                objDataQueryList = New WC_ObservableCollection(Of WC_DataQuery)(objDataQueryManager.GetDataQuerysForUser(WC_ApplicationManager.ApplicationInstance.WC_UserNum))
                dgSavedQueries.ItemsSource = objDataQueryList
        End Select

        'uncheck all checkboxes on the list
        For Each objCurrentDatQuery As WC_DataQuery In objDataQueries
            ' objDataQueries still refers to the collection read at the start. After a delete this
            ' clears flags on those old items, not on the newly bound list.
            objCurrentDatQuery.ObjectIsSelected = False
        Next

        'reset the ddActionOptions dropdown
        ddActionOptions.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs a saved query without opening a tab. UseSavedQueryCommand applies the clicked query to
    ''' a fresh view model, PreviewDataCommand fills PreviewDataTable from objViewModel.DataQuery,
    ''' and the table is written out as CSV, so the two commands must run in this order.
    ''' </summary>
    Private Sub lnkExportData_Click(sender As Object, e As RoutedEventArgs)
        'fill a view model, which is necessary to get the data from the query
        Dim objViewModel As New WC_DataQueryViewModel(-1, False)

        Dim objDataQuery As WC_DataQuery = CType(CType(sender, WC_LinkButton).DataContext, WC_DataQuery)

        objViewModel.UseSavedQueryCommand.Execute(objDataQuery)

        objViewModel.PreviewDataCommand.Execute(objViewModel.DataQuery)

        Dim objCSV As New WC_CSV

        ' Every export uses the same file name in the temp folder, so each export replaces the
        ' previous file.
        Dim path As String = System.IO.Path.GetTempPath & "\wc_export.csv"

        ' The Using block closes the file before Process.Start hands it to the shell, so the
        ' program that opens it sees the complete content.
        Using objStreamWriter As New System.IO.StreamWriter(path)
            objStreamWriter.Write(objCSV.CsvFromDatatable(objViewModel.PreviewDataTable))
        End Using

        Process.Start(path)

    End Sub

    Private Sub lnkQueryPreview_Click(sender As Object, e As RoutedEventArgs)

        'for each of these queries, go through the steps and make sure that the results are there

        Dim objucDataQuery As New ucDataQuery

        ' The Try covers the whole load and preview sequence, so any failure is shown as an error
        ' message instead of escaping the click handler.
        Try
            'fill the actual data grid and make sure it's set to be filled when loaded
            objucDataQuery.dgData.ItemsSource = Nothing

            'Fill a new DataQueryViewModels
            Dim objViewModel As New WC_DataQueryViewModel(-1, False)

            Dim objDataQuery As WC_DataQuery = CType(CType(sender, WC_LinkButton).DataContext, WC_DataQuery)

            objucDataQuery.DataContext = objViewModel

            WC_WPFApplicationHelper.AddWorkspaceTab(objucDataQuery, "", "", False, True)

            objViewModel.UseSavedQueryCommand.Execute(objDataQuery)

            objViewModel.PreviewDataCommand.Execute(objViewModel.DataQuery)

            ' The preview grid is bound to the filled table, and the row count shows how many
            ' records the query returned; a query with no matches shows 0.
            objucDataQuery.dgData.ItemsSource = objViewModel.PreviewDataTable
            objucDataQuery.dgData.DataMember = objViewModel.PreviewDataTable.TableName
            objucDataQuery.lblRecordCount.Content = objViewModel.PreviewDataTable.Rows.Count

            ' Only the finish grid is shown, with the preview step highlighted. The previous and
            ' save buttons are hidden and a link back to saved queries is shown before
            ' GoToFinishScreen runs.
            objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.grdFinish.Visibility = Windows.Visibility.Visible
            objucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
            objucDataQuery.lblSelectFields.Background = Brushes.Transparent
            objucDataQuery.lblSetFilters.Background = Brushes.Transparent
            objucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
            objucDataQuery.lblPreview.Background = Brushes.Yellow
            objucDataQuery.lblSaveExport.Background = Brushes.Transparent
            objucDataQuery.stkPath.Visibility = Windows.Visibility.Visible

            objucDataQuery.btnFinishPrevious.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.btnFinishSaveQuery.Visibility = Windows.Visibility.Collapsed
            objucDataQuery.lnkGoToSavedQueries.Visibility = Windows.Visibility.Visible
            objucDataQuery.GoToFinishScreen()
        Catch ex As Exception
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try

    End Sub

    Private Sub lnkEditQuery_Click(sender As Object, e As RoutedEventArgs)
        Dim objucDataQuery As New ucDataQuery
        Dim objDataQuery As WC_DataQuery = CType(CType(sender, WC_LinkButton).DataContext, WC_DataQuery)

        ' Unlike the edit action in btnGoAction_Click, the view model is built from the clicked
        ' query's ID and True rather than from -1 and False.
        Dim objViewModel As New WC_DataQueryViewModel(objDataQuery.ID, True)

        If objViewModel.AvailableTableViewCollection.Count = 0 Then
            objViewModel.LoadTables()
        End If

        objucDataQuery.DataContext = objViewModel

        WC_WPFApplicationHelper.AddWorkspaceTab(objucDataQuery, "", "", False, True)

        'fill controls
        objucDataQuery.ddTableViews.ItemsSource = objViewModel.AvailableTableViewCollection.CollectionView
        objucDataQuery.ddTableViews.DisplayMemberPath = "Name"
        objucDataQuery.ddTableViews.SelectedValuePath = "Value"

        ' The command is given the view model's own DataQuery, not the clicked object, and runs
        ' after the drop-down is bound, so the table picked by the query can select an item there.
        objViewModel.UseSavedQueryCommand.Execute(objViewModel.DataQuery)

        objucDataQuery.grdSort.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdSavedQueries.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdFinish.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdWhatWouldYouLikeToDo.Visibility = Windows.Visibility.Collapsed
        objucDataQuery.grdFilters.Visibility = Windows.Visibility.Collapsed

        ' The same step-highlighting rule as the new-query wizard: index 0 marks choosing a data
        ' group, and any other selection marks field selection.
        If objucDataQuery.ddTableViews.SelectedItem IsNot Nothing Then
            If objucDataQuery.ddTableViews.SelectedIndex = 0 Then
                objucDataQuery.lblChooseDataGroup.Background = Brushes.Yellow
                objucDataQuery.lblSelectFields.Background = Brushes.Transparent
                objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Collapsed
                objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
            Else
                objucDataQuery.lblChooseDataGroup.Background = Brushes.Transparent
                objucDataQuery.lblSelectFields.Background = Brushes.Yellow
                objucDataQuery.grdSelectDataSource.Visibility = Windows.Visibility.Visible
                objucDataQuery.grdSelectFields.Visibility = Windows.Visibility.Visible
            End If
        End If

        objucDataQuery.lblSetFilters.Background = Brushes.Transparent
        objucDataQuery.lblSetSortOrder.Background = Brushes.Transparent
        objucDataQuery.lblPreview.Background = Brushes.Transparent
        objucDataQuery.lblSaveExport.Background = Brushes.Transparent
        objucDataQuery.stkPath.Visibility = Windows.Visibility.Visible
    End Sub

#End Region


#End Region

End Class
