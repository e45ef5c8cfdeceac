' Runs a profile quick search as the user types and routes clicks on result links to application
' commands. Each qualifying text change starts a one-shot timer. When a timer elapses, the search
' continues only if that timer was the most recently started one, and the work moves to the UI
' thread. There a background worker is started and stamped with a new ID. The keyword search runs
' off the UI thread, and the completion handler shows results only from the latest worker. The
' three counter fields are the state shared between the text-change, timer and completion
' handlers.
Option Strict Off

Imports System.ComponentModel
Imports System.Threading
Imports System.Timers
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ProfilesPane

    Inherits WC_UserControl

#Region "Declarations"

    ''' <summary>
    ''' Incremented each time a search worker starts and copied into that worker's ID, so
    ''' QuickSearchComplete can drop results from any earlier, slower worker; it is never reset.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0
    ''' <summary>
    ''' Counts elapsed timers, while the next field counts started timers; a search proceeds only
    ''' when the two are equal.
    ''' </summary>
    Private mint_LastReceivedTimerID As Integer = 0
    Private mint_LastInitializedTimerID As Integer = 0

#End Region

#Region "Event handlers"

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on every left-button release inside the box, so clicking selects
    ''' the whole query and the next keystrokes replace it.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp

        Me.txtQuickSearch.SelectAll()

    End Sub

    Private Sub lnkProfileResults_Click(sender As Object, e As RoutedEventArgs)

        ' The clicked link's DataContext must be the WC_Profile of its result row; DirectCast
        ' throws if it is anything else.
        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Profile_ViewProfile(lobj_Profile.ProfileId)

    End Sub

    Private Sub lnkProfileResultsMainContact_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        ' Opens the row's main contact profile rather than the row's own profile.
        WC_WPFCommands.Profile_ViewProfile(lobj_Profile.MC_ProfileID)

    End Sub

    Private Sub lnkProfileResultsRelatedOrg_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Profile_ViewProfile(lobj_Profile.PrimaryRelatedOrganizationProfileID)

    End Sub

    Private Sub lnkProfileResultsEmail_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Email_SendLocalEmail(lobj_Profile.Email)

    End Sub

    Private Sub lnkProfileResultsMainContactEmail_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Email_SendLocalEmail(lobj_Profile.MC_Email)

    End Sub

    Private Sub lnkProfileResultsWebsite_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(lobj_Profile.Website)

    End Sub

    Private Sub lnkProfileCreateReferral_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Referral_NewReferral(lobj_Profile.ProfileId)

    End Sub

    Private Sub lnkProfileAddNewContact_Click(Sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(CType(Sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Contact_NewContact(lobj_Profile.ProfileId)

    End Sub

    Private Sub lnkProfileAddNewRelatedProfile_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Profile_CreateNewRelatedProfile(lobj_Profile.ProfileId)

    End Sub

    Private Sub lnkProfileRelateExistingProfile_Click(sender As Object, e As RoutedEventArgs)

        Dim lobj_Profile As WC_Profile = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Profile)

        WC_WPFCommands.Profile_RelateExistingProfile(lobj_Profile.ProfileId)

    End Sub

    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged

        'TextChanged is delayed and limited to avoid lag caused by data processing and expensive CPU requests for each text character entered
        'The delay amount must be longer than typical keyboard delay, and only text changes once the final character is entered should be processed

        'Increase the delay if search is for a number
        Dim lint_DelayMilliseconds As Integer = 350
        ' For example, "12345" waits 600 ms, while "ab12" is not numeric and waits 350 ms.
        If IsNumeric(Me.txtQuickSearch.Text) Then lint_DelayMilliseconds = 600

        'Reset timer counters when the number of characters is 1 so the timer sequence is reset
        If Me.txtQuickSearch.Text.Length = 1 Then
            ' Typing the first character restarts both counters at zero, so they cannot drift
            ' apart across separate searches.
            Me.mint_LastReceivedTimerID = 0
            Me.mint_LastInitializedTimerID = 0
        End If

        ' Text longer than two characters searches, and so does text that is only digits, such as
        ' "7"; because Or does not short-circuit, both checks always run.
        If Me.txtQuickSearch.Text.Length > 2 Or WC_TextUtilities.IsOnlyNumericCharacters(Me.txtQuickSearch.Text) Then

            'Initial change in text, run delayed timer
            Me.mint_LastInitializedTimerID = Me.mint_LastInitializedTimerID + 1
            ' System.Timers.Timer raises Elapsed on a thread-pool thread, which is why the elapsed
            ' handler marshals back to the Dispatcher.
            Dim lobj_Timer As New Timers.Timer(lint_DelayMilliseconds)
            AddHandler lobj_Timer.Elapsed, AddressOf txtQuickSearch_TimerElapsed
            lobj_Timer.AutoReset = False
            lobj_Timer.Enabled = True

        Else
            If Me.txtQuickSearch.Text.Length = 0 Then
                Me.lstQuickSearchResults.Visibility = Visibility.Collapsed
            End If
            Return
        End If

    End Sub

    Private Sub txtQuickSearch_TimerElapsed(sender As Object, e As ElapsedEventArgs)

        ' For example, typing "abc" then "abcd" quickly starts timers 1 and 2; timer 1 raises this
        ' to 1, which is not 2, so it is skipped; timer 2 raises it to 2 and proceeds.
        Me.mint_LastReceivedTimerID = Me.mint_LastReceivedTimerID + 1

        'Text has changed, but more changes were added after timer elapsed for current change
        'Skip this instance so only the final change is processed
        If Me.mint_LastReceivedTimerID <> Me.mint_LastInitializedTimerID Then Return

        'Invoke event code on the UI thread
        Me.Dispatcher.Invoke(Sub()
                                 ' Invoke blocks the timer thread until the UI work finishes,
                                 ' because the text box and lists may only be touched on the UI
                                 ' thread.
                                 Me.txtQuickSearch_TextChangedDelayed()
                             End Sub,
                             System.Windows.Threading.DispatcherPriority.Normal)

    End Sub

    Private Sub txtQuickSearch_TextChangedDelayed()

        ' The text is read again here, on the UI thread, so the search uses the text as it is now,
        ' not as it was when the timer started.
        If Me.txtQuickSearch.Text.Length > 2 Or WC_TextUtilities.IsOnlyNumericCharacters(Me.txtQuickSearch.Text) Then

            'Run delayed search using a background worker so we are not hogging the UI thread while searching
            Dim worker As New WC_WPFBackgroundWorker
            Me.mint_LastRunBackgroundWorkerID += 1
            worker.ID = Me.mint_LastRunBackgroundWorkerID
            AddHandler worker.DoWork, AddressOf RunQuickSearch
            AddHandler worker.RunWorkerCompleted, AddressOf QuickSearchComplete
            ' The query string becomes e.Argument in RunQuickSearch.
            worker.RunWorkerAsync(Me.txtQuickSearch.Text)

        Else

            'No text
            Me.lstQuickSearchResults.Visibility = Visibility.Collapsed
            Me.pnlNoResults.Visibility = Visibility.Collapsed

        End If

    End Sub

    Private Sub RunQuickSearch(Sender As Object, e As DoWorkEventArgs)

        Dim larr_Profiles As List(Of WC_Profile)
        Dim lobj_ProfileManager As New WC_ProfileManager

        ' This runs on the worker thread, so it must not touch any control.
        larr_Profiles = lobj_ProfileManager.GetProfileKeywordQuickSearchResults(e.Argument.ToString, True)

        ' The list is handed to QuickSearchComplete through RunWorkerCompleted's e.Result.
        e.Result = larr_Profiles

    End Sub

    Private Sub QuickSearchComplete(Sender As Object, e As RunWorkerCompletedEventArgs)

        'Hide the "more" notice and hyperlink, this is only displayed if the search result is limited
        Me.txtMoreNote.Visibility = Visibility.Collapsed

        'Ensure this is the most recent worker that was run
        If DirectCast(Sender, WC_WPFBackgroundWorker).ID <> Me.mint_LastRunBackgroundWorkerID Then Return

        ' By this point the worker is known to be the latest one; its note was already hidden
        ' above, even for a stale worker.
        Dim larr_Profiles As List(Of WC_Profile) = DirectCast(e.Result, List(Of WC_Profile))

        If larr_Profiles.Count = 0 Then

            Me.lstQuickSearchResults.Visibility = Visibility.Collapsed
            Me.pnlNoResults.Visibility = Visibility.Visible
            Return

        Else

            Dim lint_Limit As Integer = WC_ProfileManager.QuickSearchLimit
            ' For example, if the limit were 25 and 40 profiles came back, only the first 25 are
            ' shown and the "more" note appears.
            If larr_Profiles.Count > lint_Limit Then

                larr_Profiles = larr_Profiles.Take(lint_Limit).ToList
                Me.txtMoreNote.Visibility = Visibility.Visible

            End If

            Me.lstQuickSearchResults.Visibility = Visibility.Visible
            Me.pnlNoResults.Visibility = Visibility.Collapsed

            ' A fresh view is built on every completed search and replaces the list's previous
            ' items.
            Dim larr_CollectionViewSource As New CollectionViewSource
            larr_CollectionViewSource.Source = larr_Profiles
            lstQuickSearchResults.ItemsSource = larr_CollectionViewSource.View

        End If

    End Sub

    Private Sub lnkFindMember_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindMember.Click
        WC_WPFCommands.Profile_FindMembers()
    End Sub

    Private Sub lnkMoreResults_Click(sender As Object, e As RoutedEventArgs) Handles lnkMoreResults.Click
        WC_WPFCommands.Profile_FindProfiles()
    End Sub

    Private Sub lnkFindAnIndividual_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindAnIndividual.Click
        WC_WPFCommands.Profile_FindIndividuals()
    End Sub

    Private Sub lnkFindACompany_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindACompany.Click
        WC_WPFCommands.Profile_FindCompanies()
    End Sub

    Private Sub lnkAddaNewCompany_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewCompany.Click
        ' Nothing is passed, so the command receives no profile to start from.
        WC_WPFCommands.Profile_AddAMember(Nothing)
    End Sub

    Private Sub lnkAddaNewProspect_Click(sender As Object, e As RoutedEventArgs) Handles lnkAddaNewProspect.Click
        WC_WPFCommands.Profile_AddAProspect(Nothing)
    End Sub

    Private Sub lnkSearchForProfilesWeb_Click(sender As Object, e As RoutedEventArgs) Handles lnkSearchForProfilesWeb.Click
        ' The relative path is passed as is; the command decides how it becomes a page.
        WC_WPFCommands.WebBrowsing_ViewWebPageInBackOfficeSpaApp("/profiles")
    End Sub

#End Region

End Class
