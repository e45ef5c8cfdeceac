' A user control offering a keyword quick search over events plus links that start event commands.
' Each qualifying keystroke starts a numbered background worker that fetches matching events off
' the UI thread. On completion, only the most recently started worker's results are shown, so
' results from superseded searches are dropped. Results are sorted by event name ascending, then
' date descending, and clicking a result opens that event by its id.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports WelviNo
Imports BelreNo
Imports BeltaNo

Public Class EventsPane
    Inherits WC_UserControl

    ''' <summary>
    ''' ID of the newest search worker; starts at 0, so the first worker gets 1.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles MyBase.LoadedInitally

    End Sub

    ''' <summary>
    ''' Runs on each left-button release, not just on focus, so every click selects the whole text.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        Me.txtQuickSearch.SelectAll()
    End Sub

    Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
        ' The link's DataContext must be the bound WC_Event row, or the cast throws.
        WC_WPFCommands.Event_ViewEvent(DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Event).EventId)
    End Sub

    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged

        ' E.g. "abc" searches; "ab" searches only if the numeric check passes. Length counts
        ' untrimmed text, so "ab " qualifies.
        If txtQuickSearch.Text.Length >= 3 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then

            Dim lobjWorker As New WC_WPFBackgroundWorker

            'increment the ID that will be assigned to the backgroundworker
            mint_LastRunBackgroundWorkerID += 1
            lobjWorker.ID = mint_LastRunBackgroundWorkerID

            AddHandler lobjWorker.DoWork, AddressOf RunQuickSearch
            AddHandler lobjWorker.RunWorkerCompleted, AddressOf QuickSearchComplete

            Dim lstrKeyword As String = txtQuickSearch.Text.Trim
            ' The trimmed keyword travels to RunQuickSearch as e.Argument.
            lobjWorker.RunWorkerAsync(lstrKeyword)
        Else
            Me.lstQuickSearchResults.Visibility = Visibility.Collapsed
            Me.pnlNoResults.Visibility = Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it only sets e.Result and never touches controls.
    ''' </summary>
    Private Sub RunQuickSearch(Sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim lobjManagerEvents As New WC_EventManager
        e.Result = lobjManagerEvents.GetEventListKeywordQuickSearchResults(e.Argument.ToString)
    End Sub

    Private Sub QuickSearchComplete(Sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' E.g. workers 1 ("abc") and 2 ("abcd") started; if 1 finishes last, 1 ≠ 2 and its results
        ' are ignored.
        If DirectCast(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then

            Dim larrResults As List(Of WC_Event) = DirectCast(e.Result, List(Of WC_Event))
            If larrResults.Count = 0 Then

                Me.lstQuickSearchResults.Visibility = Visibility.Collapsed
                Me.pnlNoResults.Visibility = Visibility.Visible

            Else
                Me.lstQuickSearchResults.Visibility = Visibility.Visible
                Me.pnlNoResults.Visibility = Visibility.Collapsed

                ' The view sorts without reordering the list; EventDate only breaks ties between
                ' equal names.
                Dim lCollectionViewSource As New CollectionViewSource()

                Dim lobjSortDescriptionLastname As New System.ComponentModel.SortDescription
                Dim lobjSortDescriptionFirstname As New System.ComponentModel.SortDescription

                lobjSortDescriptionLastname.Direction = System.ComponentModel.ListSortDirection.Ascending
                lobjSortDescriptionLastname.PropertyName = "EventName"

                lobjSortDescriptionFirstname.Direction = System.ComponentModel.ListSortDirection.Descending
                lobjSortDescriptionFirstname.PropertyName = "EventDate"

                lCollectionViewSource.SortDescriptions.Add(lobjSortDescriptionLastname)
                lCollectionViewSource.SortDescriptions.Add(lobjSortDescriptionFirstname)

                lCollectionViewSource.Source = larrResults

                Me.lstQuickSearchResults.ItemsSource = lCollectionViewSource.View

            End If

        End If
    End Sub

    ''' <summary>
    ''' These links just forward to shared commands.
    ''' </summary>
    Private Sub lnkCreateANewEvent_Click(sender As Object, e As RoutedEventArgs) Handles lnkCreateANewEvent.Click
        WC_WPFCommands.Event_NewEvent()
    End Sub

    Private Sub lnkOpenExisitingEvent_Click(sender As Object, e As RoutedEventArgs) Handles lnkOpenExisitingEvent.Click
        WC_WPFCommands.Event_FindEvents()
    End Sub

    Private Sub lnkAddEventRegistration_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddEventRegistration.Click
        WC_WPFCommands.Event_NewRegistration()
    End Sub

    Private Sub lnkViewAttendeeReport_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewAttendeeReport.Click
        WC_WPFCommands.Event_ViewAttendeesReport()
    End Sub

    Private Sub lnkPrintNameBadges_Click(sender As Object, e As RoutedEventArgs) Handles lnkPrintNameBadges.Click
        WC_WPFCommands.Event_PrintNameBadges()
    End Sub

End Class
