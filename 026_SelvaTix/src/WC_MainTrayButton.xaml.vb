' A WPF user control with a quick profile search box, links on each search result row, and fixed
' links for finding and adding profiles. Each keystroke starts a one-shot timer. Only the timer
' matching the latest counter value moves to the UI thread and starts a background worker. On
' completion, each worker's ID is compared with the newest one, so only the newest results fill
' the list. Result links read the WC_Profile bound to the clicked row and pass one of its fields
' to a WC_WPFCommands call.
Imports System.ComponentModel
Imports System.Timers
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Threading
Imports BelreNo
Imports WelviNo
Imports BeltaNo
Public Class ucProfilesPane

#Region "Class variables"
    'Counters to handle a delayed search query
    Private mint_LastRunBackgroundWorkerID As Integer = 0
    ''' <summary>
    ''' Number of one-shot timers that have elapsed since the last reset. A query runs only when
    ''' this catches up with mint_LastInitializedTimerID.
    ''' </summary>
    Private mint_LastReceivedTimerID As Integer = 0
    ''' <summary>
    ''' Number of one-shot timers started since the last reset.
    ''' </summary>
    Private mint_LastInitializedTimerID As Integer = 0

#End Region

#Region "Construction - Destruction/Loaded"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
    End Sub
#End Region


#Region "Event handlers"

#Region "Quick search results"
    ''' <summary>
    ''' Despite its name, this handles PreviewMouseLeftButtonUp, so every left click release in the
    ''' box selects all of its text.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        txtQuickSearch.SelectAll()
    End Sub

    Private Sub lnkProfileResults_Click(sender As Object, e As RoutedEventArgs)
        ' The link's DataContext is the WC_Profile of its result row. The other result handlers
        ' below use the same double cast and differ only in which profile field they pass and
        ' which command they call.
        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)
    End Sub

    Private Sub lnkProfileResultsMainContact_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).MC_ProfileID)
    End Sub

    Private Sub lnkProfileResultsRelatedOrg_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).PrimaryRelatedOrganizationProfileID)
    End Sub

    Private Sub lnkProfileResultsEmail_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Email_SendLocalEmail(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).Email)
    End Sub

    Private Sub lnkProfileResultsMainContactEmail_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Email_SendLocalEmail(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).MC_Email)
    End Sub

    Private Sub lnkProfileResultsWebsite_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).Website)
    End Sub

    Private Sub lnkProfileCreateReferral_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Referral_NewReferral(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)
    End Sub

    Private Sub lnkProfileAddNewContact_Click(Sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Contact_NewContact(CType(CType(Sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)

    End Sub

    Private Sub lnkProfileAddNewRelatedProfile_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_CreateNewRelatedProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)
    End Sub

    Private Sub lnkProfileRelateExistingProfile_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_RelateExistingProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)
    End Sub

#End Region

#Region "Quick search"
    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        ' Digit-only text waits 600 ms before querying, and any other text waits 350 ms.
        Dim intTimeOutMilliSeconds As Integer = 350

        If IsNumeric(txtQuickSearch.Text) Then
            intTimeOutMilliSeconds = 600
        End If

        ' Typing the first character restarts both timer counters from zero, so they cannot grow
        ' without limit across separate searches.
        If txtQuickSearch.Text.Length = 1 Then
            'Reset delayed query cpunters
            mint_LastReceivedTimerID = 0
            mint_LastInitializedTimerID = 0
        End If

        ' Text qualifies when it is longer than two characters or passes IsOnlyNumericCharacters.
        ' Typing "abcd" quickly sets the started count to 1 at "abc" and 2 at "abcd". The first
        ' timer then raises the elapsed count to 1, which does not match, and the second raises it
        ' to 2, which matches, so only "abcd" is queried.
        If txtQuickSearch.Text.Length > 2 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            'We have a string that is suitable for a query

            'Increment the counter that is used to identify that the string hasn't changed before running the query 
            'This methodology has been used as the text box can fire event faster than the query can bee run 
            mint_LastInitializedTimerID += 1

            Dim t As Timer = New Timer(intTimeOutMilliSeconds)

            AddHandler t.Elapsed, AddressOf txtQuickSearch_TimerElapsed
            ' With AutoReset off, each timer fires once, so every keystroke adds at most one
            ' elapsed event.
            t.AutoReset = False
            t.Enabled = True

        ElseIf txtQuickSearch.Text.Length = 0 Then
            ' Clearing the box hides the result list but leaves pnlNoResults as it is.
            lstQuickSearchResults.Visibility = Windows.Visibility.Hidden
        End If
    End Sub


    Private Sub txtQuickSearch_TimerElapsed(sender As Object, e As ElapsedEventArgs)

        ' System.Timers.Timer raises Elapsed on a thread-pool thread, so the controls are reached
        ' only through Dispatcher.Invoke below.
        mint_LastReceivedTimerID += 1

        If mint_LastReceivedTimerID = mint_LastInitializedTimerID Then

            Me.Dispatcher.Invoke(Sub() txtQuickSearch_TextChangedDelayed(), DispatcherPriority.Normal)

        End If


    End Sub

    ''' <summary>
    ''' Calls the business layer to get the search results for the given text
    ''' </summary>
    Private Sub txtQuickSearch_TextChangedDelayed()
        ' The text is checked again because it can shrink without starting a new timer. If "abc"
        ' is backspaced to "ab", the pending timer still matches, and this branch then hides both
        ' the list and the no-results panel.
        If txtQuickSearch.Text.Length > 2 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            'We have a string that is suitable for a query
            Dim backgroundWorkerGetResults As WC_WPFBackgroundWorker = New WC_WPFBackgroundWorker

            'Increment backgroundWorker id
            mint_LastRunBackgroundWorkerID += 1

            'Set the id of the worker so that we don't just take the first one back
            backgroundWorkerGetResults.ID = mint_LastRunBackgroundWorkerID

            'Register the events
            AddHandler backgroundWorkerGetResults.DoWork, AddressOf RunQuickSearch
            ' Each worker carries its own ID, so when several workers overlap, their completion
            ' handlers can tell which one is the newest.
            AddHandler backgroundWorkerGetResults.RunWorkerCompleted, AddressOf QuickSearchComplete

            'Start the worker and pass in the initial search values
            backgroundWorkerGetResults.RunWorkerAsync(txtQuickSearch.Text)
        Else
            lstQuickSearchResults.Visibility = Windows.Visibility.Hidden
            pnlNoResults.Visibility = Windows.Visibility.Hidden
        End If

    End Sub

    Private Sub RunQuickSearch(ByVal Sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objProfileManager As New WC_ProfileManager

        ' The search text reaches the worker as its argument, and the returned list becomes
        ' e.Result for QuickSearchComplete.
        e.Result = objProfileManager.GetProfileKeywordQuickSearchResults(e.Argument.ToString, True)
    End Sub

    ''' <summary>
    ''' If workers 3 and 4 overlap and 3 finishes last, its ID 3 differs from the stored 4, so its
    ''' results are dropped.
    ''' </summary>
    Private Sub QuickSearchComplete(ByVal Sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        'Check if the search has already been completed
        If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then
            'A result set has not already been prodcessed 
            Dim ProfileResults As List(Of WC_Profile) = CType(e.Result, List(Of WC_Profile))

            ' An empty result list shows the no-results panel in place of the list.
            If ProfileResults.Count = 0 Then
                lstQuickSearchResults.Visibility = Windows.Visibility.Hidden
                pnlNoResults.Visibility = Windows.Visibility.Visible
            Else
                lstQuickSearchResults.Visibility = Windows.Visibility.Visible
                pnlNoResults.Visibility = Windows.Visibility.Hidden
                ' The results are shown through a view sorted ascending on the ASF property, so
                ' the list itself is not reordered.
                Dim viewSource As New Data.CollectionViewSource()
                Dim Sort As New SortDescription()
                Sort.Direction = System.ComponentModel.ListSortDirection.Ascending
                Sort.PropertyName = "ASF"
                viewSource.SortDescriptions.Add(Sort)

                viewSource.Source = ProfileResults
                lstQuickSearchResults.ItemsSource = viewSource.View
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each fixed link calls a single WC_WPFCommands action that takes no arguments.
    ''' </summary>
    Private Sub lnkFindMember_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindMember.Click
        WC_WPFCommands.Profile_FindMembers()
    End Sub

    Private Sub lnkFindAnIndividual_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindAnIndividual.Click
        WC_WPFCommands.Profile_FindIndividuals()
    End Sub

    Private Sub lnkFindACompany_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindACompany.Click
        WC_WPFCommands.Profile_FindCompanies()
    End Sub

    Private Sub lnkAddaNewCompany_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewCompany.Click
        WC_WPFCommands.Profile_NewMemberOrganization()
    End Sub

    Private Sub lnkAddaNewProspect_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewProspect.Click
        WC_WPFCommands.Profile_AddAProspect()
    End Sub

#End Region

#End Region

End Class
