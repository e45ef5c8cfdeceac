' Drives the contacts side pane: typing in the quick search box starts a background contact
' search, and the results are shown in a sorted list whose name links open the matching profile.
' Each search takes a sequence number from a shared counter, and only the completion carrying the
' latest number may touch the list, so a slow earlier search cannot overwrite a newer one. The
' remaining link handlers hand off to the contact and sales opportunity screens.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ucContactsPane
    Inherits WC_UserControl

    ''' <summary>
    ''' Number given to the most recently started search worker; it rises by one per started search
    ''' and completions compare against it to drop stale results.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0

#Region " Control Events "
    Private Sub UserControl_Load(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally

    End Sub
#End Region

#Region " Quick Search "
    Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)

        ' The clicked link's DataContext is expected to be the WC_Contact bound to its result row;
        ' any other DataContext makes the cast throw.
        Dim lint_ProfileID As Integer = DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_Contact).ProfileId

        ' A profile ID of zero or less opens nothing.
        If lint_ProfileID > 0 Then
            'Show the profile page associated with the profile ID
            Profile_ViewProfileContacts(lint_ProfileID)
        End If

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

        ' Either test starts a search, so a short entry such as "12" still searches if
        ' IsOnlyNumericCharacters accepts it. The length counts the untrimmed text, so "ab "
        ' passes while the search runs on "ab".
        If txtQuickSearch.Text.Length >= 3 Or IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            lbgw_Worker = New WC_WPFBackgroundWorker

            'Increment the worker ID
            mint_LastRunBackgroundWorkerID = mint_LastRunBackgroundWorkerID + 1

            'Associate the Worker ID
            lbgw_Worker.ID = mint_LastRunBackgroundWorkerID

            ' Earlier workers are not cancelled; a new worker starts per qualifying keystroke, and
            ' the ID set above lets QuickSearchComplete keep only the newest.
            AddHandler lbgw_Worker.DoWork, AddressOf RunQuickSearch
            AddHandler lbgw_Worker.RunWorkerCompleted, AddressOf QuickSearchComplete

            'Get the text in a local variable
            lstr_SearchText = txtQuickSearch.Text.Trim

            'Run the quick search
            lbgw_Worker.RunWorkerAsync(lstr_SearchText)
        Else
            lstQuickSearchResults.Visibility = Visibility.Collapsed
        End If
    End Sub

    Private Sub RunQuickSearch(Sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        '****************************************************************************************************************'      
        'Summary:  Perform the quick search
        'Called From: txtQuickSearch_TextChanged
        'Calls To: GetContactKeywordQuickSearchResults
        '****************************************************************************************************************'
        Dim lobj_ContactManager As New WC_ContactManager
        ' e.Argument is the trimmed text given to RunWorkerAsync; the manager's return value
        ' becomes e.Result, which QuickSearchComplete casts to List(Of WC_Contact).
        e.Result = lobj_ContactManager.GetContactKeywordQuickSearchResults(e.Argument.ToString)
    End Sub

    Private Sub QuickSearchComplete(Sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        '****************************************************************************************************************'      
        'Summary:  Display Results          
        'Called From: txtQuickSearch_TextChanged
        '****************************************************************************************************************'
        Dim lobj_Worker As WC_WPFBackgroundWorker
        Dim llst_Results As List(Of WC_Contact)
        Dim lCvs_QuickSearchResults As CollectionViewSource
        Dim lsd_SortOrder1 As SortDescription
        Dim lsd_SortOrder2 As SortDescription


        lobj_Worker = DirectCast(Sender, WC_WPFBackgroundWorker)

        ' After typing "abc" then "abcd", workers 1 and 2 both run; if worker 1 finishes last, its
        ' ID differs from 2, so its results and any error are ignored.
        If lobj_Worker.ID = mint_LastRunBackgroundWorkerID Then

            'Check for an error
            If e.Error IsNot Nothing Then
                WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
                Exit Sub
            End If

            'Get the results
            llst_Results = DirectCast(e.Result, List(Of WC_Contact))

            'Handle no results
            If llst_Results.Count = 0 Then
                lstQuickSearchResults.Visibility = Visibility.Collapsed
                Exit Sub
            End If

            'Display the results
            lstQuickSearchResults.Visibility = Visibility.Visible

            'Create a new collectionviewsource to display data
            lCvs_QuickSearchResults = New CollectionViewSource()

            'Create the sort rules
            lsd_SortOrder1 = New System.ComponentModel.SortDescription
            lsd_SortOrder2 = New System.ComponentModel.SortDescription
            lsd_SortOrder1.Direction = System.ComponentModel.ListSortDirection.Ascending
            lsd_SortOrder1.PropertyName = "ProfileName"

            lsd_SortOrder2.Direction = System.ComponentModel.ListSortDirection.Descending
            lsd_SortOrder2.PropertyName = "ContactDate"
            ' Adding order sets priority: ProfileName ascending comes first, and ContactDate
            ' descending only breaks ties, so two contacts with the same name show the more recent
            ' date first.
            lCvs_QuickSearchResults.SortDescriptions.Add(lsd_SortOrder1)
            lCvs_QuickSearchResults.SortDescriptions.Add(lsd_SortOrder2)

            'Set the source
            lCvs_QuickSearchResults.Source = llst_Results
            ' A fresh view replaces the previous ItemsSource on each accepted search.
            lstQuickSearchResults.ItemsSource = lCvs_QuickSearchResults.View
        End If

    End Sub
#End Region

#Region " Quick Actions "
    Private Sub lnkNewContact_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkNewContact.Click
        Contact_NewContact()
    End Sub
    ''' <summary>
    ''' The Find Contact link is handled here and opens the contact search.
    ''' </summary>
    Private Sub lnkEditContact_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkFindContact.Click
        Contact_FindContacts()
    End Sub

    Private Sub lnkNewSalesOpp_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkNewSalesOpp.Click
        SalesOpportunity_NewSalesOpportunity()
    End Sub

    Private Sub lnkEditSalesOpp_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lnkEditSalesOpp.Click
        SalesOpportunity_FindSalesOpportunites()
    End Sub

#End Region


End Class
