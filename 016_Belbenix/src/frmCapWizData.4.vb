' Runs the form's long CapWiz operations on BackgroundWorker components so that the remote calls
' happen off the UI thread. The two button handlers ask the user to confirm, register an entry
' with IG_BackgroundProcess, store its id in a form field and start a worker. The matching
' RunWorkerCompleted handler removes that entry using the same field, reports the error,
' cancellation or success, and may reload the grids through GetCapWiz_Data. The first table of
' dsCapWiz is the shared input: its rows supply EXTERNAL_ID and the address columns. Values that a
' worker reads are copied into form fields before RunWorkerAsync is called.
Imports System.ComponentModel
Partial Public Class frmCapWizData
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Pushes the profiles behind the grid rows to CapWiz. It splits them into updates, for
    ''' profiles that already have a CapWiz id, and inserts, for profiles that do not. Each group is
    ''' sent in chunks of at most 100. The argument passed to RunWorkerAsync must be the mode
    ''' string, because it is mapped to a subscription type for every call.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim blnCapWizIdFound As Boolean = False
        Dim strSuccess As String = ""
        ' ToString is called on e.Argument, so starting this worker without an argument fails
        ' here.
        Dim strddMode As String = e.Argument.ToString
        Dim objProfileManager As New BelreNo.WC_ProfileManager
        Dim objCapWizManager As New BelreNo.WC_CapWizManager

        Dim profiles As New List(Of WelviNo.WC_Profile)
        ' Rows whose EXTERNAL_ID is null are skipped. Every other value is converted with CInt, so
        ' a value that is not numeric throws and ends the work.
        Dim ids As IEnumerable(Of Integer) = (From row In dsCapWiz.Tables(0).Rows
                                              Where Not DirectCast(row, System.Data.DataRow).IsNull("EXTERNAL_ID")
                                              Select CInt(DirectCast(row, System.Data.DataRow).Item("EXTERNAL_ID"))).ToList
        profiles = objProfileManager.GetProfileList(ids.ToList)
        Dim capWizProfileToBeUpdated As New List(Of WelviNo.WC_Profile)
        Dim capWizProfileToBeInserted As New List(Of WelviNo.WC_Profile)
        Dim objCapWizProfileManager As New BelreNo.WC_CapWizManager
        Dim capWizProfiles As List(Of WelviNo.WC_CapWiz_Profile)
        ' Fetches CapWiz link records for all the profiles in one call, so the loop below only
        ' filters a list in memory.
        capWizProfiles = objCapWizProfileManager.GetCapWizIDFromProfiles(profiles)
        For Each profile In profiles
            Dim prfle As WelviNo.WC_Profile = profile
            ' FirstOrDefault on an Integer sequence yields 0 when no link record matches. A
            ' profile with no record, or with capwiz_id 0, therefore goes to the insert list, and
            ' only a positive id counts as an update.
            Dim CapWizid As Integer = capWizProfiles.Where(Function(capProfile) capProfile.ProfileID = prfle.ProfileId).Select(Function(capProfile) capProfile.capwiz_id).FirstOrDefault
            If CapWizid > 0 Then
                capWizProfileToBeUpdated.Add(profile)
            Else
                capWizProfileToBeInserted.Add(profile)
            End If
        Next

        ' Sets the chunk size for both the insert and the update paths. Lists of exactly this size
        ' or smaller are sent in a single call.
        Dim batchSize As Integer = 100

        If capWizProfileToBeInserted.Count > 0 Then
            If capWizProfileToBeInserted.Count > batchSize Then
                Dim batches As New List(Of List(Of WelviNo.WC_Profile))
                Dim startCnt As Integer = 0
                Dim profileBatch As New List(Of WelviNo.WC_Profile)
                ' Walks the list once and closes a chunk each time the running count reaches a
                ' multiple of batchSize.
                While (startCnt <= capWizProfileToBeInserted.Count - 1)
                    profileBatch.Add(capWizProfileToBeInserted(startCnt))
                    ' Compares floating division with its integer part to test divisibility. With
                    ' startCnt = 99, 100/100 = 1 equals Int(1), so the chunk is closed. With
                    ' startCnt = 150, 1.51 is not equal to 1, so filling continues.
                    If ((startCnt + 1) / batchSize) = Int((startCnt + 1) / batchSize) Then
                        batches.Add(profileBatch)
                        profileBatch = New List(Of WelviNo.WC_Profile)
                    End If
                    startCnt += 1
                End While

                ' Appends the chunk that is still open. For 250 profiles the chunks are 100, 100
                ' and 50. When the count is an exact multiple of 100, such as 200, the chunk
                ' appended here is empty and is still passed to the insert call.
                batches.Add(profileBatch)
                Dim capwizSyncService As New BelreNo.WC_CapWizManager()
                For Each batch In batches
                    ' Each chunk's result is appended on a new line, so strSuccess builds up one
                    ' entry per call.
                    strSuccess = strSuccess & vbNewLine & capwizSyncService.CapWizSync_InsertProfiles(batch, GetCapWizSubscriptionTypeFromddMode(strddMode))
                    ' Pauses nine seconds after every chunk, including the last one. Three chunks
                    ' therefore add 27 seconds. This blocks only the worker thread.
                    System.Threading.Thread.Sleep(9000)
                Next
            Else
                ' In the single-call path, the result replaces strSuccess instead of being
                ' appended to it.
                strSuccess = objCapWizManager.CapWizSync_InsertProfiles(capWizProfileToBeInserted, GetCapWizSubscriptionTypeFromddMode(strddMode))
            End If
        End If
        ' Follows the same chunking rules as the insert path above, but calls
        ' CapWizSync_UpdateProfiles.
        If capWizProfileToBeUpdated.Count > 0 Then
            If capWizProfileToBeUpdated.Count > batchSize Then
                Dim batches As New List(Of List(Of WelviNo.WC_Profile))
                Dim startCnt As Integer = 0
                Dim profileBatch As New List(Of WelviNo.WC_Profile)
                While (startCnt <= capWizProfileToBeUpdated.Count - 1)
                    profileBatch.Add(capWizProfileToBeUpdated(startCnt))
                    If ((startCnt + 1) / batchSize) = Int((startCnt + 1) / batchSize) Then
                        batches.Add(profileBatch)
                        profileBatch = New List(Of WelviNo.WC_Profile)
                    End If
                    startCnt += 1
                End While

                batches.Add(profileBatch)
                Dim capwizSyncService As New BelreNo.WC_CapWizManager()
                For Each batch In batches
                    strSuccess = strSuccess & vbNewLine & capwizSyncService.CapWizSync_UpdateProfiles(batch, GetCapWizSubscriptionTypeFromddMode(strddMode))
                    System.Threading.Thread.Sleep(9000)
                Next
            Else
                strSuccess = objCapWizManager.CapWizSync_UpdateProfiles(capWizProfileToBeUpdated, GetCapWizSubscriptionTypeFromddMode(strddMode))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the push worker finishes. e.Error is tested first, and the background entry is
    ''' removed in every branch. A timeout is detected only by the text "timed out" inside the
    ''' exception message.
    ''' </summary>
    Private Sub BackgroundWorker3_RunWorkerComplete(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your sync with CapWiz has timed out.  Please try again in 15 minutes.", "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error syncing your CapWiz data:" & vbNewLine & vbNewLine & e.Error.Message, "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)
                MessageBox.Show("Cancelled CapWiz data sync.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)

                MessageBox.Show("Success!  Profiles sent to CapWiz.  The Sync process may take up to 90 minutes after the Profiles are received by CapWiz.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps the mode text to a subscription type. Only "Disable" gives Disabled. "Update",
    ''' "Subscribe" and any other text, including an unexpected value, give Subscribed.
    ''' </summary>
    Private Function GetCapWizSubscriptionTypeFromddMode(ddMode As String) As BelreNo.WC_CapWizManager.CapWizSubscriptionType
        ' Holds the enum's default value, which every branch of the Select below overwrites.
        Dim output As New BelreNo.WC_CapWizManager.CapWizSubscriptionType
        Select Case ddMode
            Case "Update"
                output = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed
            Case "Subscribe"
                output = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed
            Case "Disable"
                output = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Disabled
            Case Else
                output = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed

        End Select

        Return output
    End Function
    ''' <summary>
    ''' Asks for confirmation, records the user's download choices in form fields, and starts the
    ''' download worker.
    ''' </summary>
    Private Sub cmdUpdateCapWizProfiles_Click(sender As Object, e As System.EventArgs) Handles cmdUpdateCapWizProfiles.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dlgRes As New DialogResult
            dlgRes = MessageBox.Show("Are you sure you want to update the CapWiz data?  This process can take several hours depending on the amount of data being returned from CapWiz.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgRes = Windows.Forms.DialogResult.Yes Then
                ' These fields are set before RunWorkerAsync, so the worker thread reads the
                ' values chosen at the moment of the click.
                mbol_GetLatestChangesOnly = Not rdoDownloadAll.Checked
                mbol_IncludeActionsAndMessages = chkIncludeActionsAndMessages.Checked
                ' The returned id is kept so that BackgroundWorker1's completion handler can
                ' remove the same entry.
                mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("CapWiz data updating")
                MessageBox.Show("This update will occur in the background.  You will be notified when is finished sending.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' If the worker is already running, RunWorkerAsync throws
                ' InvalidOperationException. That exception is logged and shown by the Catch
                ' below.
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' Records the failure with the user, the database name, the stack trace and the inner
            ' exception before showing the message. The same block is repeated in the other
            ' handlers.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' Placed after Try/Catch so the cursor is reset on both success and failure.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the query for the CapWiz download and runs it on the worker thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim parameters As New WelviNo.WC_CapWizUserQueryParameters
        ' When the view model does not ask for all users, the query is limited to its date window.
        ' The time of day is removed, so only calendar days are passed.
        If Not Me.viewModel.GetAllCapWizUsers Then
            parameters.UpdatedMin = New Date?(Me.viewModel.UpdatedMin.Date)
            parameters.UpdatedMax = New Date?(Me.viewModel.UpdatedMax.Date)
        End If
        ' The download always starts from offset 0.
        parameters.Start = 0
        Dim cwMgr As New BelreNo.WC_CapWizManager
        cwMgr.RefreshCapWizData(mbol_IncludeActionsAndMessages, True, parameters)
    End Sub
    ''' <summary>
    ''' Runs after the download worker finishes. On success it shows any trimmed sync-down error
    ''' text from mobj_CapWiz, then confirms and reloads the grids. The error text does not turn the
    ''' run into a failure.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerComplete(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your sync with CapWiz has timed out.  Please try again in 15 minutes.", "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error syncing your CapWiz data:" & vbNewLine & vbNewLine & e.Error.Message, "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Cancelled CapWiz data sync.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                If mobj_CapWiz.CapWizSyncDownErrors.Trim <> "" Then
                    MessageBox.Show("The following issues were found while syncing your CapWiz data:" & vbNewLine & vbNewLine & mobj_CapWiz.CapWizSyncDownErrors.Trim, "CapWiz data sync issues", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                MessageBox.Show("CapWiz data synced.  The CapWiz datagrids will now be refreshed.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetCapWiz_Data()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the CapWiz home address from the client id of a new IG_CapWiz and opens it with
    ''' Process.Start, which hands a URL to the default handler.
    ''' </summary>
    Private Sub lnkCapWizHome_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCapWizHome.LinkClicked
        Try
            Dim objCapWiz As New IG_CapWiz
            Dim str_CapWizClientID As String = objCapWiz.CapWizClientID
            Dim str_URL As String = "http://capwiz.com/" & str_CapWizClientID
            System.Diagnostics.Process.Start(str_URL)
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the home link, with the admin path added after the client id.
    ''' </summary>
    Private Sub lnkCapWizAdmin_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCapWizAdmin.LinkClicked
        Try
            Dim objCapWiz As New IG_CapWiz
            Dim str_CapWizClientID As String = objCapWiz.CapWizClientID
            Dim str_URL As String = "http://capwiz.com/" & str_CapWizClientID & "/dbq/admin"
            System.Diagnostics.Process.Start(str_URL)
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then starts the profile-update worker. The entry id is stored in
    ''' mint_ProfileDataBackgroundProcessID, which BackgroundWorker4's completion handler removes.
    ''' </summary>
    Private Sub cmdUpdateReps_Click(sender As Object, e As System.EventArgs) Handles cmdUpdateReps.Click
        Try
            Dim dlgRes As New DialogResult
            dlgRes = MessageBox.Show("Are you sure you want to update the selected Profile's district data?  This data will be updated in the background.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgRes = Windows.Forms.DialogResult.Yes Then
                mint_ProfileDataBackgroundProcessID = IG_BackgroundProcess.BackgroundProcessAdd("Profile user data updating")
                BackgroundWorker4.RunWorkerAsync()
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Calls UpdatePersonOfficials for every grid row, using the address columns and EXTERNAL_ID.
    ''' It throws at once when the table has no rows.
    ''' </summary>
    Private Sub UpdateDistricts()
        If dsCapWiz.Tables(0).Rows.Count = 0 Then
            Throw New Exception("There are no Profiles to be updated.")
        Else
            Dim objCapWiz As New IG_CapWiz

            Dim row As DataRow
            Dim objCapWizMgr As New BelreNo.WC_CapWizManager

            For Each row In dsCapWiz.Tables(0).Rows
                Try
                    objCapWizMgr.UpdatePersonOfficials(row("ADDRESS").ToString(), row("CITY").ToString(), row("State").ToString(), row("AZIP").ToString(), row("BZIP").ToString(), CInt(row("EXTERNAL_ID")))
                Catch ex As Exception
                    ' A failure whose message contains "Bad Request" is recorded against the row's
                    ' EXTERNAL_ID in mstr_BadRequests, and the loop moves to the next row. Any
                    ' other failure, including a CInt failure on a null EXTERNAL_ID, is rethrown
                    ' and stops the loop.
                    If ex.Message.Contains("Bad Request") Then
                        mstr_BadRequests &= row("EXTERNAL_ID").ToString & " - Bad Address" & vbNewLine & vbNewLine
                    Else
                        Throw ex
                    End If
                End Try
            Next

        End If
    End Sub

    ''' <summary>
    ''' Runs UpdateDistricts on the worker thread. An exception it throws reaches the completion
    ''' handler as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        UpdateDistricts()
    End Sub

    ''' <summary>
    ''' Removes the district entry and reports the outcome. On success the user decides whether the
    ''' grids are reloaded on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerComplete(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your district update from CapWiz has timed out.  Please try again in 15 minutes.", "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error updating your Profile CapWiz district data:" & vbNewLine & vbNewLine & e.Error.Message, "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
                MessageBox.Show("Cancelled CapWiz data update.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
                Dim dlgRes As New DialogResult
                dlgRes = MessageBox.Show("CapWiz district data updated.  Would you like to refresh the datagrids?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgRes = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    GetCapWiz_Data()
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
        ' Reached after every branch above, and each branch has already removed the same id.
        IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
    End Sub

    ''' <summary>
    ''' Updates officials for each grid row that is confirmed as a CapWiz user. A row counts as
    ''' confirmed when it has local link records that all have non-zero ids. Otherwise a remote
    ''' GetCapWizUser check decides.
    ''' </summary>
    Private Sub UpdateProfiles()
        Try
            If Me.dsCapWiz.Tables(0).Rows.Count = 0 Then
                Throw New Exception("There are no Profiles to be updated.")
            Else
                Dim objCapWiz As New IG_CapWiz

                Dim row As DataRow
                Dim objCapWizMgr As New BelreNo.WC_CapWizManager
                Dim objCapWizPrflMgr As New BelreNo.WC_CapWiz_ProfileManager
                Dim blnCapWizProfileExists As Boolean
                Dim cwProfiles As List(Of WelviNo.WC_CapWiz_Profile)
                Dim cwProfileIDs As New List(Of Integer)

                For Each row In Me.dsCapWiz.Tables(0).Rows
                    ' Resets the flag for every row, so one row's result never carries over to the
                    ' next.
                    blnCapWizProfileExists = True

                    cwProfiles = New List(Of WelviNo.WC_CapWiz_Profile)
                    Dim cwProfileManager As New BelreNo.WC_CapWiz_ProfileManager
                    ' Wraps a single EXTERNAL_ID in a list to reuse the list-based lookup, so
                    ' there is one query per row.
                    cwProfiles = cwProfileManager.GetCapWiz_ProfilesListByProfileID(BelreNo.WC_ListHelper.ConvertIntegerToListOfInteger(CInt(row("EXTERNAL_ID"))))

                    If cwProfiles.Count = 0 Then
                        blnCapWizProfileExists = False
                    End If

                    ' One zero id among the link records is enough to clear the flag. For example,
                    ' records with ids 55 and 0 give False, which sends the row to GetCapWizUser.
                    For Each cwProfile As WelviNo.WC_CapWiz_Profile In cwProfiles
                        If cwProfile.capwiz_id = 0 Then
                            blnCapWizProfileExists = False

                        End If
                    Next

                    If Not blnCapWizProfileExists Then
                        ' Makes a remote call only for rows that the local records could not
                        ' confirm.
                        blnCapWizProfileExists = objCapWizMgr.GetCapWizUser(CInt(row("EXTERNAL_ID")))
                    End If


                    ' Rows that neither check confirms are skipped without any error.
                    If blnCapWizProfileExists Then
                        objCapWizMgr.UpdatePersonOfficials(row("ADDRESS").ToString(), row("CITY").ToString(), row("State").ToString(), row("AZIP").ToString(), row("BZIP").ToString(), CInt(row("EXTERNAL_ID")))
                    End If
                Next

                ' Non-empty error text on the IG_CapWiz object created above becomes the exception
                ' message, which appears in BackgroundWorker4's completion handler through
                ' e.Error.
                If objCapWiz.CapWizSyncDownErrors.Trim <> "" Then
                    Throw New Exception(objCapWiz.CapWizSyncDownErrors.Trim)
                End If
            End If
        Catch ex As Exception
            ' Rethrows so that the failure reaches the BackgroundWorker instead of being
            ' swallowed.
            Throw ex
        End Try
    End Sub

    Private Sub BackgroundWorker4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        UpdateProfiles()
    End Sub

    ''' <summary>
    ''' Uses the same error, cancel and success handling as the district worker, but keyed by
    ''' mint_ProfileDataBackgroundProcessID.
    ''' </summary>
    Private Sub BackgroundWorker4_RunWorkerComplete(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your district update from CapWiz has timed out.  Please try again in 15 minutes.", "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error updating your Profile CapWiz district data:" & vbNewLine & vbNewLine & e.Error.Message, "CapWiz data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
                MessageBox.Show("Cancelled CapWiz data update.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
                Dim dlgRes As New DialogResult
                dlgRes = MessageBox.Show("CapWiz district data updated.  Would you like to refresh the datagrids?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgRes = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    GetCapWiz_Data()
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
    End Sub

    ''' <summary>
    ''' Reloads the grids synchronously on the UI thread under a wait cursor. The cursor is reset
    ''' after both success and a logged failure.
    ''' </summary>
    Private Sub lnkGetData_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetData.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            GetCapWiz_Data()
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
