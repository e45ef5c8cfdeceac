Imports System.Windows
Imports System.Windows.Controls
Imports BelreNo
Imports WelviNo
Imports ElsaRo
Imports BeltaNo

Partial Public Class ucDataQuerySave
    Inherits WC_UserControl

    ''' <summary>
    ''' Subscribe to load events
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load Data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Me_LoadedInitally(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LoadedInitally
        ' Without the job-scheduler licence any job already on the query is cleared, so saving can
        ' never schedule it. Job is replaced rather than set to Nothing because the save paths
        ' below write Job.JobID.
        If WC_WPFCommonDataManager.ProductLicenseManager.HasJobScheduler() = False Then
            'Set Context
            Dim vm As WC_DataQueryViewModel = Me.DataContext
            vm.DataQuery.JobID = 0
            vm.DataQuery.HasJobID = False
            vm.DataQuery.Job = New TeltaTia.WC_Job
            Me.chkHasJobID.IsEnabled = False
            Me.lblJobSchedulerNoLicenseMessage.Visibility = Windows.Visibility.Visible
        Else
            Me.chkHasJobID.IsEnabled = True
            Me.lblJobSchedulerNoLicenseMessage.Visibility = Windows.Visibility.Collapsed
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSave.Click
        Dim vm As WC_DataQueryViewModel = Me.DataContext
        Dim qm As New WC_DataQueryManager
        'check to see if its saved or not
        If vm.DataQuery.ID > 0 Then
            'if this is saved then check to see if that person who sent the data query (another user) equals the current user, if there are differences then save it as a new one
            Dim dq As New WC_DataQuery 'Original
            Dim dqList As List(Of Integer) = New List(Of Integer)

            dqList.Add(vm.DataQuery.ID)

            ' This expects exactly the requested ID back and takes the first entry, so the stored
            ' query must still exist.
            dq = qm.GetDataQueryList(dqList)(0)

            ' If the current user is not the datasource publisher than it should be saved as its own query and not overwritten.
            'If the first saved user is different than the publisher than save it as its own entry.
            'If the dataquery user = the current user then just replace the name, if the name is different than just replace the name in the current entry that is currently there
            'If the dataquery user is different than the current user than try to cover the data query, assign a different name if needed

            If dq.UserNum = vm.DataQuery.UserNum Then
                If qm.DataQueryWithNameExists(vm.DataQuery.Name, vm.DataQuery.UserNum) Then
                    Dim dlgResult As MessageBoxResult = New MessageBoxResult
                    dlgResult = WC_WPFCommands.Dialogs_TextBlockMessageYesNoCancelWarning("", "There is already a query saved with this name, would you like to replace it?", "SyvaTix", "Yes, use existing name", "No, save query with a new name", "")
                    ' Only Yes and Cancel act. The "No" button leaves the dialog open for a
                    ' rename.
                    If dlgResult = MessageBoxResult.Yes Then
                        vm.SaveCommandMethod()
                        ' The parent must be the WC_DialogWindow hosting this control, or the cast
                        ' throws. The result is set before closing so the caller can read it.
                        CType(Me.Parent, WC_DialogWindow).DialogResult = True
                        Call (CType(Me.Parent, Window)).Close()
                    ElseIf dlgResult = MessageBoxResult.Cancel Then
                        ' Cancel clears the name and description on the bound query and closes the
                        ' dialog with a False result.
                        vm.DataQuery.Name = ""
                        vm.DataQuery.Descr = ""
                        CType(Me.Parent, WC_DialogWindow).DialogResult = False
                        Call (CType(Me.Parent, Window)).Close()
                    End If
                Else
                    ' An ID of zero marks the query as unsaved, as checked above, so the query and
                    ' its job are saved as new entries. Job must not be Nothing here.
                    vm.DataQuery.ID = 0
                    vm.DataQuery.JobID = 0
                    vm.DataQuery.Job.JobID = 0
                    vm.SaveCommandMethod()
                    CType(Me.Parent, WC_DialogWindow).DialogResult = True
                    Call (CType(Me.Parent, Window)).Close()
                End If
            Else
                vm.DataQuery.ID = 0
                vm.DataQuery.JobID = 0
                vm.DataQuery.Job.JobID = 0
                vm.SaveCommandMethod()
                CType(Me.Parent, WC_DialogWindow).DialogResult = True
                Call (CType(Me.Parent, Window)).Close()
            End If
        Else
            'see if its already in there, and when it is then ask if they want to save over it and overwrite it
            If qm.DataQueryWithNameExists(vm.DataQuery.Name, vm.DataQuery.UserNum) Then
                Dim dlgResult As MessageBoxResult = New MessageBoxResult
                dlgResult = WC_WPFCommands.Dialogs_TextBlockMessageYesNoCancelWarning("", "There is already a query saved with this name, would you like to replace it?", "SyvaTix", "Yes, use existing name", "No, save query with a new name", "")
                ' Only Yes and Cancel act. The "No, save query with a new name" button leaves the
                ' dialog open so the name can be edited and saved again.
                If dlgResult = MessageBoxResult.Yes Then
                    ' Taking the ID of the same-named query makes the save replace that entry
                    ' instead of adding a second one with the same name.
                    vm.DataQuery.ID = qm.GetDataQueryIDByQueryName(vm.DataQuery.Name, vm.DataQuery.UserNum)
                    vm.SaveCommandMethod()
                    CType(Me.Parent, WC_DialogWindow).DialogResult = True
                    Call (CType(Me.Parent, Window)).Close()
                ElseIf dlgResult = MessageBoxResult.Cancel Then
                    vm.DataQuery.Name = ""
                    vm.DataQuery.Descr = ""
                    CType(Me.Parent, WC_DialogWindow).DialogResult = False
                    Call (CType(Me.Parent, Window)).Close()
                End If
            Else
                vm.DataQuery.ID = 0
                vm.DataQuery.JobID = 0
                vm.DataQuery.Job.JobID = 0
                vm.SaveCommandMethod()
                CType(Me.Parent, WC_DialogWindow).DialogResult = True
                Call (CType(Me.Parent, Window)).Close()
            End If
        End If
    End Sub

    Private Sub txtQueryName_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles txtQueryName.TextChanged
        ' A name of only spaces keeps Save disabled. The button also starts disabled in the
        ' markup.
        If txtQueryName.Text.Trim <> "" Then
            Me.btnSave.IsEnabled = True
        Else
            Me.btnSave.IsEnabled = False
        End If
    End Sub

    Private Sub WC_ComboBox_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs)
        Try
            If (Me.DataContext IsNot Nothing) Then
                Dim vm As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

                If vm.DataQuery.Job IsNot Nothing Then
                    ' Job.Email must not be Nothing, or Trim throws. An empty address falls back
                    ' to the query owner's e-mail.
                    If vm.DataQuery.Job.Email.Trim = "" Then
                        ' At the time that this was created the email would only get populated if it was in the list of emails to send to.
                        ' The old behavior is that when you are scheduling you can only send yourself emails. So by default it should populate with the
                        ' owner of the query's email address.

                        Dim usrMgr As New WC_UserManager
                        vm.DataQuery.Job.Email = usrMgr.GetUser(vm.DataQuery.UserNum).Email
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the selection change still
            ' completes.
            WC_WPFDisplayMessage.DisplayErrorMessage(ex, "")
        End Try
    End Sub

    Private Sub btnProfileLookup_Click(sender As Object, e As EventArgs) Handles btnProfileLookup.Click
        If (Me.DataContext IsNot Nothing) Then
            Dim vm As WC_DataQueryViewModel = CType(Me.DataContext, WC_DataQueryViewModel)

            If vm.DataQuery.Job IsNot Nothing Then
                Dim profile As WC_Profile = WC_WPFCommands.Profile_LookUpProfile()

                If profile.Email.Trim <> "" Then
                    If vm.DataQuery.Job.Email.Trim <> "" Then
                        ' Addresses are joined with ";", so "a@x" plus "b@y" gives "a@x;b@y".
                        vm.DataQuery.Job.Email = vm.DataQuery.Job.Email & ";" & profile.Email.Trim
                    Else
                        vm.DataQuery.Job.Email = profile.Email.Trim
                    End If
                End If
            End If
        End If
    End Sub
End Class
