Imports System.Windows
Imports System.Windows.Controls
Imports Telerik.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports BeltaNo

''' <summary>
''' Side panel that runs a keyword quick search as the user types and offers links to the web
''' content screens.
''' </summary>
Public Class WebContentPane

#Region "Private, arguments, trackers & settings"

    'Tracks the last run quicksearch so only the most recent iteration fires
    Private mint_LastRunBackgroundWorkerID As Integer = 0

#End Region

#Region "Base Setup"
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

    End Sub

#End Region


#Region "Quick Search Keyword Support"

    ''' <summary>
    ''' This runs on every mouse-button release, not only on focus, so every click into the box
    ''' selects the whole text.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        'Highlights all text when clicking into the control
        txtQuickSearch.SelectAll()
    End Sub

    Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
        ' Each result row's DataContext is the WC_WebContent item from the bound results list.
        WC_WPFCommands.WebContent_ViewWebContent(CType(CType(sender, WC_LinkButton).DataContext, WC_WebContent).ContentID)
    End Sub

    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        'Begins the quicksearch process when the third letter is typed, or when it is a number
        If txtQuickSearch.Text.Length >= 3 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            'Creates the background worker on a new thread
            Dim bwQuickSearch = New WC_WPFBackgroundWorker
            ' Incrementing before assigning gives each worker a new ID. QuickSearchComplete
            ' compares against this field, so results from an earlier, slower search are
            ' dropped instead of replacing newer ones.
            mint_LastRunBackgroundWorkerID += 1
            bwQuickSearch.ID = mint_LastRunBackgroundWorkerID
            'Defines the core subroutine run on the new thread
            AddHandler bwQuickSearch.DoWork, AddressOf RunQuickSearch
            'Defines the code that executes when the operation is complete
            AddHandler bwQuickSearch.RunWorkerCompleted, AddressOf QuickSearchComplete
            ' The length test uses the untrimmed text, so "ab " passes the three-character
            ' rule but searches for "ab".
            Dim qs As String = txtQuickSearch.Text.Trim
            bwQuickSearch.RunWorkerAsync(qs)
        Else
            ' Below the threshold, both the result list and the no-results message are hidden.
            lstQuickSearchResults.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Visibility.Collapsed
        End If
    End Sub

    'Runs a quicksearch on a background thread
    Private Sub RunQuickSearch(Sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' This runs on the worker thread, so it must not touch controls. The list reaches the
        ' UI only through e.Result.
        Dim wcm As New WC_WebContentManager
        'Runs the search
        Dim lstResults As List(Of WC_WebContent) = wcm.GetWebContentKeywordQuickSearch(e.Argument.ToString)

        e.Result = lstResults 'Prepares the search result
    End Sub

    'Runs after a quicksearch completes
    Private Sub QuickSearchComplete(Sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        'Only runs if it is the last iteration
        If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then
            Dim lstResults As List(Of WC_WebContent) = CType(e.Result, List(Of WC_WebContent))
            'Handles when there are no results
            If lstResults.Count = 0 Then
                lstQuickSearchResults.Visibility = Visibility.Collapsed
                pnlNoResults.Visibility = Visibility.Visible
            Else 'Otherwise, show the results
                lstQuickSearchResults.Visibility = Visibility.Visible
                pnlNoResults.Visibility = Visibility.Collapsed
                ' Rebinding replaces the previous results entirely.
                lstQuickSearchResults.ItemsSource = lstResults
            End If
        End If
    End Sub

#End Region

#Region "Task Links"

    Private Sub lnkViewTemplateManager_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewTemplateManager.Click
        WC_WPFCommands.WebContent_ViewTemplateManager_VersionSpecific()
    End Sub

    Private Sub lnkNewInvoice_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContent.Click
        WC_WPFCommands.WebContent_NewWebContent()
    End Sub
    Private Sub lnkNewWebContentImage_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContentImage.Click
        WC_WPFCommands.WebContent_NewWebContentImage()
    End Sub
    Private Sub lnkNewWebContentDocument_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewWebContentDocument.Click
        WC_WPFCommands.WebContent_NewWebContentDocument()
    End Sub
    Private Sub lnkViewWebContent_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewWebContent.Click
        WC_WPFCommands.WebContent_FindWebContent()
    End Sub
    Private Sub lnkFindWebInput_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindWebInput.Click
        WC_WPFCommands.WebInput_FindWebInputRecords()
    End Sub

#End Region

End Class
