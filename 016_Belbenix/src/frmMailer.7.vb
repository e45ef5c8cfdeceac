' Builds the Constant Contact part of the mailer form, which uploads the profiles in the To grid
' to a new or existing contact list and loads that grid from predefined queries. The upload click
' scans the grid rows, counts skipped or suspect rows, and passes the kept profile IDs and the
' list name to a BackgroundWorker. The worker fetches the profiles and sends them to the list. The
' completion handler undoes the busy state that the click set up: the disabled button, the
' progress bar and the registered background process. The load and append buttons run the query
' chosen in a dropdown and hand the resulting profile IDs to PopulateListView.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text
Imports System.Web.Mail
Imports Newtonsoft.Json.Linq
Imports Telerik.Windows
Imports VelvoLin
Imports Belbenix_ConstantContact
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports TelviTo

Partial Public Class frmMailer
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Tells PopulateListView which list to fill; TOList is the only member and is what both query
    ''' buttons pass.
    ''' </summary>
    Public Enum ListToPopulate
        TOList
    End Enum

#Region "Mail Centre Constant Contact"
    ''' <summary>
    ''' Checks and counts the grid rows, works out the target list name, then starts the upload on a
    ''' background thread so the form stays responsive.
    ''' </summary>
    Private Sub cmdUploadToConstantContact_Click(sender As Object, e As EventArgs) Handles cmdUploadToConstantContact.Click

        ' The overwrite warning depends only on whether a dropdown entry past index 0 is selected,
        ' not on which radio button is checked; answering No ends the handler before any work is
        ' done.
        If ddCCList.SelectedIndex < 1 Then
        Else
            Dim result = MessageBox.Show("This action will completely overwrite the existing Constant Contact list " + ddCCList.SelectedItem.ToString + " with the selected Profiles. " +
                                         " Any emails in this Constant Contact list that are not in Belbenix Connect will be removed.  Do you want to continue?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

            If result = DialogResult.No Then Return
        End If


        Dim wc_cc As New WC_ConstantContact

        Dim sbEmails As New StringBuilder("")

        ' A new worker is created and wired on each click, so each upload has its own DoWork and
        ' completion handlers.
        Dim wc_bwCC As New BackgroundWorker

        'set up the background worker to sync the contacts to constant contact
        AddHandler wc_bwCC.DoWork, AddressOf BWConstantContact_DoWork
        AddHandler wc_bwCC.RunWorkerCompleted, AddressOf BWConstantContact_RunWorkerComplete

        Dim wc_emailMgr As New WC_EmailManager

        ' arrProfileIDs holds the distinct positive profile IDs to upload; the four counters only
        ' feed the summary message.
        Dim arrProfileIDs As New List(Of Integer)
        Dim dnc_cnt As Integer = 0
        Dim dup_cnt As Integer = 0
        Dim blank_cnt As Integer = 0
        Dim invalid_cnt As Integer = 0
        For Each Row As Xceed.Grid.DataRow In dgTo.DataRows

            Dim email As String = CType(Row, Xceed.Grid.CellRow).Cells("Email").Value.ToString.Trim
            Dim profileId As Integer = CType(CType(Row, Xceed.Grid.CellRow).Cells("ProfileID").Value, Int32)
            Dim sendEmailToProfile As Boolean = CType(CType(Row, Xceed.Grid.CellRow).Cells("SendEmail").Value, Boolean)

            ' A row counts as a duplicate only if it is marked to receive email, has a positive
            ' ID, and that ID is already in arrProfileIDs; the lookup is a linear scan of the list
            ' kept so far.
            Dim isDuplicate As Boolean = False


            'see if the record is a duplicate that was already added
            For Each prof_id As Integer In arrProfileIDs
                If prof_id = profileId Then
                    If sendEmailToProfile = True AndAlso profileId > 0 Then
                        isDuplicate = True
                        Exit For
                    End If
                End If
            Next

            If isDuplicate Then
                dup_cnt += 1
            End If

            ' Blank and invalid emails are counted only for rows that may be emailed, and those
            ' rows are still uploaded. A row can count both as a duplicate and as blank or
            ' invalid.
            If sendEmailToProfile = False Then
                dnc_cnt += 1
            Else
                'validate the email address
                If email.Trim = "" Then
                    blank_cnt += 1
                ElseIf Not wc_emailMgr.IsValidEmail(email) Then
                    invalid_cnt += 1
                End If
            End If

            ' Example: three rows with SendEmail true and IDs 5, 5 and 0 give arrProfileIDs {5}
            ' and dup_cnt 1. ID 0 is never added.
            If sendEmailToProfile AndAlso profileId > 0 AndAlso Not isDuplicate Then
                arrProfileIDs.Add(profileId)
            End If

        Next

        Dim cclist As String = ""
        ' The list-name checks run after the grid scan but before anything is started. If neither
        ' radio button is checked, cclist stays empty and is passed on as it is.
        If rdoCCNewList.Checked Then
            If txtCCListName.Text.Trim = String.Empty Then
                MsgBox("Please enter a list name before uploading to Constant Contact", MsgBoxStyle.Information)
                Exit Sub
            Else
                cclist = txtCCListName.Text.Trim
            End If
        ElseIf rdoCCExistingList.Checked Then
            If ddCCList.SelectedItem Is Nothing Then
                MsgBox("Please select a list name before uploading to Constant Contact", MsgBoxStyle.Information)
                Exit Sub
            Else
                cclist = ddCCList.SelectedItem.ToString
            End If
        End If

        ' The element order (ID list first, list name second) must match how
        ' BWConstantContact_DoWork unpacks e.Argument.
        Dim obj As Object = New Object() {arrProfileIDs, cclist}

        Dim msgDoNotEmail As String = ""
        Dim msgStatus As String = ""
        If dnc_cnt > 0 Then
            msgDoNotEmail = msgDoNotEmail + dnc_cnt.ToString + " of the selected Profiles are flagged as Do Not Email in BelbeNix Connect.  "
        End If

        If dup_cnt > 0 Then
            msgDoNotEmail = msgDoNotEmail + dup_cnt.ToString + " of the selected Profiles were duplicates.  "
        End If

        If blank_cnt > 0 Then
            msgStatus = msgStatus + blank_cnt.ToString + " of the selected Profiles have a blank email address.  "
        End If

        If invalid_cnt > 0 Then
            msgStatus = msgStatus + invalid_cnt.ToString + " of the selected Profiles have an invalid email address.  "
        End If


        ' Two message parts are joined: the do-not-email and duplicate counts come first, then the
        ' blank and invalid counts. The upload starts only when at least one ID is kept; otherwise
        ' only the summary is shown.
        If arrProfileIDs.Count > 0 Then
            If msgDoNotEmail <> "" Then
                msgDoNotEmail += "Constant Contact will not import these records.  "
            End If

            If msgStatus <> "" Then
                msgDoNotEmail += msgStatus + "You will need to update these records in Constant Contact.  "
            End If

            'create the background process
            mint_BackgroundProcessId_CC = IG_BackgroundProcess.BackgroundProcessAdd("Syncing with Constant Contact.")

            'run the thread
            wc_bwCC.RunWorkerAsync(obj)

            'Show status progress bar
            WC_WindowsFormApplication.GetWPFApplicationHelperObject().ShowStatusProgressBar()
            ' The button stays disabled until the completion handler runs. This keeps a second
            ' upload from starting from here and overwriting the single
            ' mint_BackgroundProcessId_CC field before it is removed.
            cmdUploadToConstantContact.Enabled = False
            ' Example: 3 grid rows with 2 kept IDs gives "2 of 3 records are being uploaded"; if
            ' all rows are kept, only the count is shown.
            Dim count As String = arrProfileIDs.Count.ToString()
            If arrProfileIDs.Count < dgTo.DataRows.Count Then
                count = arrProfileIDs.Count.ToString + " of " + dgTo.DataRows.Count.ToString
            End If
            msgDoNotEmail += count + " records are being uploaded. Click on ""Contacts"" --> ""Activity"" in Constant Contact to view the status of your upload."
        Else
            ' With no IDs kept, no background process is registered and no worker is started, so
            ' the completion handler never runs for this click.
            msgDoNotEmail += "The list of 0 records will not be uploaded to Constant Contact."

        End If

        MessageBox.Show(msgDoNotEmail, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. It loads the full profiles for the
    ''' collected IDs and adds or updates them in the named list. Any exception reaches the
    ''' completion handler through e.Error.
    ''' </summary>
    Private Sub BWConstantContact_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim wc_cc As New WC_ConstantContact
        Dim obj As Object = e.Argument
        ' Late-bound indexing of the object array packed by the click handler: index 0 holds the
        ' IDs and index 1 holds the list name.
        Dim arrProfileIDs As List(Of Integer) = obj(0)
        Dim ccListName As String = obj(1)
        Dim pm As New WC_ProfileManager
        Dim profiles As List(Of WelviNo.WC_Profile) = pm.GetProfileList(arrProfileIDs, "")
        wc_cc.AddOrUpdateProfilesForList(ccListName, profiles)
    End Sub

    ''' <summary>
    ''' Runs after the worker finishes. Every branch re-enables the upload button, stops the
    ''' progress bar and removes the background process registered by the click handler, so that
    ''' cleanup must stay in all three branches.
    ''' </summary>
    Private Sub BWConstantContact_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then

            cmdUploadToConstantContact.Enabled = True

            WC_WindowsFormApplication.GetWPFApplicationHelperObject().StopStatusProgressBar()

            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId_CC)

            ' The exception message is shown so the user can see why the upload failed.
            MessageBox.Show("Error Uploading Constant Contact List " + vbNewLine + vbNewLine + e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf e.Cancelled Then
            cmdUploadToConstantContact.Enabled = True
            WC_WindowsFormApplication.GetWPFApplicationHelperObject().StopStatusProgressBar()
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId_CC)
            MessageBox.Show("Canceled Uploading Constant Contact List", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            cmdUploadToConstantContact.Enabled = True
            WC_WindowsFormApplication.GetWPFApplicationHelperObject().StopStatusProgressBar()
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId_CC)
            ' On success the user is offered to open Constant Contact in the default browser.
            If MessageBox.Show("Your Constant Contact contact list has been uploaded.  " +
                               "Constant Contact will process the upload in small batches and may take some time " +
                               "to complete.  Constant Contact will only import Contacts with valid email addresses" +
                               " which have not been unsubscribed from Constant Contact.  Would you like to open Constant Contact now?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                WC_WindowsFormApplication.GetWPFCommandObject.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.constantcontact.com")
            End If
        End If
    End Sub

    Private Sub lnkOpenConstantContact_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOpenConstantContact.LinkClicked
        WC_WindowsFormApplication.GetWPFCommandObject.WebBrowsing_ViewWebPageInDefaultBrowser("http://www.constantcontact.com")
    End Sub

    ''' <summary>
    ''' Shows either the free-text name box or the existing-list dropdown.
    ''' rdoCCExistingList_CheckedChanged sets the same layout in mirror image, so whichever of the
    ''' two events fires, the visible control matches the checked option.
    ''' </summary>
    Private Sub rdoCCNewList_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCCNewList.CheckedChanged

        If rdoCCNewList.Checked Then
            ddCCList.Visible = False
            txtCCListName.Visible = True
            lblCCListName.Text = "New List Name"

        Else
            ddCCList.Visible = True
            txtCCListName.Visible = False
            lblCCListName.Text = "Existing List Name"

        End If
    End Sub

    ''' <summary>
    ''' Mirror of rdoCCNewList_CheckedChanged; each handler alone sets all three controls.
    ''' </summary>
    Private Sub rdoCCExistingList_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCCExistingList.CheckedChanged
        If rdoCCExistingList.Checked Then
            ddCCList.Visible = True
            txtCCListName.Visible = False
            lblCCListName.Text = "Existing List Name"

        Else
            ddCCList.Visible = False
            txtCCListName.Visible = True
            lblCCListName.Text = "New List Name"

        End If
    End Sub

    ''' <summary>
    ''' Fills txtCCLinks with five labelled portal URLs, each built from the web root,
    ''' mstr_WebsiteRootFolder and a fixed page path. Entries are separated by blank lines. Any
    ''' exception is shown in a message box and leaves the text box unchanged.
    ''' </summary>
    Private Sub GetConstantContactLinks()

        Try
            Dim encrypter = New IG_Encryption()

            Dim licKeyEncrypt As String = encrypter.Encrypt(WC_ApplicationManager.ApplicationInstance.LicKey)
            ' This literal token is put as the ProfileID value in every link; the method itself
            ' never replaces it.
            Dim uniqueCode As String = "$subscriber.customtext2$"

            Dim webRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot

            Dim sbLinks As New StringBuilder

            'Online Payment Link
            sbLinks.Append("Online Payment Link")
            sbLinks.Append(vbNewLine)
            sbLinks.Append(webRoot + mstr_WebsiteRootFolder + "/WCPages/WCEcommerce/OnlineBillPayPage.aspx?ProfileID=" + uniqueCode)
            sbLinks.Append(vbNewLine)
            sbLinks.Append(vbNewLine)

            'Profile Update Link
            sbLinks.Append("Profile Update Link")
            sbLinks.Append(vbNewLine)
            sbLinks.Append(webRoot + mstr_WebsiteRootFolder + "/WCPages/WCPortal/PortalUpdateProfile.aspx?ProfileID=" + uniqueCode)
            sbLinks.Append(vbNewLine)
            sbLinks.Append(vbNewLine)


            'Referral Report Link
            sbLinks.Append("Referral Report Link")
            sbLinks.Append(vbNewLine)
            ' This link upper-cases the folder and page path and adds a fixed 30-day window. For
            ' example, if today is the 31st of a 31-day month, StartDate is the 1st of that month.
            ' Both dates use the current culture's short date format.
            sbLinks.Append(webRoot + mstr_WebsiteRootFolder.ToUpper + "/WCPAGES/WCDIRECTORY/DIRECTORYREPORTPAGE.ASPX?ProfileID=" + uniqueCode + "&StartDate=" + Date.Today.AddDays(-30).ToShortDateString + "&EndDate=" + Date.Today.ToShortDateString)
            sbLinks.Append(vbNewLine)
            sbLinks.Append(vbNewLine)


            'Affiliation Update Link
            sbLinks.Append("Affiliation Update Link")
            sbLinks.Append(vbNewLine)
            sbLinks.Append(webRoot + mstr_WebsiteRootFolder + "/WCPages/WCPortal/PortalUpdateAffiliations.aspx?ProfileID=" + uniqueCode)
            sbLinks.Append(vbNewLine)
            sbLinks.Append(vbNewLine)

            'Portal Login Link
            sbLinks.Append("Portal Login Link")
            sbLinks.Append(vbNewLine)
            sbLinks.Append(webRoot + mstr_WebsiteRootFolder + "/WCPages/WCPortal/PortalStartPage.aspx?ProfileID=" + uniqueCode)

            txtCCLinks.Text = sbLinks.ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the To grid with the profiles returned by the selected predefined query.
    ''' </summary>
    Private Sub cmdLoadDataView_Click(sender As Object, e As EventArgs) Handles cmdLoadDataView.Click

        txtSelectSQL.Text = ""

        ' Index 0 counts as no selection, so nothing is queried; the dirty flag below is still
        ' reset in that case.
        If ddDefinedProfileSelect.SelectedIndex > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The entry at index 20 needs a creation batch number in txtBatch, so an empty box
            ' stops the handler before the grid is cleared.
            If ddDefinedProfileSelect.SelectedIndex = 20 Then
                'check for the value in the batch text bix
                If txtBatch.Text.Trim = "" Then
                    MessageBox.Show("Please enter a vaild Creation Batch Number", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            ' The grid is cleared before the query runs, so an empty result leaves it empty.
            dgTo.DataRows.Clear()
            Dim list As New List(Of Integer)
            ' The dropdown's SelectedValue is the SQL text itself. It is shown in txtSelectSQL and
            ' run unchanged, so each query must return a ProfileID column.
            txtSelectSQL.Text = ddDefinedProfileSelect.SelectedValue.ToString
            SqlCommand1.CommandText = txtSelectSQL.Text

            SqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While reader.Read
                list.Add(reader("ProfileID").ToString)
            End While
            reader.Close()
            SqlConnection1.Close()

            ' Only a non-empty ID list reaches PopulateListView; an empty one gets a "No results
            ' found." message instead.
            If list.Count > 0 Then
                PopulateListView(frmMailer.ListToPopulate.TOList, list)
            Else
                Me.Cursor = Cursors.Default
                MessageBox.Show("No results found.", "", MessageBoxButtons.OK)
            End If
            Me.Cursor = Cursors.Default

        End If

        'Set this variable to False after populating the grid

        mbol_DefinedProfileSelectIsDirty = False

    End Sub

    ''' <summary>
    ''' Same steps as cmdLoadDataView_Click except that the To grid is not cleared, so the query's
    ''' profiles go into the grid alongside the rows already there.
    ''' </summary>
    Private Sub cmdAppendList_Click(sender As Object, e As EventArgs) Handles cmdAppendList.Click

        txtSelectSQL.Text = ""

        If ddDefinedProfileSelect.SelectedIndex > 0 Then
            Me.Cursor = Cursors.WaitCursor
            If ddDefinedProfileSelect.SelectedIndex = 20 Then
                'check for the value in the batch text bix
                If txtBatch.Text.Trim = "" Then
                    MessageBox.Show("Please enter a vaild Creation Batch Number", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            ' Unlike the load button, existing grid rows are kept here.
            Dim list As New List(Of Integer)
            txtSelectSQL.Text = ddDefinedProfileSelect.SelectedValue.ToString
            SqlCommand1.CommandText = txtSelectSQL.Text

            SqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While reader.Read
                list.Add(reader("ProfileID").ToString)
            End While
            reader.Close()
            SqlConnection1.Close()

            If list.Count > 0 Then
                ' PopulateListView gets the same TOList target as in the load handler, but here
                ' the grid still holds its earlier rows.
                PopulateListView(frmMailer.ListToPopulate.TOList, list)
            Else
                Me.Cursor = Cursors.Default
                MessageBox.Show("No results found.", "", MessageBoxButtons.OK)
            End If
            Me.Cursor = Cursors.Default

        End If

        'Set this variable to False after populating the grid

        mbol_DefinedProfileSelectIsDirty = False


    End Sub

#End Region

End Class
