' A WPF revenue pane runs a background search as the user types and offers links that start
' invoice, payment, posting and adjustment commands. Digits-only text searches invoices and shows
' the rows through a DataView. Other text searches profiles and shows a list of WC_Profile
' objects. Each search takes an ID from a shared counter, and the completion handlers ignore any
' worker whose ID is not the latest. The result-row links read the clicked item's data context to
' get the profile or invoice they pass on.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

''' <summary>
'''   Interaction logic for RevenuePane.xaml
''' </summary>
Public Class RevenuePane
    Inherits WC_UserControl

    ''' <summary>
    ''' Counts the searches started. The newest worker carries this value, and it starts at 0, so
    ''' the first search gets ID 1.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Int32 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Overrides"

    Private Sub UserControl_Load(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally
    End Sub

#End Region

#Region "Quick Search"

    ''' <summary>
    ''' Despite its name, this handles PreviewMouseLeftButtonUp. A click selects the whole query, so
    ''' the next keystrokes replace it.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp

        txtQuickSearch.SelectAll()

    End Sub

    ''' <summary>
    ''' Numeric results are DataView rows, so the profile ID is read by column name from the row's
    ''' DataRowView.
    ''' </summary>
    Private Sub lnkResultsNameNumeric_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Profile_ViewProfile(
            CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("Invoice_ProfileID"))

    End Sub

    ''' <summary>
    ''' Text results are bound WC_Profile objects, so the ID is read from the object's property.
    ''' </summary>
    Private Sub lnkResultsNameText_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Profile_ViewProfile(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)

    End Sub

    Private Sub lnkResultsNumericViewInvoice_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Invoice_ViewInvoice(
            CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("Invoice_InvoiceNum"))

    End Sub

    Private Sub lnkResultsNumericCreatePayment_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Payment_NewPaymentForInvoice(
            CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("Invoice_InvoiceNum"))

    End Sub

    Private Sub lnkResultsTextNewInvoice_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Invoice_NewInvoice(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)

    End Sub

    Private Sub lnkResultsTextNewPayment_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Payment_NewPayment(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)

    End Sub

    Private Sub lnkResultsTextViewTransactions_Click(sender As Object, e As RoutedEventArgs)

        WC_WPFCommands.Profile_ViewProfileTransactions(CType(CType(sender, WC_LinkButton).DataContext, WC_Profile).ProfileId)

    End Sub

    Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
        ' Digits-only text starts a search at any length, while other text needs at least three
        ' characters, counted before trimming.
        If txtQuickSearch.Text.Length >= 3 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
            Dim WorkerThread As New WC_WPFBackgroundWorker

            ' For example, after three qualifying keystrokes the latest ID is 3. If workers 1 and
            ' 2 finish after that, their completion handlers see a different ID and drop their
            ' results.
            mint_LastRunBackgroundWorkerID += 1
            WorkerThread.ID = mint_LastRunBackgroundWorkerID

            ' The trimmed text both picks the search kind and becomes the worker argument. The
            ' DoWork handlers therefore read e.Argument instead of the text box.
            Dim strQuickSearchText As String = txtQuickSearch.Text.Trim

            If WC_TextUtilities.IsOnlyNumericCharacters(strQuickSearchText) Then
                AddHandler WorkerThread.DoWork, AddressOf RunQuickSearchNumeric
                AddHandler WorkerThread.RunWorkerCompleted, AddressOf QuickSearchCompleteNumeric
            Else
                AddHandler WorkerThread.DoWork, AddressOf RunQuickSearchText
                AddHandler WorkerThread.RunWorkerCompleted, AddressOf QuickSearchCompleteText
            End If

            ' Only the DoWork and completion handlers wired just above run for this worker, so
            ' numeric and text results never meet the wrong handler.
            WorkerThread.RunWorkerAsync(strQuickSearchText)
        Else
            lstQuickSearchResultsNumeric.Visibility = Visibility.Collapsed
            lstQuickSearchResultsText.Visibility = Visibility.Collapsed
            pnlNoResults.Visibility = Visibility.Collapsed
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker's thread. Whatever it puts in e.Result is read by
    ''' QuickSearchCompleteNumeric as a DataTable.
    ''' </summary>
    Private Sub RunQuickSearchNumeric(ByVal Sender As Object, ByVal e As DoWorkEventArgs)

        Dim InvoiceManager As New WC_RevenueManager

        e.Result = InvoiceManager.GetInvoiceKeywordQuickSearch(e.Argument.ToString)


    End Sub

    ''' <summary>
    ''' Its e.Result is read by QuickSearchCompleteText as a List(Of WC_Profile).
    ''' </summary>
    Private Sub RunQuickSearchText(ByVal Sender As Object, ByVal e As DoWorkEventArgs)

        Dim ProfileManager As New WC_ProfileManager

        e.Result = ProfileManager.GetProfileKeywordQuickSearchResults(e.Argument.ToString, False)


    End Sub

    Private Sub QuickSearchCompleteNumeric(ByVal Sender As Object, _
                                    ByVal e As RunWorkerCompletedEventArgs)
        ' Stale check: results are applied only if no newer search has started since this worker
        ' was created.
        If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then

            Dim dtbProfileList As DataTable = e.Result

            Dim dvwProfileList As DataView = dtbProfileList.DefaultView

            ' An empty result hides the numeric list and shows the no-results panel instead.
            If dvwProfileList.Count = 0 Then
                lstQuickSearchResultsNumeric.Visibility = Visibility.Collapsed
                pnlNoResults.Visibility = Visibility.Visible
            Else
                lstQuickSearchResultsNumeric.Visibility = Visibility.Visible
                pnlNoResults.Visibility = Visibility.Collapsed
                ' Binding the table's default view makes each item a DataRowView, which is the
                ' data context the numeric link handlers cast to.
                lstQuickSearchResultsNumeric.ItemsSource = dvwProfileList
            End If
        End If

    End Sub

    Private Sub QuickSearchCompleteText(ByVal Sender As Object,
                               ByVal e As RunWorkerCompletedEventArgs)
        ' Same stale-result check as the numeric path, using the same shared counter.
        If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then

            Dim lstList As List(Of WC_Profile) = e.Result

            If lstList.Count = 0 Then
                lstQuickSearchResultsText.Visibility = Visibility.Collapsed
                pnlNoResults.Visibility = Visibility.Visible
            Else
                lstQuickSearchResultsText.Visibility = Visibility.Visible
                pnlNoResults.Visibility = Visibility.Collapsed
                ' Each list item's data context is then a WC_Profile, as the text link handlers
                ' expect.
                lstQuickSearchResultsText.ItemsSource = lstList
            End If
        End If
    End Sub

#End Region

#Region "PerformAction Links"

    ''' <summary>
    ''' These action links pass no argument to the shared commands, unlike the result-row links,
    ''' which pass an ID or invoice number.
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

#End Region

End Class
