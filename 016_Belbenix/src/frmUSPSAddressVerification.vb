' Lets the user pick profiles through a lookup browser, loads their stored addresses into a
' dataset for review, and on confirmation cleans those addresses on a background worker. The
' selection handler fills mary_ProfileIDs, which the worker later reads. The sync button is
' enabled only after a load returns rows, so a selection must happen before a sync. The background
' process id is registered before the worker starts and released when it completes.
Imports System.ComponentModel
Imports BelreNo

Public Class frmUSPSAddressVerification
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Profile IDs from the last confirmed lookup. DoWork reads them on the worker thread, so they
    ''' must be set before the worker starts.
    ''' </summary>
    Dim mary_ProfileIDs As ArrayList
    ''' <summary>
    ''' Id returned when the job is registered. Each completion branch passes it back to remove the
    ''' entry.
    ''' </summary>
    Dim mint_BackgroundProcessId As Integer = 0

#Region "Form Events"
    Private Sub frmUSPSAddressVerification_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim lform_setup As New FormSetUp

        lform_setup.ApplyDefaults(Me)
    End Sub
    Private Sub cmdSelectProfiles_Click(sender As Object, e As EventArgs) Handles cmdSelectProfiles.Click
        Try
            Dim lform_addProfiles As New frmProfilesBrowser

            lform_addProfiles.IsLookUpForm = True
            ' Cancelling the browser leaves the earlier IDs, grid rows and sync button state
            ' unchanged.
            If lform_addProfiles.ShowDialog() = DialogResult.OK Then
                'get profile IDs
                mary_ProfileIDs = lform_addProfiles.ReturnProfileIDs
                'select addresses into a dataset
                dsAddresses.Tables(0).Clear()
                Dim lobj_IGData = New IG_Data("")
                ' The IDs are joined into the IN list, so one query returns the address fields of
                ' every chosen profile. The table was cleared just before, so only the new
                ' selection shows.
                Dim lstr_SQL = "Select ProfileID, ReportName, Address1, Address2, City, State, Zip, ZipExt " & _
                " From Profile Where ProfileID in (" & lobj_IGData.ConvertArraylistToCommaSeperatedString(mary_ProfileIDs) & ")"
                lobj_IGData.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dsAddresses.Tables(0))
                ' With no matching rows, sync stays disabled, so the background update cannot
                ' start.
                If dsAddresses.Tables(0).Rows.Count > 0 Then
                    'enable the sync button
                    cmdSync.Enabled = True
                Else
                    cmdSync.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Failures are recorded with user, database and form name, then shown; the form stays
            ' open.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Name
            lobj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdSync_Click(sender As Object, e As EventArgs) Handles cmdSync.Click
        Dim llngr_decision As DialogResult
        llngr_decision = MessageBox.Show("Are you sure you want to force the selected addresses to confirm to USPS standards?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If llngr_decision = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            'put the update into the background
            mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("USPS Addresses Updating")
            MessageBox.Show("This update will occur in the background.  You will be notified when it is finished sending.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' RunWorkerAsync returns at once, so the wait cursor shows only briefly.
            BackgroundWorker1.RunWorkerAsync()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            'update the selected profiles with USPS address
            Dim lobj_USPS As New IG_USPS()
            ' Runs on a worker thread with the IDs captured at the last selection.
            lobj_USPS.CleanProfileAddresses(mary_ProfileIDs)

        Catch ex As Exception
            ' Rethrowing hands the exception to RunWorkerCompleted through e.Error.
            Throw ex
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerComplete(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Each outcome removes the background entry before telling the user the result.
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            MessageBox.Show("Error updating USPS addresses." & vbCrLf & vbCrLf & e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            MessageBox.Show("Cancelled USPS address update.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            MessageBox.Show("USPS Addresses updated.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' The form closes after any outcome, so the user must reopen it to make another selection.
        Me.Close()
    End Sub

#End Region

End Class
