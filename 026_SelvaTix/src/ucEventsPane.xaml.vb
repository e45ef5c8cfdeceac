' Drives the events side pane: typing in the quick search box runs a background event search, and
' the results fill a sorted list whose name links open the event, with a separate panel shown when
' nothing matches. A shared counter numbers each search, and the completion handler acts only for
' the latest number, so results from an older, slower search are discarded. The quick action links
' hand off to the event creation, search, registration, report and badge printing screens.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ucEventsPane
    Inherits WC_UserControl

    ''' <summary>
    ''' Sequence number of the newest started search worker; completions from any other worker are
    ''' ignored.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0

#Region " Control Events "
    Private Sub UserControl_Load(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally

    End Sub
#End Region

#Region " Quick Search "
    ''' <summary>
    ''' Despite its name, this runs when the left mouse button is released over the box, so each
    ''' click selects the whole entry and the next keystroke replaces it.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        txtQuickSearch.SelectAll()

    End Sub
    Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
        ' The link's DataContext must be the WC_Event bound to its row; its EventId is passed on
        ' without a range check.
        Dim lint_EventID As Integer = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Event).EventId

        'Show the event page
        Event_ViewEvent(lint_EventID)


    End Sub
    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        '****************************************************************************************************************'
        'Summary:  The quick search bar responds to 3 or more alpha numric characters
        '
        'Called From: txtQuickSearch (Control Event)
        '
        'Calls To: RunQuickSearch
        '****************************************************************************************************************'
        Dim lbgw_Worker As WC_WPFBackgroundWorker
        Dim lstr_SearchText As String

        ' Three or more characters, or text that IsOnlyNumericCharacters accepts, start a search;
        ' the length counts untrimmed text, while the trimmed text is what gets searched.
        If txtQuickSearch.Text.Length >= 3 Or IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            lbgw_Worker = New WC_WPFBackgroundWorker

            'Increment the worker ID
            mint_LastRunBackgroundWorkerID = mint_LastRunBackgroundWorkerID + 1

            'Associate the Worker ID
            lbgw_Worker.ID = mint_LastRunBackgroundWorkerID

            ' Running workers are not cancelled; each new worker carries the ID set above, which
            ' is how QuickSearchComplete tells the newest one apart.
            AddHandler lbgw_Worker.DoWork, AddressOf RunQuickSearch
            AddHandler lbgw_Worker.RunWorkerCompleted, AddressOf QuickSearchComplete

            'Get the text in a local variable
            lstr_SearchText = txtQuickSearch.Text.Trim

            'Run the quick search
            lbgw_Worker.RunWorkerAsync(lstr_SearchText)
        Else
            lstQuickSearchResults.Visibility = Visibility.Collapsed
            ' Below the search threshold both the list and the no-results panel are hidden, so
            ' neither a list nor a no-match message is shown.
            pnlNoResults.Visibility = Visibility.Collapsed
        End If


    End Sub

    Private Sub RunQuickSearch(Sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        '****************************************************************************************************************'      
        'Summary:  Perform the quick search
        'Called From: txtQuickSearch_TextChanged
        'Calls To: GetEventListKeywordQuickSearchResults
        '****************************************************************************************************************'
        Dim lobj_EventManager As New WC_EventManager
        ' The trimmed search text arrives as e.Argument, and the returned list becomes e.Result
        ' for QuickSearchComplete.
        e.Result = lobj_EventManager.GetEventListKeywordQuickSearchResults(e.Argument.ToString)
    End Sub

    Private Sub QuickSearchComplete(Sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        '****************************************************************************************************************'      
        'Summary:  Display Results          
        'Called From: txtQuickSearch_TextChanged
        '****************************************************************************************************************'
        Dim lobj_Worker As WC_WPFBackgroundWorker
        Dim llst_Results As List(Of WC_Event)
        Dim lCvs_QuickSearchResults As CollectionViewSource
        Dim lsd_SortOrder1 As SortDescription
        Dim lsd_SortOrder2 As SortDescription


        lobj_Worker = DirectCast(Sender, WC_WPFBackgroundWorker)

        ' With searches 1 and 2 started for "abc" and "abcd", a late finish by worker 1 fails this
        ' test because the counter is 2, leaving worker 2's results in place.
        If lobj_Worker.ID = mint_LastRunBackgroundWorkerID Then

            'Handle no results
            llst_Results = DirectCast(e.Result, List(Of WC_Event))

            ' An empty result hides the list and shows the no-results panel instead of an empty
            ' list.
            If llst_Results.Count = 0 Then
                lstQuickSearchResults.Visibility = Visibility.Collapsed
                pnlNoResults.Visibility = Visibility.Visible
                Exit Sub
            End If

            'Display the results
            lstQuickSearchResults.Visibility = Visibility.Visible

            'Clear and hide the no results message 
            pnlNoResults.Visibility = Visibility.Collapsed

            'Create a new collectionviewsource to display data
            lCvs_QuickSearchResults = New CollectionViewSource()

            'Create the sort rules
            lsd_SortOrder1 = New System.ComponentModel.SortDescription
            lsd_SortOrder2 = New System.ComponentModel.SortDescription
            lsd_SortOrder1.Direction = System.ComponentModel.ListSortDirection.Ascending
            lsd_SortOrder1.PropertyName = "EventName"

            lsd_SortOrder2.Direction = System.ComponentModel.ListSortDirection.Descending
            lsd_SortOrder2.PropertyName = "EventDate"
            ' EventName ascending is added first and so is the main order; EventDate descending
            ' only orders events sharing a name, putting the later date first.
            lCvs_QuickSearchResults.SortDescriptions.Add(lsd_SortOrder1)
            lCvs_QuickSearchResults.SortDescriptions.Add(lsd_SortOrder2)

            'Set the source
            lCvs_QuickSearchResults.Source = llst_Results
            ' Each accepted search builds a new view and replaces the previous ItemsSource.
            lstQuickSearchResults.ItemsSource = lCvs_QuickSearchResults.View
        End If

    End Sub
#End Region

#Region " Quick Actions "
    ''' <summary>
    ''' Each quick action link only calls the matching shared event routine and passes no arguments.
    ''' </summary>
    Private Sub lnkCreateANewEvent_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkCreateANewEvent.Click
        Event_NewEvent()
    End Sub
    Private Sub lnkOpenExisitingEvent_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkOpenExisitingEvent.Click
        Event_FindEvents()
    End Sub
   
    Private Sub lnkAddEventRegistration_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkAddEventRegistration.Click
        Event_NewRegistration()
    End Sub

    Private Sub lnkViewAttendeeReport_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkViewAttendeeReport.Click
        Event_ViewAttendeesReport()
    End Sub

    Private Sub lnkPrintNameBadges_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkPrintNameBadges.Click
        Event_PrintNameBadges()
    End Sub
#End Region


End Class
