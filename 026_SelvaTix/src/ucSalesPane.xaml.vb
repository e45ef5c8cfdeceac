Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports SelvaTix.WC_WPFCommands
Imports BeltaNo


''' <summary>
''' Interaction logic for SalesPane.xaml
''' </summary>
Public Class ucSalesPane

  Inherits WC_UserControl

  ''' <summary>
  ''' ID of the most recently started search. Each qualifying keystroke starts a new worker, and
  ''' only the result of the worker holding this ID is shown, so a slower, older search cannot
  ''' overwrite newer results.
  ''' </summary>
  Private mint_LastRunBackgroundWorkerID As Integer = 0

  Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  '''   User control loaded.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub UserControl_Load(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.LoadedInitally

  End Sub

  ''' <summary>
  '''   Results name clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
    ' Each list item's DataContext is a DataRowView from the DataView set as ItemsSource, so the
    ' SalesOpportunity_ProfileID column must be present and convertible to Integer.
    Profile_ViewProfileContacts(CInt(CType(CType(sender, WC_LinkButton).DataContext, DataRowView)("SalesOpportunity_ProfileID")))
  End Sub

  ''' <summary>
  '''   Quick search bar text is changing.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="TextChangedEventArgs" /> instance containing the event data.</param>
  Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
    ' The length test uses the untrimmed text, while the trimmed text is what gets searched.
    If txtQuickSearch.Text.Length >= 3 Then
      Dim lob_Worker As New WC_WPFBackgroundWorker()

      ' Increment before starting, so this worker carries the newest ID and every earlier worker
      ' becomes stale.
      mint_LastRunBackgroundWorkerID += 1

      lob_Worker.ID = mint_LastRunBackgroundWorkerID

      AddHandler lob_Worker.DoWork, AddressOf RunQuickSearch
      AddHandler lob_Worker.RunWorkerCompleted, AddressOf QuickSearchComplete

      ' Several workers may run at once. Each has its own handlers, and QuickSearchComplete tells
      ' them apart by ID.
      lob_Worker.RunWorkerAsync(txtQuickSearch.Text.Trim)
    Else
      lstQuickSearchResults.Visibility = Visibility.Collapsed
    End If

  End Sub

  ''' <summary>
  '''   Runs the quick search search.
  ''' </summary>
  ''' <param name="Sender">The sender.</param>
  ''' <param name="e">The <see cref="DoWorkEventArgs" /> instance containing the event data.</param>
  Private Sub RunQuickSearch(Sender As Object, e As DoWorkEventArgs)
    ' Runs off the UI thread, so it must not touch controls. A fresh manager per run keeps
    ' concurrent searches from sharing state.
    Dim lp_SalesOppManager As New WC_SalesOpportunityManager

    lp_SalesOppManager.SalesOpportunityKeywordQuickSearch(e.Argument.ToString)

    e.Result = lp_SalesOppManager.SalesOpportunityKeywordQuickSearchResults
  End Sub

  ''' <summary>
  '''   Quick search has completed.
  ''' </summary>
  ''' <param name="Sender">The sender.</param>
  ''' <param name="e">The <see cref="RunWorkerCompletedEventArgs" /> instance containing the event data.</param>
  Private Sub QuickSearchComplete(Sender As Object, e As RunWorkerCompletedEventArgs)

    ' Results from superseded searches are dropped.
    If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then
      Dim lp_SalesOpportunities As DataView = CType(e.Result, DataView)

      ' An empty result hides the list but leaves the previous ItemsSource bound.
      If lp_SalesOpportunities.Count = 0 Then
        lstQuickSearchResults.Visibility = Visibility.Collapsed
      Else
        lstQuickSearchResults.Visibility = Visibility.Visible

        lstQuickSearchResults.ItemsSource = lp_SalesOpportunities
      End If
    End If

  End Sub

  ''' <summary>
  '''   New sales opp clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkNewSalesOpp_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewSalesOpp.Click
    SalesOpportunity_NewSalesOpportunity()
  End Sub

  ''' <summary>
  '''   Find sales opp event.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkFindSalesOpp_Click(sender As Object, e As RoutedEventArgs) Handles lnkFindSalesOpp.Click
    SalesOpportunity_NewSalesOpportunity()
  End Sub

  ''' <summary>
  '''   New prospect clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkNewProspect_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewProspect.Click
    Profile_NewProspect()
  End Sub

End Class
