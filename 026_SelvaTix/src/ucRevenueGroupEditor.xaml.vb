' Edits the revenue group table held by a WC_RevenueGroupManager, loading it on a background
' worker when the control loads and binding its view as DataContext. New, delete and cancel change
' the in-memory table directly, and btnSave is enabled when edits are made and disabled after a
' successful save or a cancel. Saving asks for confirmation and runs on a second worker, whose
' completion accepts the changes. On workspace closing, pending changes prompt a yes/no/cancel
' choice that saves, discards or keeps the workspace open.
Imports BelreNo
Imports BeltaNo
Imports System.ComponentModel
Imports System.Windows

Public Class ucRevenueGroupEditor

  Inherits WC_UserControl

  Private mobj_DataManager As New WC_RevenueGroupManager

  Private WithEvents mobj_BackgroundWorker_DataManagerGetData As New WC_WPFBackgroundWorker
  Private WithEvents mobj_BackgroundWorker_DataManagerSaveData As New WC_WPFBackgroundWorker

#Region " Form "

  Private Sub Me_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    ' The IsBusy check keeps a second load from starting while one is still running.
    If mobj_BackgroundWorker_DataManagerGetData.IsBusy <> True Then
      mobj_BackgroundWorker_DataManagerGetData.RunWorkerAsync()
    End If
  End Sub

  Private Sub Me_Closed(sender As Object, e As EventArgs) Handles Me.OnWorkspaceClosing

    ' With no pending changes WorkspaceCanClose is left untouched.
    If WC_Data.DataTableHasChanges(mobj_DataManager.RevenueGroupTable) Then

      Select Case WC_WPFDisplayMessage.DisplayYesNoCancelConfirmation("Do you want to save your changes?", Nothing)
        Case MessageBoxResult.Yes

          Me.WorkspaceCanClose = True
          ' This save runs directly on the calling thread rather than through the save worker.
          mobj_DataManager.Save(mobj_DataManager.RevenueGroupTable)

        Case MessageBoxResult.No

          Me.WorkspaceCanClose = True

        Case MessageBoxResult.Cancel

          Me.WorkspaceCanClose = False
          Exit Sub

      End Select
    End If
  End Sub

#End Region

#Region " Get Data "

  Private Sub mobj_BackgroundWorker_DataManagerGetData_DoWork(sender As Object, e As DoWorkEventArgs) Handles _
  mobj_BackgroundWorker_DataManagerGetData.DoWork

    ' Clearing first keeps a reload from adding the fetched rows on top of the existing ones.
    mobj_DataManager.RevenueGroupTable.Clear()
    mobj_DataManager.FillRevenueGroup(mobj_DataManager.RevenueGroupTable)

  End Sub

  Private Sub mobj_BackgroundWorker_DataManagerGetData_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _
  mobj_BackgroundWorker_DataManagerGetData.RunWorkerCompleted

    ' On a load error the DataContext is not set, so the grid stays unbound.
    If e.Error IsNot Nothing Then
      WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
      Exit Sub
    End If

    Me.DataContext = mobj_DataManager.RevenueGroupView

    ' The editable region is enabled here only when at least one row was loaded.
    If mobj_DataManager.RevenueGroupView.Count > 0 Then brdEditableRegion.IsEnabled = True

  End Sub

#End Region

#Region " Save Data "

  Private Sub mobj_BackgroundWorker_DataManagerSaveData_DoWork(sender As Object, e As DoWorkEventArgs) Handles _
   mobj_BackgroundWorker_DataManagerSaveData.DoWork

    mobj_DataManager.Save(mobj_DataManager.RevenueGroupTable)

  End Sub

  Private Sub mobj_BackgroundWorker_DataManagerSaveData_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _
  mobj_BackgroundWorker_DataManagerSaveData.RunWorkerCompleted

    If e.Error IsNot Nothing Then
      WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")
    Else
      ' AcceptChanges marks every row Unchanged, so a later RejectChanges reverts only to this
      ' saved state.
      mobj_DataManager.RevenueGroupTable.AcceptChanges()
      btnSave.IsEnabled = False
    End If

    ' The view is rebound whether or not the save failed.
    Me.DataContext = mobj_DataManager.RevenueGroupView

  End Sub

#End Region

#Region " Update "

  Private Sub OnDataUpdate()
    btnSave.IsEnabled = True
  End Sub

#End Region

#Region " Save/Delete/New/Cancel "

  Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click

    If WC_WPFDisplayMessage.DisplayYesNoConfirmation("Are you sure you want to save your changes?", Nothing) = MessageBoxResult.Yes Then
      WC_WPFApplicationHelper.ShowStatusProgressBar()
      mobj_BackgroundWorker_DataManagerSaveData.RunWorkerAsync()
      WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
    End If

  End Sub

  Private Sub btnDelete_Click(sender As Object, e As RoutedEventArgs) Handles btnDelete.Click

    If dgData.SelectedItem Is Nothing Then Exit Sub

    ' Deleting a row that was added but never saved removes it from the table outright; other rows
    ' are only marked Deleted until saved.
    CType(dgData.SelectedItem, System.Data.DataRowView).Row.Delete()
    btnSave.IsEnabled = True

  End Sub

  Private Sub btnNew_Click(sender As Object, e As RoutedEventArgs) Handles btnNew.Click

    Dim drv As System.Data.DataRow = mobj_DataManager.RevenueGroupTable.NewRow()
    mobj_DataManager.SetDefaultRowValues(drv)
    mobj_DataManager.RevenueGroupTable.Rows.Add(drv)
    ' Selects the view's last item, where the appended row is expected; with 4 rows before, Count
    ' becomes 5 and index 4 is selected.
    dgData.SelectedItem = mobj_DataManager.RevenueGroupView.Item(mobj_DataManager.RevenueGroupView.Count - 1)

    btnSave.IsEnabled = True
    brdEditableRegion.IsEnabled = True

  End Sub

  Private Sub btnCancel_Click(sender As Object, e As RoutedEventArgs) Handles btnCancel.Click

    ' Restores every row to its last accepted state and drops unsaved new rows.
    mobj_DataManager.RevenueGroupTable.RejectChanges()
    btnSave.IsEnabled = False

  End Sub

#End Region


End Class
