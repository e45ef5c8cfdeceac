' Loads Profile rows into DsProfiles1 through daProfiles in one of three ways: replacing the rows
' from a SQL string, loading a list of ids, or appending a query's result. After each load it
' pulls the child records, records session activity and starts the background worker that syncs
' the member checkbox with the affiliation code. It then restores the binding position.
' mbol_InitialLoadComplete and mbol_LoadComplete are cleared during a load so that binding-driven
' handlers hold back. The navigation buttons, tab changes and id text changes move the cursor and
' refresh child records. Save runs UpdateProfileTable and then fades a "saved" label on a timer.
' Delete removes the current profile in a transaction and then reloads the rows or closes the
' form.
Imports System.Collections.Generic
Imports System.Collections.Concurrent
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Belbenix.ProfilesModule.Helpers
Imports Belbenix.ProfilesModule.UI
Imports BelreNo
Imports BelreNo.ClassificationGroup
Imports Belbenix.Classification
Imports BelreNo.ClassificationManagerMapping
Imports BelreNo.Classification
Imports WelviNo.ClassificationManagerMapping
Imports WelviNo.ClassificationGroupMapping
Imports TeltaTia.Classification
Imports TeltaTia.IntegrationFieldMapping
Imports SyvaLio
Imports BelreNo.ClassificationGroupMapping

Partial Public Class frmProfilesMain
    Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "


#End Region

#Region "Varibles and Properties"

#End Region

    ''' <summary>
    ''' Replaces the Profile rows with a query result; when RefreshAllCurrentProfilesInDataset is
    ''' set, the query is rebuilt from the ids already loaded instead of using sSQLSelectCommand.
    ''' </summary>
    Friend Sub GetProfiles(ByVal sSQLSelectCommand As String,
                              Optional ByVal RefreshAllCurrentProfilesInDataset As Boolean = False,
                              Optional RecordSessionActivity As Boolean = True,
                              Optional selectedProfileId As Integer = 0)
        ' Returns without touching the dataset while UsingLoadProfilesMethod is set, so this
        ' SQL-string path cannot overwrite rows loaded by id.
        If UsingLoadProfilesMethod = True Then Exit Sub

        Dim lint_ProfileCurrentRow As Integer = 0

        Try
            ' Both flags are cleared before the fill so that txtProfileID_TextChanged, which
            ' checks mbol_InitialLoadComplete, does not load child records while the binding is
            ' moving; the Finally block sets the initial flag back.
            mbol_InitialLoadComplete = False
            mbol_LoadComplete = False

            ' The status lookup is queried only once, when its table is still empty.
            If Not DsProfileStatus1.Tables(0).AsEnumerable.Any Then GetProfileStatus()

            If Not MyBase.BindingContext(DsProfiles1, "Profile") Is Nothing Then
                ' The position is an index, not an id, so after a refill the cursor returns to the
                ' same slot.
                lint_ProfileCurrentRow = MyBase.BindingContext(DsProfiles1, "Profile").Position
            End If

            If RefreshAllCurrentProfilesInDataset Then
                Dim lstr_WhereClause As String
                Dim ldr_PrimaryRecord As DataRow

                lstr_WhereClause = ""
                ' Builds the IN list from the current rows; for example, ProfileIDs 5, 9 and 12
                ' give " Where ProfileID IN (5, 9, 12" before the closing bracket is added.
                For Each ldr_PrimaryRecord In DsProfiles1.Tables(0).Rows
                    If lstr_WhereClause = "" Then
                        lstr_WhereClause = " Where ProfileID IN (" & ldr_PrimaryRecord("ProfileID").ToString()
                    Else
                        lstr_WhereClause = lstr_WhereClause & ", " & ldr_PrimaryRecord("ProfileID").ToString()
                    End If
                Next

                ' With no rows loaded there are no ids to refresh, so the caller's SQL is used
                ' instead.
                If lstr_WhereClause <> "" Then
                    lstr_WhereClause = lstr_WhereClause & ")"
                    daProfiles.SelectCommand.CommandText = "Select * From Profile " & lstr_WhereClause & " Order By profile.ASF "
                Else
                    daProfiles.SelectCommand.CommandText = sSQLSelectCommand
                End If
            Else
                daProfiles.SelectCommand.CommandText = sSQLSelectCommand
            End If

            ' Clearing first ensures that rows the new query no longer returns do not stay in the
            ' table after Fill.
            If DsProfiles1.Tables(0).AsEnumerable.Any Then
                DsProfiles1.Clear()
            End If

            daProfiles.Fill(DsProfiles1, "Profile")

            ' An empty result marks the load complete and skips the child-record, notes and member
            ' lookups.
            If Not DsProfiles1.Tables(0).AsEnumerable.Any Then
                mbol_LoadComplete = True
            Else
                If RecordSessionActivity = True Then
                    RecordsSessionActivityAsync(Nothing)
                End If

                'Load all profile child records
                GetProfileNotes()
                GetMemberInfo()

                GetProfileChildRecords(True, Nothing)
            End If

            ' RunWorkerAsync throws when the BackgroundWorker is already running, hence the IsBusy
            ' check.
            If memberCheckBoxAffCodeSyncBackgroundWorker.IsBusy <> True Then
                ' Start the asynchronous operation.
                memberCheckBoxAffCodeSyncBackgroundWorker.RunWorkerAsync()
            End If

            MyBase.BindingContext(DsProfiles1, "Profile").Position = lint_ProfileCurrentRow

        Catch ex As Exception
            ' Exceptions whose message contains "NextResult" are swallowed; any other exception is
            ' rethrown to the caller.
            If InStr(ex.Message, "NextResult") > 0 Then
            Else
                Throw ex
            End If
        Finally
            ' Runs on success and on failure, so the initial-load flag is always restored and
            ' SqlConnection1 is closed if the fill left it open.
            mbol_InitialLoadComplete = True
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads the profiles with the given ids; with ClearExistingData the dataset is emptied first,
    ''' otherwise existing rows stay and the current position is remembered.
    ''' </summary>
    Friend Sub LoadProfiles(ByVal profileIds As List(Of Integer),
                              Optional ByVal selectedProfileId As Integer = 0, Optional ByVal ClearExistingData As Boolean = False,
                              Optional aryList As List(Of Object) = Nothing)

        Dim lint_ProfileCurrentRow As Integer = 0

        Try
            mbol_InitialLoadComplete = False
            mbol_LoadComplete = False
            If ClearExistingData Then
                DsProfiles1.Clear()
            Else
                If Not BindingContext(DsProfiles1, "Profile") Is Nothing Then
                    lint_ProfileCurrentRow = BindingContext(DsProfiles1, "Profile").Position
                End If
            End If
            ' The ids become a comma-separated IN list through WC_ListHelper, ordered by ASF the
            ' same way as GetProfiles.
            daProfiles.SelectCommand.CommandText = "Select * From Profile Where ProfileID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(profileIds, True) & ") Order By profile.ASF "
            daProfiles.Fill(DsProfiles1, "Profile")

            ' Finds the index of the requested profile; for example, rows with ProfileID 7, 3, 9
            ' and selectedProfileId 9 give index 2. If it is not found, the earlier position (or 0
            ' after a clear) is kept.
            If selectedProfileId > 0 Then
                Dim index As Integer = 0
                For Each DataRow As DataRow In DsProfiles1.Tables(0).AsEnumerable
                    If CInt(DataRow("ProfileID")) = selectedProfileId Then
                        lint_ProfileCurrentRow = index
                        Exit For
                    End If
                    index += 1
                Next
            End If
            ' The guard keeps a negative remembered position from being written back to the
            ' binding manager.
            If lint_ProfileCurrentRow >= 0 Then BindingContext(DsProfiles1, "Profile").Position = lint_ProfileCurrentRow

            ' Unlike GetProfiles, session activity is recorded for exactly the requested ids.
            RecordsSessionActivityAsync(profileIds)

            GetProfileChildRecords(True, aryList)

            EnableDisableMemberCheckboxBasedOnFormIsDirtiness()
            UpdateMembershipLevelIndicator(selectedProfileId)

            ' During a save the sync runs directly on this thread instead of on the worker, so it
            ' has finished before LoadProfiles returns.
            If mbol_Saving = False Then
                If memberCheckBoxAffCodeSyncBackgroundWorker.IsBusy <> True Then
                    ' Start the asynchronous operation.
                    memberCheckBoxAffCodeSyncBackgroundWorker.RunWorkerAsync()
                End If
            Else
                SyncMemberCheckboxAndMemberAffCode()
            End If

        Catch ex As Exception
            If InStr(ex.Message, "NextResult") > 0 Then
            Else
                Throw ex
            End If
        Finally
            ' Only the flag is reset here; this path does not close SqlConnection1.
            mbol_InitialLoadComplete = True
        End Try
    End Sub
    ''' <summary>
    ''' Adds a query's rows to those already loaded instead of replacing them.
    ''' </summary>
    Friend Sub AppendProfiles(ByVal sSqlSelectCommand As String, Optional ByVal RecordSessionActivity As Boolean = True)
        Dim lint_ProfileCurrentRow As Integer = 0

        Try
            mbol_InitialLoadComplete = False
            mbol_LoadComplete = False

            ' Fills a separate typed table first so that the existing rows are not cleared.
            Dim dtProfiles = New dsProfiles.ProfileDataTable()

            If Not DsProfileStatus1.Tables(0).AsEnumerable.Any Then GetProfileStatus()

            If Not MyBase.BindingContext(DsProfiles1, "Profile") Is Nothing Then
                lint_ProfileCurrentRow = MyBase.BindingContext(DsProfiles1, "Profile").Position
            End If

            daProfiles.SelectCommand.CommandText = sSqlSelectCommand
            daProfiles.Fill(dtProfiles)
            ' preserveChanges is True when rows already exist, so unsaved edits in matching rows
            ' keep their current values; into an empty table the fetched rows are merged as they
            ' are.
            If DsProfiles1.Tables("Profile").AsEnumerable.Any Then
                DsProfiles1.Tables("Profile").Merge(dtProfiles, True)
            Else
                DsProfiles1.Tables("Profile").Merge(dtProfiles, False)
            End If

            If Not DsProfiles1.Tables("Profile").AsEnumerable.Any Then
                mbol_LoadComplete = True
            Else
                If RecordSessionActivity = True Then
                    RecordsSessionActivityAsync(Nothing)
                End If

                'Load all profile child records
                GetProfileNotes()
                GetMemberInfo()

                GetProfileChildRecords(False, Nothing)
                UpdateMembershipLevelIndicator(0)
            End If

            If memberCheckBoxAffCodeSyncBackgroundWorker.IsBusy <> True Then
                ' Start the asynchronous operation.
                memberCheckBoxAffCodeSyncBackgroundWorker.RunWorkerAsync()
            End If

            ' The remembered index is restored, so appended rows do not move the user away from
            ' the profile they were on.
            MyBase.BindingContext(DsProfiles1, "Profile").Position = lint_ProfileCurrentRow

        Catch ex As Exception
            If InStr(ex.Message, "NextResult") > 0 Then
            Else
                Throw ex
            End If
        Finally
            mbol_InitialLoadComplete = True
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the profile browser as a maximized MDI child of the same parent and then closes this
    ''' form.
    ''' </summary>
    Private Sub cmdLookUp_Click(sender As Object, e As EventArgs) Handles cmdLookUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lfrm_ProfilesBrowser As New frmProfilesBrowser
        lfrm_ProfilesBrowser.MdiParent = Me.ParentForm
        lfrm_ProfilesBrowser.WindowState = FormWindowState.Maximized
        lfrm_ProfilesBrowser.ShowInSelvaTix()

        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reacts to the bound id changing. Non-numeric text is ignored, and child records reload only
    ''' after the initial load and only when the id differs from lastProfileChildRecordsProfileId.
    ''' For example, moving from 12 to 15 reloads, while rebinding 15 does not.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(sender As Object, e As EventArgs) Handles txtProfileID.TextChanged
        If IsNumeric(txtProfileID.Text) Then
            Dim profileId As Integer = txtProfileID.Text
            If mbol_InitialLoadComplete Then
                If Not txtProfileID.Text = "" Then
                    If lastProfileChildRecordsProfileId <> profileId Then
                        GetProfileChildRecords(False, Nothing)
                        EnableDisableMemberCheckboxBasedOnFormIsDirtiness()
                    End If
                End If
            End If

            ' The membership indicator is refreshed only once form setup has finished.
            If mbol_SetupComplete = True Then
                UpdateMembershipLevelIndicator(0)
            End If
        End If
    End Sub

#Region " Navigation "

    ''' <summary>
    ''' Each navigation button does nothing on an empty table, moves the binding position, and loads
    ''' child records once loading has completed and an id is shown.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If DsProfiles1.Tables("Profile").Rows.Count <= 0 Then Exit Sub
        MyBase.BindingContext(DsProfiles1, "Profile").Position += 1
        If mbol_LoadComplete = True And txtProfileID.Text <> "" Then
            GetProfileChildRecords(False, Nothing)
        End If
    End Sub
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        If DsProfiles1.Tables("Profile").Rows.Count <= 0 Then Exit Sub
        MyBase.BindingContext(DsProfiles1, "Profile").Position -= 1
        If mbol_LoadComplete = True And txtProfileID.Text <> "" Then
            GetProfileChildRecords(False, Nothing)
        End If
    End Sub
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        If DsProfiles1.Tables("Profile").Rows.Count <= 0 Then Exit Sub
        MyBase.BindingContext(DsProfiles1, "Profile").Position = 0
        If mbol_LoadComplete = True And txtProfileID.Text <> "" Then
            GetProfileChildRecords(False, Nothing)
        End If
    End Sub
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        If DsProfiles1.Tables("Profile").Rows.Count <= 0 Then Exit Sub
        ' The last row's index is the count minus one; for example, 5 rows give position 4.
        MyBase.BindingContext(DsProfiles1, "Profile").Position = DsProfiles1.Tables("Profile").Rows.Count - 1
        If mbol_LoadComplete = True And txtProfileID.Text <> "" Then
            GetProfileChildRecords(False, Nothing)
        End If
    End Sub
#End Region

#Region " Save "
    ''' <summary>
    ''' The primary e-mail is saved after the profile update has run.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveProfile(False)
        SaveEmailAsPrimaryEmail()
    End Sub
#End Region

#Region " Save "
    Private Sub SaveProfile(Optional SkipSaveYesNoPrompt As Boolean = False)

        Me.Cursor = Cursors.WaitCursor

        Try
            cmdSave.Text = "Saving"
            cmdSave.Enabled = False

            ' Holds the selected tab index, which is reapplied after UpdateProfileTable so the
            ' user stays on the same tab.
            Dim lint_ProfileCurrentRow As Integer = TabControl1.SelectedIndex


            UpdateProfileTable()
            TabControl1.SelectedIndex = lint_ProfileCurrentRow

            ' The fade lasts mint_fadeTime milliseconds from now; fadeTimer_Tick recolours the
            ' label until that moment.
            mobj_FadeEndTime = Now.AddMilliseconds(mint_fadeTime)
            fadeTimer.Start()

        Finally
            ' Set in Finally, so the label text is assigned even if UpdateProfileTable throws.
            savedLabel.Text = mstr_Saved

            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

#Region "Fade Timer"
    ''' <summary>
    ''' On each tick the label is shown and its colour is stepped towards the background.
    ''' </summary>
    Private Sub fadeTimer_Tick(sender As Object, e As EventArgs) Handles fadeTimer.Tick

        savedLabel.Visible = True
        savedLabel.Location = New Point(50, 29)

        ' The timer stops once the end time has passed, or at once when the save neither succeeded
        ' nor was cancelled.
        If mobj_FadeEndTime < Now OrElse (mbol_SaveSucceeded = False And mbol_SaveCanceled = False) Then
            ' Code for when the timer runs out and the label disapears.
            savedLabel.Visible = False
            savedLabel.ForeColor = mobj_FadeLabelstartColor
            fadeTimer.Stop()
        Else
            ' The fraction of the fade still remaining, clamped to 0–1. With mint_fadeTime 2000
            ' and 500 ms left it is 0.25, so red becomes BackColor.R minus 0.25 times
            ' mint_rDistance. At 0 the text matches the background.
            Dim lobj_FadePercent As Decimal = (mobj_FadeEndTime - Now).TotalMilliseconds / mint_fadeTime
            lobj_FadePercent = Math.Max(0D, lobj_FadePercent)
            lobj_FadePercent = Math.Min(1D, lobj_FadePercent)
            Dim lobj_FadeR As Decimal = savedLabel.BackColor.R - (lobj_FadePercent * mint_rDistance)
            Dim lobj_FadeG As Decimal = savedLabel.BackColor.G - (lobj_FadePercent * mint_gDistance)
            Dim lobj_FadeB As Decimal = savedLabel.BackColor.B - (lobj_FadePercent * mint_bDistance)

            ' Layout is suspended around the colour change; ResumeLayout(False) skips a layout
            ' pass, since only the colour changes.
            Me.SuspendLayout()
            savedLabel.ForeColor = Drawing.Color.FromArgb(255, Convert.ToInt32(lobj_FadeR), Convert.ToInt32(lobj_FadeG), Convert.ToInt32(lobj_FadeB))
            Me.ResumeLayout(False)

        End If
    End Sub
#End Region

#Region " Delete "
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DeleteProfile()
    End Sub
    ''' <summary>
    ''' Refuses to delete the profile set as the anonymous one. Otherwise it confirms, deletes in a
    ''' transaction, clears the directory cache and removes the linked login, then reloads the rows
    ''' or closes the form.
    ''' </summary>
    Private Sub DeleteProfile()
        Me.Cursor = Cursors.WaitCursor

        'Check if its  the Anonymous Pofile
        Dim lobj_Data As New WC_Data("")
        ' isnull turns an unset setting into 0, so only profile id 0 would then be blocked.
        Dim lint_AnnonymousProfileID As Integer = lobj_Data.ExecuteScalarCommand("Select isnull(Revenue_AnnonymousProfileID, 0) From Settings", WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        If CInt(txtProfileID.Text) <> lint_AnnonymousProfileID Then

            'It is not the Annonymous Profile So Confirm delete with the user
            Dim result As DialogResult = MessageBox.Show("Deleteing the current Profile will delete all history associated with the Profile.  This includes all Billing, Contact, Event, Member etc. data.  It is generally better to flag the Profile as inactive than it is to delete it.  Are you sure you want to delete the current Profile?", "Warning",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

            ' Button2 makes No the default answer, so pressing Enter does not delete.
            If result = DialogResult.Yes Then
                'If the user confirms the delete

                'Programatically set the active tab to Records, because if this is omitted an error message occures.
                Me.TabControl1.SelectedIndex = 0

                ''Create an IG_Profile object so that the resources that are associated with the profile can be deleted
                Dim objIGProfile As New Belbenix.IG_Profile

                'Get the Username for the profile (this will be needed if the profile is a contact - and has an authorized user account
                Dim lobj_Username As Object = objIGProfile.GetProfileFieldValue(objIGProfile.ProfileID, "Username")

                ' The delete runs inside a transaction on SqlConnection1. The cache clear and the
                ' confirmation message follow the commit, and any exception is passed to
                ' IG_SQLTransaction.RollBackTransaction.
                SqlConnection1.Open()
                Dim lsql_Tran As SqlTransaction = SqlConnection1.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
                Try
                    objIGProfile.ProfileID = CInt(txtProfileID.Text)
                    objIGProfile.DeleteProfile(SqlConnection1, lsql_Tran)
                    lsql_Tran.Commit()

                    Dim lobj_DirectoryCoreManager = New WC_DirectoryManager
                    lobj_DirectoryCoreManager.ClearDirectoryPagesCacheForProfileListFireAndForget(WC_ListHelper.ConvertIntegerToListOfInteger(objIGProfile.ProfileID))

                    MessageBox.Show("Profile Deleted", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    IG_SQLTransaction.RollBackTransaction(lsql_Tran, ex)
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try

                ' The username was read before the transaction; when it is non-empty, the
                ' authorized user for this tenant's InitialCatalog is removed through the web API.
                If Not lobj_Username Is Nothing AndAlso Not lobj_Username.ToString() = "" Then

                    _webApiClient.UserAuthClient.DeleteAuthorizedUserFromTenantAndUsername(WC_ApplicationManager.ApplicationInstance.InitialCatalog, lobj_Username)

                End If

                ' More than one row means others remain to show after the reload; with only the
                ' deleted row left, the form closes.
                If DsProfiles1.Tables(0).Rows.Count > 1 Then
                    'Reload the Dataset
                    ReloadDataset(0, True, Nothing)
                    UpdateMembershipLevelIndicator(0)
                Else
                    MessageBox.Show("There are no more records in the current dataset.  The form will be closed.")
                    Me.Close()
                End If
            End If
        Else
            'Else if it is the Annonymous Profile don't let them delete it
            MessageBox.Show("This Profile is assigned as your Anonymous Profile.  You cannot delete the Anonymous Profile.", "Warning",
                                                         MessageBoxButtons.OK,
                                                         MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        End If

        Me.Cursor = Cursors.Default

    End Sub
#End Region

    ''' <summary>
    ''' Changing tab loads any child records the newly shown tab needs for the current profile.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' We need to ensure ongoing child fields are loaded 
        ' when navigating forward in the profile tab control
        GetProfileChildRecords(False, Nothing)

    End Sub

    ''' <summary>
    ''' Shows the add-member link when the profile is not a member and the drop-member link when it
    ''' is, and hides both when security hides the member checkbox. It reads the Original version of
    ''' Member, so an unsaved checkbox change does not alter the links, and it marshals to the UI
    ''' thread through Invoke when called from another thread.
    ''' </summary>
    Private Sub SetLinkLabelVisibility(isVisible As Boolean)

        Dim lrow_Primary As DataRow = GetCurrentlySelectedProfileRowSet()
        Dim lbol_ProfileCurrentlyMember As Boolean = CBool(lrow_Primary("Member", DataRowVersion.Original))

        If Me.lnkAddMember.InvokeRequired Then
            If Not mbol_MemberCheckBoxNotVisiblePerSecurity AndAlso Not lbol_ProfileCurrentlyMember Then
                Dim d As New SetVisibilityCallback(AddressOf SetLinkLabelVisibility)
                Me.Invoke(d, New Object() {isVisible})
            End If
        Else
            lnkAddMember.Visible = Not mbol_MemberCheckBoxNotVisiblePerSecurity AndAlso Not lbol_ProfileCurrentlyMember
        End If

        If Me.lnkAddMember.InvokeRequired Then
            If Not mbol_MemberCheckBoxNotVisiblePerSecurity AndAlso lbol_ProfileCurrentlyMember Then
                Dim d As New SetVisibilityCallback(AddressOf SetLinkLabelVisibility)
                Me.Invoke(d, New Object() {isVisible})
            End If
        Else
            lnkDropMember.Visible = Not mbol_MemberCheckBoxNotVisiblePerSecurity AndAlso lbol_ProfileCurrentlyMember
        End If

    End Sub

End Class
