' Maintains a grid of job rows backed by the jobs manager's table, with user and job-type
' dropdowns. When the control loads, a background worker fetches the job types, fills the users
' collection and reloads the jobs table, and its completion handler binds these to the dropdowns
' and the DataContext. New and Delete change the table in memory and enable Save. Save asks for
' confirmation and then hands the write to a second worker. When the workspace closes with unsaved
' changes, the user chooses to save, discard or cancel the close.
Option Explicit On
Option Infer Off
Option Strict On


Imports BeltaNo
Imports BelreNo

Public Class ucJobs
    Inherits BeltaNo.WC_UserControl

#Region "Class level variables"
    ''' <summary>
    ''' Owns JobsTable and JobsView, which the grid, both workers and the button handlers all share.
    ''' </summary>
    Private mobj_JobsManager As New WC_JobsManager
    Private mobj_UserManager As New WC_UserManager

    Private WithEvents mobj_BackgroundWorker_JobsManagerGetData As New WC_WPFBackgroundWorker
    Private WithEvents mobj_BackgroundWorker_JobsManagerSaveData As New WC_WPFBackgroundWorker
    ''' <summary>
    ''' Written in DoWork on the worker and read in the completion handler once the load has
    ''' finished.
    ''' </summary>
    Private mlst_JobTypes As List(Of String)
#End Region

#Region "Constructors"
    Sub New()

        Me.InitializeComponent()

    End Sub
#End Region

#Region "Base Class Override Methods"
    Private Sub Me_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Me.mobj_BackgroundWorker_JobsManagerGetData.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Sets WorkspaceCanClose only when the table has changes. Answering Yes saves synchronously on
    ''' this thread, before the close goes ahead.
    ''' </summary>
    Private Sub Me_Closed(sender As Object, e As EventArgs) Handles Me.OnWorkspaceClosing
        If WC_Data.DataTableHasChanges(Me.mobj_JobsManager.JobsTable) Then
            Select Case WC_WPFDisplayMessage.DisplayYesNoCancelConfirmation("Do you want to save your changes?", Nothing)
                Case Windows.MessageBoxResult.Yes
                    Me.WorkspaceCanClose = True
                    Me.mobj_JobsManager.SaveJobs(mobj_JobsManager.JobsTable)
                Case Windows.MessageBoxResult.No
                    Me.WorkspaceCanClose = True
                Case Windows.MessageBoxResult.Cancel
                    Me.WorkspaceCanClose = False
            End Select
        End If
    End Sub
#End Region

#Region "mobj_BackgroundWorker_JobsManagerGetData Event Procedures"
    Private Sub mobj_BackgroundWorker_JobsManagerGetData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_JobsManagerGetData.DoWork
        Me.mlst_JobTypes = Me.mobj_JobsManager.GetJobTypes()
        Me.mobj_UserManager.FillUsersCollection(Me.mobj_UserManager.UsersCollection)
        ' Emptying the table first means the fill starts from no rows rather than adding to rows
        ' from an earlier load.
        Me.mobj_JobsManager.JobsTable.Clear()
        Me.mobj_JobsManager.FillJobs(Me.mobj_JobsManager.JobsTable)
    End Sub
    Private Sub mobj_BackgroundWorker_JobsManagerGetData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_JobsManagerGetData.RunWorkerCompleted
        ' On error nothing is bound, so the dropdowns and grid keep whatever sources they had
        ' before.
        If e.Error IsNot Nothing Then
            Call WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            Me.ddUser.ItemsSource = Me.mobj_UserManager.UsersCollection
            Me.ddJobType.ItemsSource = Me.mlst_JobTypes
            Me.DataContext = Me.mobj_JobsManager.JobsView
        End If
    End Sub
#End Region

#Region "mobj_BackgroundWorker_JobsManagerSaveData Event Procedures"
    Private Sub mobj_BackgroundWorker_JobsManagerSaveData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_JobsManagerSaveData.DoWork
        mobj_JobsManager.SaveJobs(Me.mobj_JobsManager.JobsTable)
    End Sub

    Private Sub mobj_BackgroundWorker_JobsManagerSaveData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_JobsManagerSaveData.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
        Else
            ' AcceptChanges marks every row Unchanged, so the saved edits no longer count as
            ' pending changes.
            Me.mobj_JobsManager.JobsTable.AcceptChanges()
            Me.btnSave.IsEnabled = False

        End If
        ' The DataContext is rebound whether the save succeeded or failed.
        Me.DataContext = Me.mobj_JobsManager.JobsView
    End Sub
#End Region

#Region "Private Methods"
    Private Sub OnDataUpdate()
        Me.btnSave.IsEnabled = True
    End Sub
#End Region

#Region "Private Event Procedures"
    Private Sub btnSave_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnSave.Click
        If WC_WPFDisplayMessage.DisplayYesNoConfirmation("Are you sure you want to save your changes?", Nothing) = Windows.MessageBoxResult.Yes Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            mobj_BackgroundWorker_JobsManagerSaveData.RunWorkerAsync()
            WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnDelete.Click
        ' With no row selected, the click does nothing and Save keeps its current state.
        If Me.dgData.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ' The cast assumes the grid's selected item is a DataRowView; any other item would make
        ' DirectCast throw.
        Dim roData As DataRow = DirectCast(Me.dgData.SelectedItem, DataRowView).Row
        mobj_JobsManager.JobsTable.Rows.Remove(roData)
        Me.btnSave.IsEnabled = True
    End Sub

    Private Sub btnNew_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnNew.Click
        Dim roData As DataRow = Me.mobj_JobsManager.JobsTable.NewRow

        Me.mobj_JobsManager.SetDefaultRowValues(roData)

        mobj_JobsManager.JobsTable.Rows.Add(roData)
        ' Selects the last item in the view on the assumption that the appended row sorts last;
        ' with 5 rows in the view, index 4 is chosen.
        Me.dgData.SelectedItem = Me.mobj_JobsManager.JobsView(Me.mobj_JobsManager.JobsView.Count - 1)
        Me.btnSave.IsEnabled = True
    End Sub

#End Region

End Class
