' Drives a task-pane control with a keyword quick search over tasks, plus links that hand off to
' shared task and project commands. Each qualifying text change starts a background worker stamped
' with a new sequence number from a shared counter. The worker fetches matching tasks, and the
' completion handler shows them only if that worker is still the latest one. Results are bound
' through a sorted view. On load, the project links are hidden when the product licence reports no
' projects.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data
Imports BeltaNo


Imports BelreNo
Imports WelviNo

''' <summary>
''' Interaction logic for TaskPane.xaml
''' </summary>
Partial Public Class TaskPane
    Inherits WC_UserControl

    ''' <summary>
    ''' Sequence number of the most recently started search worker; completion handlers compare
    ''' against it so that only the newest search updates the list.
    ''' </summary>
    Private mint_LastRunBackgroundWorkerID As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub UserControl_Load(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally

        Dim oProductLicence As New WC_ProductLicenseManager

        ' The links are only ever collapsed here, never re-shown, so their XAML visibility is the
        ' default for licences with projects.
        If oProductLicence.HasProjects = False Then
            lnkEditProject.Visibility = Windows.Visibility.Collapsed
            lnkNewProject.Visibility = Windows.Visibility.Collapsed
            lnkViewProjectSummary.Visibility = Windows.Visibility.Collapsed
            lnkViewProjectTemplates.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

#Region "Quick Search Text Box"

    ''' <summary>
    ''' Despite its name, this runs on mouse-up rather than focus, so each click in the box selects
    ''' the whole query for retyping.
    ''' </summary>
    Private Sub txtQuickSearch_GotFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles txtQuickSearch.PreviewMouseLeftButtonUp

        txtQuickSearch.SelectAll()

    End Sub

    Private Sub lnkResultsName_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)

        ' The clicked link's DataContext is the bound result row, which is why the cast to WC_Task
        ' is expected to hold.
        Dim lcTaskID As Integer = CType(CType(sender, WC_LinkButton).DataContext, WC_Task).TaskId
        If lcTaskID > 0 Then
            WC_WPFCommands.Task_ViewTask(lcTaskID)
        End If

    End Sub

    Private Sub txtQuickSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.TextChangedEventArgs) Handles txtQuickSearch.TextChanged

        ' Short text hides both the results and the no-results panel unless it is entirely
        ' numeric, so "ab" stops here while "7" still searches.
        If txtQuickSearch.Text.Length < 3 And WC_TextUtilities.IsOnlyNumericCharacters(txtQuickSearch.Text) = False Then

            lstQuickSearchResults.Visibility = Windows.Visibility.Collapsed
            pnlNoResults.Visibility = Windows.Visibility.Collapsed

            Exit Sub

        End If

        Dim lcWorker As New WC_WPFBackgroundWorker

        ' Bumping the counter before starting makes any worker still running out of date; typing
        ' "abc" then "abcd" gives workers 1 and 2, and a late finish by 1 is ignored.
        mint_LastRunBackgroundWorkerID += 1
        lcWorker.ID = mint_LastRunBackgroundWorkerID

        AddHandler lcWorker.DoWork, AddressOf RunQuickSearch
        AddHandler lcWorker.RunWorkerCompleted, AddressOf QuickSearchComplete

        ' The trimmed text is what gets searched, though the length check above used the untrimmed
        ' text.
        lcWorker.RunWorkerAsync(txtQuickSearch.Text.Trim)

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it touches no controls and returns the task list through
    ''' e.Result.
    ''' </summary>
    Private Sub RunQuickSearch(ByVal Sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim oTaskManager As New WC_TaskManager

        e.Result = oTaskManager.GetTaskKeywordQuickSearchResults(CStr(e.Argument))

    End Sub

    Private Sub QuickSearchComplete(ByVal Sender As Object, ByVal e As RunWorkerCompletedEventArgs)

        ' A stale worker's results are dropped entirely, leaving whatever the newest search
        ' showed.
        If CType(Sender, WC_WPFBackgroundWorker).ID = mint_LastRunBackgroundWorkerID Then

            Dim oTaskList As List(Of WC_Task) = CType(e.Result, List(Of WC_Task))

            If oTaskList.Count = 0 Then
                lstQuickSearchResults.Visibility = Windows.Visibility.Collapsed
                pnlNoResults.Visibility = Windows.Visibility.Visible
                Exit Sub
            Else
                lstQuickSearchResults.Visibility = Windows.Visibility.Visible
                pnlNoResults.Visibility = Windows.Visibility.Collapsed
            End If


            ' Sorts by description ascending, and tasks with equal descriptions by due date,
            ' newest first.
            Dim lcView As New CollectionViewSource

            Dim sd1 As SortDescription = New SortDescription
            Dim sd2 As SortDescription = New SortDescription

            sd1.Direction = ListSortDirection.Ascending
            sd1.PropertyName = "Descr"

            sd2.Direction = ListSortDirection.Descending
            sd2.PropertyName = "DateDue"

            lcView.SortDescriptions.Add(sd1)
            lcView.SortDescriptions.Add(sd2)

            lcView.Source = oTaskList

            lstQuickSearchResults.ItemsSource = lcView.View

        End If

    End Sub

#End Region

    Private Sub lnkNewTask_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkNewTask.Click

        WC_WPFCommands.Task_NewTask(0)

    End Sub

    Private Sub lnkOpenTask_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkOpenTask.Click

        WC_WPFCommands.Task_FindTask()

    End Sub

    Private Sub lnkNewProject_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkNewProject.Click

        WC_WPFCommands.Project_NewProject()

    End Sub

    Private Sub lnkEditProject_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles lnkEditProject.Click

        WC_WPFCommands.Project_FindProject()

    End Sub

    Private Sub lnkViewProjectTemplates_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectTemplates.Click

        WC_WPFCommands.Project_ViewProjectTemplates()

    End Sub

    Private Sub lnkViewProjectSummary_Click(sender As Object, e As RoutedEventArgs) Handles lnkViewProjectSummary.Click

        WC_WPFCommands.Project_ViewProjectSummary()

    End Sub

End Class
