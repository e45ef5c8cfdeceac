' Loads association records and the list of states on one background worker, then binds the
' records as the control's data context and fills the state drop-down. A second worker saves a
' snapshot of the same collection. The save button is disabled after loading and after each save,
' and enabled only when OnDataUpdate marks the data as modified. When the workspace is closing,
' unsaved changes trigger a Yes/No/Cancel prompt that decides whether it may close. Facebook and
' Twitter URL boxes are normalized to carry a scheme when they lose focus.
Imports System.Collections.ObjectModel
Imports System.Windows

Public Class ucAssociationInfo

    ''' <summary>
    ''' The single collection instance used as the DataContext; loaded records are added into it,
    ''' and saves send a copy of it.
    ''' </summary>
    Private mcol_AssociationInfoCollection As New ObservableCollection(Of WelviNo.WC_AssociationInfo)
    ''' <summary>
    ''' Shared by the load and save workers, so its calls run on background threads.
    ''' </summary>
    Private mobj_AssociationInfoManager As New BelreNo.WC_AssociationInfoManager
    Private WithEvents mobj_BackgroundWorker_AssociationInfoManagerGetData As New WC_WPFBackgroundWorker
    Private WithEvents mobj_BackgroundWorker_AssociationInfoManagerSaveData As New WC_WPFBackgroundWorker

    ''' <summary>
    ''' Written on the worker thread in the load DoWork and read on the UI thread only in the load
    ''' completion handler.
    ''' </summary>
    Private mlst_States As List(Of String)
    ''' <summary>
    ''' Save stays disabled until an edit calls OnDataUpdate.
    ''' </summary>
    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.LoadedInitally

        Me.mobj_BackgroundWorker_AssociationInfoManagerGetData.RunWorkerAsync()
        Me.btnSave.IsEnabled = False


    End Sub

    'An event fired when window is closed
    Private Sub Me_Closed(sender As Object, e As System.EventArgs) Handles Me.OnWorkspaceClosing

        ' When the collection reports no changes, no prompt is shown and WorkspaceCanClose is left
        ' unchanged.
        If WelviNo.WC_DataStructureBase.ObjectCollectionHasChanges(Me.mcol_AssociationInfoCollection) = True Then

            Dim objMessageResult As MessageBoxResult = WC_WPFDisplayMessage.DisplayYesNoCancelConfirmation("Do you want to save your changes?", Nothing)

            Select Case objMessageResult

                Case MessageBoxResult.Yes
                    WC_WPFApplicationHelper.ShowStatusProgressBar()
                    Me.mobj_BackgroundWorker_AssociationInfoManagerSaveData.RunWorkerAsync()
                    WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
                    Me.WorkspaceCanClose = True
                Case MessageBoxResult.No

                    Me.WorkspaceCanClose = True

                ' Cancel keeps the workspace open.
                Case MessageBoxResult.Cancel
                    Me.WorkspaceCanClose = False
            End Select

        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As RoutedEventArgs) Handles btnSave.Click
        If WC_WPFDisplayMessage.DisplayYesNoConfirmation("Are you sure you want to save this data?", Nothing) = MessageBoxResult.Yes Then
            WC_WPFApplicationHelper.ShowStatusProgressBar()
            Me.mobj_BackgroundWorker_AssociationInfoManagerSaveData.RunWorkerAsync()
            WC_WPFApplicationHelper.StopStatusProgressBar_DefaultPause()
            ' Disabled at once; if the save fails, it stays disabled until the next OnDataUpdate.
            Me.btnSave.IsEnabled = False
        End If
    End Sub

    Private Sub mobj_BackgroundWorker_AssociationInfoManagerGetData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_AssociationInfoManagerGetData.DoWork
        ' Runs off the UI thread: states go into the field, records go back through e.Result.
        Me.mlst_States = BelreNo.WC_RegionHelper.GetStates
        e.Result = Me.mobj_AssociationInfoManager.GetAssociationInfoList

    End Sub

    Private Sub mobj_BackgroundWorker_AssociationInfoManagerGetData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_AssociationInfoManagerGetData.RunWorkerCompleted

        ' On error, neither the states nor the records are bound.
        If e.Error IsNot Nothing Then

            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")

        Else
            Me.ddState.ItemsSource = Me.mlst_States

            ' Records are appended to the existing collection instance rather than replacing it.
            For Each objAssociationInfo As WelviNo.WC_AssociationInfo In CType(e.Result, List(Of WelviNo.WC_AssociationInfo))
                Me.mcol_AssociationInfoCollection.Add(objAssociationInfo)
            Next
            Me.DataContext = Me.mcol_AssociationInfoCollection


        End If

    End Sub
    Private Sub mobj_BackgroundWorker_AssociationInfoManagerSaveData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles mobj_BackgroundWorker_AssociationInfoManagerSaveData.DoWork

        ' ToList hands the manager a separate list rather than the observable collection itself.
        Me.mobj_AssociationInfoManager.Save(Me.mcol_AssociationInfoCollection.ToList)

    End Sub
    Private Sub mobj_BackgroundWorker_AssociationInfoManagerSaveData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mobj_BackgroundWorker_AssociationInfoManagerSaveData.RunWorkerCompleted

        If e.Error IsNot Nothing Then

            WC_WPFDisplayMessage.DisplayErrorMessage(e.Error, "")

        Else
            Me.btnSave.IsEnabled = False
        End If
    End Sub

    Private Sub OnDataUpdate()
        ' Only the first record is flagged, whichever field changed, so at least one record must
        ' be loaded.
        Me.mcol_AssociationInfoCollection.Item(0).ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
        Me.btnSave.IsEnabled = True
    End Sub

    Private Sub txtFacebookURL_TextChanged(sender As Object, e As RoutedEventArgs) Handles txtFacebookURL.LostFocus
        If Me.txtFacebookURL.Text.ToLower.Trim.StartsWith("http://") = False And Me.txtFacebookURL.Text.ToLower.Trim.StartsWith("https://") = False Then
            Me.txtFacebookURL.Text = "http://" + Me.txtFacebookURL.Text.Trim
        Else
            Me.txtFacebookURL.Text = Me.txtFacebookURL.Text.Trim
        End If
    End Sub

    Private Sub txtTwitterURL_TextChanged(sender As Object, e As RoutedEventArgs) Handles txtTwitterURL.LostFocus
        ' Same normalization rule as the Facebook box.
        If Me.txtTwitterURL.Text.ToLower.Trim.StartsWith("http://") = False And Me.txtTwitterURL.Text.ToLower.Trim.StartsWith("https://") = False Then
            Me.txtTwitterURL.Text = "http://" + Me.txtTwitterURL.Text.Trim
        Else
            Me.txtTwitterURL.Text = Me.txtTwitterURL.Text.Trim
        End If

    End Sub
End Class
