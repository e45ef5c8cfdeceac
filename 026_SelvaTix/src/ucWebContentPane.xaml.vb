' Code-behind for a pane that runs a keyword quick search over web content and opens web content
' screens. Typing in txtQuickSearch starts a background worker once the text qualifies. The worker
' queries WC_WebContentManager off the UI thread, and the completion handler shows either the
' result list or the no-results panel. A counter shared by the text handler and the completion
' handler lets only the newest search reach the screen. The link handlers each forward to one
' WC_WPFCommands call.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports BeltaNo

Public Class ucWebContentPane
    Inherits WC_UserControl

    ''' <summary>
    ''' Bumped on every text change, including rejected text, so any worker started before the
    ''' latest keystroke no longer matches and its result is dropped; the first worker gets ID 1.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0

#Region "User Control Members"
    Private Sub UserControl_Load(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally
    End Sub
#End Region '============================================================================================================================================================================

#Region "Global Event Handlers"
#End Region '============================================================================================================================================================================

#Region "Methods"

    ''' <summary>
    ''' Wired to PreviewMouseLeftButtonUp rather than focus, so each click selects the whole query
    ''' and typing replaces it.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As System.Windows.RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        txtQuickSearch.SelectAll()
    End Sub

    Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
        ' The casts expect a WC_LinkButton whose DataContext is a WC_WebContent result row; any
        ' other DataContext throws InvalidCastException.
        WC_WPFCommands.WebContent_ViewWebContent(DirectCast(DirectCast(sender, WC_LinkButton).DataContext, WC_WebContent).ContentID)
    End Sub

    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        ' Length is measured before trimming, so "ab " passes and searches for "ab"; all-digit
        ' text such as "12" searches despite being short. Or evaluates both sides.
        If txtQuickSearch.Text.Length >= 3 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            Dim loBackgroundWorker = New WC_WPFBackgroundWorker()
            ' counter used to determine if search results have been updated since the last background run was intiated
            mint_LastRunBackgroundWorkerID += 1

            loBackgroundWorker.ID = mint_LastRunBackgroundWorkerID
            AddHandler loBackgroundWorker.DoWork, AddressOf RunQuickSearch
            AddHandler loBackgroundWorker.RunWorkerCompleted, AddressOf QuickSearchComplete
            Dim lstrSearchArgument As String = txtQuickSearch.Text.Trim
            loBackgroundWorker.RunWorkerAsync(lstrSearchArgument)
        Else
            ' Bumping the ID here invalidates pending searches, so a late result cannot reopen the
            ' list after it was hidden.
            mint_LastRunBackgroundWorkerID += 1
            lstQuickSearchResults.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls; the list travels back through e.Result.
    ''' </summary>
    Private Sub RunQuickSearch(Sender As Object, e As DoWorkEventArgs)
        Dim loWebContentManager = New WC_WebContentManager()
        e.Result = loWebContentManager.GetWebContentKeywordQuickSearch(e.Argument.ToString)
    End Sub

    Private Sub QuickSearchComplete(Sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' check that the background worker thread just completed matches the search query ID stored as a member
        ' if the ID does not match then the ID member must have been updated with a more recent search thread
        If DirectCast(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then
            ' If RunQuickSearch threw, reading e.Result rethrows that error here.
            Dim llstWebContent As List(Of WC_WebContent) = DirectCast(e.Result, List(Of WC_WebContent))
            If llstWebContent.Count = 0 Then
                lstQuickSearchResults.Visibility = Visibility.Collapsed
                pnlNoResults.Visibility = Windows.Visibility.Visible
            Else
                lstQuickSearchResults.Visibility = Visibility.Visible
                pnlNoResults.Visibility = Windows.Visibility.Collapsed
                ' ItemsSource is replaced only for non-empty results; on an empty result the old
                ' items stay but are collapsed.
                lstQuickSearchResults.ItemsSource = llstWebContent
            End If
        End If

    End Sub

    Private Sub lnkViewTemplateManager_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewTemplateManager.Click
        WC_WPFCommands.WebContent_ViewTemplateManager_VersionSpecific()
    End Sub

#End Region '============================================================================================================================================================================

#Region "Button Handlers"
    ''' <summary>
    ''' Despite its name, this handles lnkNewWebContent.
    ''' </summary>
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
