Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports BelreNo
Imports WelviNo
Imports SelvaTix.WC_WPFCommands
Imports BeltaNo


''' <summary>
''' Interaction logic for TaskPane.xaml
''' </summary>
Public Class ucTaskPane

  Inherits WC_UserControl

  ''' <summary>
  ''' ID of the most recently started search. Only the worker holding this ID may update the list,
  ''' so late results from older searches are discarded.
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
  '''   When the user controls the focus.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub txtQuickSearch_GotFocus(sender As Object, e As RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp
    ' Selecting all on mouse-up lets a click followed by typing replace the whole previous query.
    txtQuickSearch.SelectAll()
  End Sub

  ''' <summary>
  '''   Results name clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkResultsName_Click(sender As Object, e As RoutedEventArgs)
    ' Each list item's DataContext is the WC_Task itself, bound through the sorted
    ' CollectionViewSource view.
    Dim lp_Task As WC_Task = CType(CType(sender, WC_LinkButton).DataContext, WC_Task)
    Dim lint_TaskId As Integer = lp_Task.TaskId

    ' Tasks without a positive ID are not opened.
    If lint_TaskId > 0 Then
      Task_ViewTask(lint_TaskId)
    End If

  End Sub

  ''' <summary>
  '''   Quick search bar text is changing.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="TextChangedEventArgs" /> instance containing the event data.</param>
  Private Sub txtQuickSearch_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtQuickSearch.TextChanged
    ' Digit-only text searches even below three characters. Or is not short-circuiting, so the
    ' numeric check runs on every change.
    If txtQuickSearch.Text.Length >= 3 Or WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) Then
      Dim lob_Worker As New WC_WPFBackgroundWorker()

      ' Increment before starting, so this worker carries the newest ID.
      mint_LastRunBackgroundWorkerID += 1

      lob_Worker.ID = mint_LastRunBackgroundWorkerID

      AddHandler lob_Worker.DoWork, AddressOf RunQuickSearch
      AddHandler lob_Worker.RunWorkerCompleted, AddressOf QuickSearchComplete

      lob_Worker.RunWorkerAsync(txtQuickSearch.Text.Trim)
    Else
      ' Both result areas are hidden, so no stale "no results" message remains for text that does
      ' not qualify.
      lstQuickSearchResults.Visibility = Visibility.Collapsed
      pnlNoResults.Visibility = Visibility.Collapsed
    End If

  End Sub

  ''' <summary>
  '''   Runs the quick search search.
  ''' </summary>
  ''' <param name="Sender">The sender.</param>
  ''' <param name="e">The <see cref="DoWorkEventArgs" /> instance containing the event data.</param>
  Private Sub RunQuickSearch(Sender As Object, e As DoWorkEventArgs)
    ' Runs off the UI thread and must not touch controls. A fresh manager per run keeps concurrent
    ' searches independent.
    Dim lp_TaskManager As New WC_TaskManager()

    e.Result = lp_TaskManager.GetTaskKeywordQuickSearchResults(e.Argument.ToString)
  End Sub

  ''' <summary>
  '''   Quick search has completed.
  ''' </summary>
  ''' <param name="Sender">The sender.</param>
  ''' <param name="e">The <see cref="RunWorkerCompletedEventArgs" /> instance containing the event data.</param>
  Private Sub QuickSearchComplete(Sender As Object, e As RunWorkerCompletedEventArgs)

    ' Results from superseded searches are dropped.
    If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then
      Dim lp_Tasks As List(Of WC_Task) = CType(e.Result, List(Of WC_Task))

      ' An empty list shows the no-results panel instead of an empty list box.
      If lp_Tasks.Count = 0 Then
        lstQuickSearchResults.Visibility = Visibility.Collapsed
        pnlNoResults.Visibility = Visibility.Visible
      Else
        lstQuickSearchResults.Visibility = Visibility.Visible
        pnlNoResults.Visibility = Visibility.Collapsed

        ' A new view per result sorts for display only; the list order itself is unchanged.
        Dim lp_CollectionViewSource As CollectionViewSource = New CollectionViewSource
        Dim sortDescrDueDate As System.ComponentModel.SortDescription
        Dim sortDescrTaskText As System.ComponentModel.SortDescription

        sortDescrDueDate = New SortDescription()
        sortDescrTaskText = New SortDescription()

        ' Sorted by Descr ascending first, then DateDue descending among equal Descr. For example,
        ' "A" due day 1, "B" due day 2 and "A" due day 5 display as A (day 5), A (day 1), B.
        sortDescrDueDate.Direction = ListSortDirection.Ascending
        sortDescrDueDate.PropertyName = "Descr"
        sortDescrTaskText.Direction = ListSortDirection.Descending
        sortDescrTaskText.PropertyName = "DateDue"

        lp_CollectionViewSource.SortDescriptions.Add(sortDescrDueDate)
        lp_CollectionViewSource.SortDescriptions.Add(sortDescrTaskText)

        lp_CollectionViewSource.Source = lp_Tasks

        lstQuickSearchResults.ItemsSource = lp_CollectionViewSource.View
      End If
    End If

  End Sub

  ''' <summary>
  '''   New task clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkNewTask_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewTask.Click
    Task_NewTask(0)
  End Sub

  ''' <summary>
  '''   Open task event.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkOpenTask_Click(sender As Object, e As RoutedEventArgs) Handles lnkOpenTask.Click
    Task_FindTask()
  End Sub

  ''' <summary>
  '''   New project clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkNewProject_Click(sender As Object, e As RoutedEventArgs) Handles lnkNewProject.Click
    Project_NewProject()
  End Sub

  ''' <summary>
  '''   Edit project clicked.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkEditProject_Click(sender As Object, e As RoutedEventArgs) Handles lnkEditProject.Click
    Project_FindProject()
  End Sub

  ''' <summary>
  '''   View project templates.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkViewProjectTemplates_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectTemplates.Click
    Project_ViewProjectTemplates()
  End Sub

  ''' <summary>
  '''   View project Summary.
  ''' </summary>
  ''' <param name="sender">The sender.</param>
  ''' <param name="e">The <see cref="RoutedEventArgs" /> instance containing the event data.</param>
  Private Sub lnkViewProjectSummary_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectSummary.Click
    Project_ViewProjectSummary()
  End Sub

End Class
