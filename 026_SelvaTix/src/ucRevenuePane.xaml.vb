' Shows a revenue pane whose quick-search box looks up either invoices or profiles as the user
' types, and whose links hand off to shared commands. Each edit that passes the length-or-digits
' test starts a background worker stamped with a fresh ID. All-digit trimmed text is searched as
' invoice numbers and returns a DataTable; other text is searched as profiles and returns a list.
' The completion handlers compare the worker's ID with the latest one, so only the newest search
' updates the result lists or the no-results panel. The result-row links read IDs from whatever
' item each list row is bound to.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports BeltaNo

Public Class ucRevenuePane
    Inherits WC_UserControl

    ''' <summary>
    ''' Counts searches started, and each worker gets the incremented value. If "123" runs as ID 1
    ''' and "1234" as ID 2, a late finish by worker 1 fails the check against 2 and its results are
    ''' dropped.
    ''' </summary>
    Dim mint_LastRunBackgroundWorkerID As Integer = 0

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

    End Sub

    ''' <summary>
    ''' Handled on left-button release rather than on focus, so each click in the box selects its
    ''' whole text for overtyping.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
        txtQuickSearch.SelectAll()
    End Sub

    ''' <summary>
    ''' The numeric list binds rows of a DataView, so its links read columns from a DataRowView; the
    ''' text list binds WC_Profile objects, so those links read ProfileId directly.
    ''' </summary>
    Private Sub lnkResultsNameNumeric_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfile(CInt(CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, DataRowView).Item("Invoice_ProfileID")))
    End Sub
    Private Sub lnkResultsNameText_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, BeltaNo.WC_LinkButton).DataContext, WelviNo.WC_Profile).ProfileId)
    End Sub
    Private Sub lnkResultsNumericViewInvoice_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Invoice_ViewInvoice(CInt(CType(CType(sender, WC_LinkButton).DataContext, DataRowView).Item("Invoice_InvoiceNum")))
    End Sub

    Private Sub lnkResultsNumericCreatePayment_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Payment_NewPaymentForInvoice(CInt(CType(CType(sender, WC_LinkButton).DataContext, DataRowView).Item("Invoice_InvoiceNum")))
    End Sub

    Private Sub lnkResultsTextNewInvoice_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Invoice_NewInvoice(CType(CType(sender, WC_LinkButton).DataContext, WelviNo.WC_Profile).ProfileId)
    End Sub

    Private Sub lnkResultsTextNewPayment_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Payment_NewPayment(CType(CType(sender, WC_LinkButton).DataContext, WelviNo.WC_Profile).ProfileId)
    End Sub

    Private Sub lnkResultsTextViewTransactions_Click(sender As Object, e As RoutedEventArgs)
        WC_WPFCommands.Profile_ViewProfileTransactions(CType(CType(sender, WC_LinkButton).DataContext, WelviNo.WC_Profile).ProfileId)
    End Sub

    ''' <summary>
    ''' The length test uses the untrimmed text, so an all-digit entry is searched even below three
    ''' characters, while the numeric-or-text choice below uses the trimmed text.
    ''' </summary>
    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        'Run quick search
        If txtQuickSearch.Text.Length >= 3 Or BelreNo.WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            Dim BackgroundWorker As WC_WPFBackgroundWorker = New WC_WPFBackgroundWorker
            mint_LastRunBackgroundWorkerID += 1
            BackgroundWorker.ID = mint_LastRunBackgroundWorkerID
            Dim TrimmedText As String = txtQuickSearch.Text.Trim
            If BelreNo.WC_TextUtilities.IsOnlyNumericCharacters(TrimmedText) Then
                AddHandler BackgroundWorker.DoWork, AddressOf RunQuickSearchNumeric
                AddHandler BackgroundWorker.RunWorkerCompleted, AddressOf QuickSearchCompleteNumeric
            Else
                AddHandler BackgroundWorker.DoWork, AddressOf RunQuickSearchText
                AddHandler BackgroundWorker.RunWorkerCompleted, AddressOf QuickSearchCompleteText
            End If
            ' The trimmed text travels as the worker argument and is read back as e.Argument in
            ' the DoWork handlers.
            BackgroundWorker.RunWorkerAsync(TrimmedText)
        Else
            ' Short non-numeric text hides every result area instead of leaving earlier results on
            ' screen.
            lstQuickSearchResultsNumeric.Visibility = Visibility.Collapsed
            lstQuickSearchResultsText.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Visibility.Collapsed
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker, and a new manager is created for each search rather than shared between
    ''' overlapping workers.
    ''' </summary>
    Private Sub RunQuickSearchNumeric(ByVal Sender As Object, ByVal e As DoWorkEventArgs)
        Dim RevenueManager As New BelreNo.WC_RevenueManager
        e.Result = RevenueManager.GetInvoiceKeywordQuickSearch(e.Argument.ToString)
    End Sub

    Private Sub RunQuickSearchText(ByVal Sender As Object, ByVal e As DoWorkEventArgs)
        Dim ProfileManager As New BelreNo.WC_ProfileManager
        e.Result = ProfileManager.GetProfileKeywordQuickSearchResults(e.Argument.ToString, False)
    End Sub

    Private Sub QuickSearchCompleteNumeric(ByVal Sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' Stale workers return here before touching any control.
        If CType(Sender, WC_WPFBackgroundWorker).ID <> mint_LastRunBackgroundWorkerID Then Return
        Dim QuickSearchResults As DataView = CType(e.Result, DataTable).DefaultView
        ' An empty table hides the invoice list and shows the no-results panel instead of binding
        ' an empty list.
        If QuickSearchResults.Count = 0 Then
            lstQuickSearchResultsNumeric.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Visibility.Visible
            Return
        End If
        lstQuickSearchResultsNumeric.Visibility = Visibility.Visible
        pnlNoResults.Visibility = Visibility.Collapsed
        lstQuickSearchResultsNumeric.ItemsSource = QuickSearchResults
    End Sub

    Private Sub QuickSearchCompleteText(ByVal Sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        If CType(Sender, WC_WPFBackgroundWorker).ID <> mint_LastRunBackgroundWorkerID Then Return
        Dim QuickSearchResults As List(Of WelviNo.WC_Profile) = CType(e.Result, List(Of WelviNo.WC_Profile))
        If QuickSearchResults.Count = 0 Then
            lstQuickSearchResultsText.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Visibility.Visible
            Return
        End If
        lstQuickSearchResultsText.Visibility = Visibility.Visible
        pnlNoResults.Visibility = Visibility.Collapsed
        lstQuickSearchResultsText.ItemsSource = QuickSearchResults
    End Sub

    ''' <summary>
    ''' These toolbar links call the commands with no arguments, unlike the result-row links, which
    ''' pass an ID from the bound item.
    ''' </summary>
    Private Sub lnkFindInvoices_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindInvoices.Click
        WC_WPFCommands.Invoice_FindInvoices()
    End Sub

    Private Sub lnkNewInvoice_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewInvoice.Click
        WC_WPFCommands.Invoice_NewInvoice()
    End Sub

    Private Sub lnkApplyPayment_Click(sender As Object, e As RoutedEventArgs) Handles lnkApplyPayment.Click
        WC_WPFCommands.Payment_NewPayment()
    End Sub

    Private Sub lnkPost_Click(sender As Object, e As RoutedEventArgs) Handles lnkPost.Click
        WC_WPFCommands.Transaction_PostTransactions()
    End Sub

    Private Sub lnkAutoGenerateInvoices_Click(sender As Object, e As RoutedEventArgs) Handles lnkAutoGenerateInvoices.Click
        WC_WPFCommands.Invoice_AutoGenerateInvoices()
    End Sub

    Private Sub lnkAdjustmentWizard_Click(Sender As Object, e As RoutedEventArgs) Handles lnkAdjustmentWizard.Click
        WC_WPFCommands.Adjustments_AdjustmentWizard()
    End Sub
End Class
