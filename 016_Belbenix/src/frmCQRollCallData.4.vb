' Drives CQ Roll Call synchronisation from the form: button handlers ask the user to confirm,
' register an entry with IG_BackgroundProcess, store its id in a form field and start a
' BackgroundWorker. Each DoWork handler reads the rows of dsCapWiz or the viewModel settings and
' calls the roll-call client or the CapWiz managers off the UI thread. The matching
' RunWorkerCompleted handler runs back on the UI thread, removes the registered entry by the same
' stored id and reports an error, a cancel or a success. After some successes it reloads the grids
' through GetCapWiz_Data. Shared state lives in form fields: dsCapWiz, the mint_ process ids,
' mstr_BadRequests and mobj_CapWiz.
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports Xceed.Grid.Reporting
Imports System.Drawing.Printing
Imports BelreNo

Partial Public Class frmCQRollCallData
    Inherits WC_WindowsForm

#Region "Member Variables"

#End Region

#Region "BackgroundWorker3"

    ''' <summary>
    ''' Pushes local profiles to CQ Roll Call. It collects EXTERNAL_ID values from the first table
    ''' of dsCapWiz, loads those profiles, maps each one to an advocate DTO, attaches any known
    ''' CapWiz id, then uploads the DTOs. Exceptions are not caught here, so they reach the
    ''' completed handler as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

        Dim bolSavedSuccessfully As Boolean = False
        Dim strError As String = ""
        Dim whichMode As String = CStr(e.Argument).ToString

        Dim objProfile As BelreNo.WC_ProfileManager = New BelreNo.WC_ProfileManager
        Dim objCapWiz As BelreNo.WC_CapWizManager = New BelreNo.WC_CapWizManager

        Dim profiles As List(Of WelviNo.WC_Profile) = New List(Of WelviNo.WC_Profile)

        ' Rows with a null EXTERNAL_ID are skipped. Other values go through CInt, so a value that
        ' cannot convert throws and ends the whole upload. An empty table yields an empty id list.
        Dim externalIds = dsCapWiz.Tables(0).Rows() _
                                         .Cast(Of System.Data.DataRow)() _
            .Where(Function(row) Not row.IsNull("EXTERNAL_ID")) _
            .Select(Function(row) CInt(row("EXTERNAL_ID"))).ToList()

        profiles = objProfile.GetProfileList(externalIds, "")

        Dim profileAdd As List(Of WelviNo.WC_Profile) = New List(Of WelviNo.WC_Profile)
        Dim profileUpdate As List(Of WelviNo.WC_Profile) = New List(Of WelviNo.WC_Profile)

        'get capwizUsers
        Dim objCapWizManager As BelreNo.WC_CapWizManager = New BelreNo.WC_CapWizManager
        ' These CapWiz link records are matched against each profile by ProfileID in the inner
        ' loop below.
        Dim capwizusers = objCapWizManager.GetCapWizIDFromProfiles(profiles)

        'build list
        Dim webProfiles As List(Of WelviNo.WC_AdvocateDto) = New List(Of WelviNo.WC_AdvocateDto)()
        Dim cqclient As SyvaLio.CQRollCall.WC_CQRollCallClient

        For Each profile As WelviNo.WC_Profile In profiles
            Dim WebProfile As WelviNo.WC_AdvocateDto = New WelviNo.WC_AdvocateDto
            Dim email As WelviNo.WC_EmailAddressDto = New WelviNo.WC_EmailAddressDto()
            Dim address As WelviNo.WC_PostalAddressDto = New WelviNo.WC_PostalAddressDto()

            WebProfile.active = True
            WebProfile.advocateSourceTypeId = "5"
            WebProfile.companyName = profile.OrgName
            ' All three timestamps are the build time. dateCreated is cleared again below for
            ' profiles that already have a CapWiz link.
            WebProfile.dateCreated = DateTime.Now
            WebProfile.dateLastAction = DateTime.Now
            WebProfile.dateUpdated = DateTime.Now
            ' externalId carries the local ProfileId, so each remote advocate can be tied back to
            ' its local profile.
            WebProfile.externalId = profile.ProfileId
            WebProfile.firstName = profile.FirstName
            WebProfile.jobTitle = profile.Title
            WebProfile.lastName = profile.LastName
            WebProfile.middleName = profile.Mi
            WebProfile.namePrefix = profile.Prefix
            WebProfile.nameSuffix = profile.Suffix
            WebProfile.userCreated = ""
            WebProfile.userUpdated = ""

            address.city = profile.City
            address.postalCode = profile.Zip
            address.state = profile.State
            address.street1 = profile.Address1
            address.street2 = profile.Address2

            ' OrgInd picks where the one address goes: the work address for organisation profiles,
            ' the home address otherwise. The other address property is never assigned.
            If profile.OrgInd = True Then
                WebProfile.workPostalAddress = address
            Else
                WebProfile.homePostalAddress = address
            End If

            email.address = profile.Email

            WebProfile.emailAddress = email

            ' Scans every CapWiz link for each profile. On a match the DTO gets that capwiz_id as
            ' its id and loses its dateCreated. Profiles with no match keep an unset id and the
            ' current time. If several links match, the last one wins.
            For Each cw As WelviNo.WC_CapWiz_Profile In capwizusers
                If cw.ProfileID = profile.ProfileId Then
                    WebProfile.id = cw.capwiz_id
                    WebProfile.dateCreated = Nothing
                End If
            Next

            webProfiles.Add(WebProfile)

        Next

        'save list
        cqclient = New SyvaLio.CQRollCall.WC_CQRollCallClient

        ' Lists of 100 or fewer go up in one call. Larger lists are split, and VB's "/" is
        ' floating-point division, so Floor equals Ceiling only when i is a multiple of 100.
        ' Traced for 250 DTOs: at i=0 one DTO is sent, at i=100 DTOs 1..100, at i=200 DTOs
        ' 101..200. The remaining 49 (201..249) are sent by the check after the loop.
        If webProfiles.Count > 100 Then

            Dim postProfiles As List(Of WelviNo.WC_AdvocateDto) = New List(Of WelviNo.WC_AdvocateDto)()

            For i As Integer = 0 To webProfiles.Count - 1
                postProfiles.Add(webProfiles(i))
                If Math.Floor(i / 100) = Math.Ceiling(i / 100) Then
                    'if increments of 100 or at the end of list...
                    cqclient.UploadProfiles(postProfiles)
                    postProfiles = Nothing
                    postProfiles = New List(Of WelviNo.WC_AdvocateDto)()
                End If
            Next

            ' Sends whatever accumulated after the last multiple of 100. The batch is empty only
            ' when the last index itself was a multiple of 100.
            If postProfiles.Count > 0 Then
                cqclient.UploadProfiles(postProfiles)
                postProfiles = Nothing
            End If
        Else
            cqclient.UploadProfiles(webProfiles)
            webProfiles = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Every branch removes the sync entry registered under mint_SyncBackgroundProcessId. Errors
    ''' are split by whether the message contains "timed out", which picks a retry-later text over
    ''' the raw exception message.
    ''' </summary>
    Private Sub BackgroundWorker3_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your sync with CQ Roll Call has timed out.  Please try again in 15 minutes.", "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error syncing your CQ Roll Call data:" & vbNewLine & vbNewLine & e.Error.Message, "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled = True Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)
                MessageBox.Show("Cancelled CQ Roll Call data sync.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_SyncBackgroundProcessId)
                MessageBox.Show("Success!  Profiles sent to CQ Roll Call.  The Sync process may take up to 90 minutes after the Profiles are received by CQ Roll Call.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Strips spaces, parentheses, hyphens, dots and underscores, and keeps every other character.
    ''' For example, "(555) 123-4567" becomes "5551234567" and "+1 555.123" becomes "+1555123".
    ''' Passing Nothing throws on the first Replace.
    ''' </summary>
    Private Function CleanUpPhoneNumbers(ByVal phone As String) As String

        Dim strCleanPhone As String

        strCleanPhone = ""

        'replace special characters
        strCleanPhone = phone.Replace(" ", "").Replace("(", "").Replace(")", "").Replace("-", "").Replace(".", "").Replace("_", "")

        Return strCleanPhone
    End Function

    ''' <summary>
    ''' Only "Disable" maps to Disabled. "Update", "Subscribe" and any other text, including an
    ''' empty string, fall through to Subscribed.
    ''' </summary>
    Private Function GetCapWizSubscriptionTypeFromddMode(ByVal ddMode As String) As BelreNo.WC_CapWizManager.CapWizSubscriptionType

        Dim retval As BelreNo.WC_CapWizManager.CapWizSubscriptionType = Nothing

        Select Case ddMode
            Case "Update"
                retval = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed
            Case "Subscribe"
                retval = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed
            Case "Disable"
                retval = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Disabled
            Case Else
                retval = BelreNo.WC_CapWizManager.CapWizSubscriptionType.Subscribed
        End Select

        Return retval
    End Function

    ''' <summary>
    ''' Starts the download of CQ Roll Call data after a Yes/No confirmation. The radio and checkbox
    ''' states are copied into form fields on the UI thread before the worker starts. The id
    ''' returned by BackgroundProcessAdd is what the BackgroundWorker1 completed handler removes. If
    ''' the worker is already busy, RunWorkerAsync throws and the Catch logs and shows that error.
    ''' The wait cursor is reset as soon as the worker starts, not when it finishes.
    ''' </summary>
    Private Sub cmdUpdateCapWizProfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateCapWizProfiles.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim result As DialogResult = Nothing

            result = MessageBox.Show("Are you sure you want to update the CQ Roll Call data?  This process can take several hours depending on the amount of data being returned from CQ Roll Call.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then

                mbol_GetLatestChangesOnly = Not rdoDownloadAll.Checked
                mbol_IncludeActionsAndMessages = chkIncludeActionsAndMessages.Checked
                'add background process
                mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("CQ Roll Call data updating")
                'call background worker that imports all data
                BackgroundWorker1.RunWorkerAsync()
            End If
        Catch Ex As Exception
            ' Builds an error record from the exception, the current user and the database name,
            ' saves it with RecordError, then shows the message. The other handlers in this form
            ' repeat this same logging block.
            Dim objError As IG_Error = New IG_Error

            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance().WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance().InitialCatalog
            objError.StackTrace = Ex.StackTrace
            objError.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objError.InnerException = Ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

#Region "BackgroundWorker1"

    ''' <summary>
    ''' Asks the roll-call client to refresh representative data. When GetAllCapWizUsers is True,
    ''' the criteria object goes out with no date bounds. Otherwise both date properties and a text
    ''' query are filled from the viewModel range.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim criteria As WelviNo.WC_PersonSearchCriteriaDto = New WelviNo.WC_PersonSearchCriteriaDto()

        If viewModel.GetAllCapWizUsers = False Then
            ' .Date drops the time part, so the bounds are whole days, matching the yyyy-MM-dd
            ' text in the query. For a range min..max the query reads
            ' "(dateUpdatedBetween:min,max)".
            criteria.dateUpdatedMin = viewModel.UpdatedMin.Date
            criteria.dateUpdatedMax = viewModel.UpdatedMax.Date
            criteria.query = "(dateUpdatedBetween:" & viewModel.UpdatedMin.ToString("yyyy-MM-dd") & "," & viewModel.UpdatedMax.ToString("yyyy-MM-dd") & ")"
        End If

        Dim client As SyvaLio.CQRollCall.WC_CQRollCallClient = New SyvaLio.CQRollCall.WC_CQRollCallClient()
        ' Any exception from the client surfaces as e.Error in
        ' BackgroundWorker1_RunWorkerComplete.
        client.UpdateRepresentatives(criteria)

    End Sub

    ''' <summary>
    ''' On success, any non-blank CapWizSyncDownErrors text on mobj_CapWiz is shown first as a list
    ''' of issues. The success message follows, then the grids are always reloaded.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your sync with CQ Roll Call has timed out.  Please try again in 15 minutes.", "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error syncing your CQ Roll Call data:" & vbNewLine & vbNewLine & e.Error.Message, "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled = True Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Cancelled CQ Roll Call data sync.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                If mobj_CapWiz.CapWizSyncDownErrors.Trim <> "" Then
                    MessageBox.Show("The following issues were found while syncing your CQ Roll Call data:" & vbNewLine & vbNewLine & mobj_CapWiz.CapWizSyncDownErrors.Trim, "CQ Roll Call data sync issues", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

                MessageBox.Show("CQ Roll Call data synced.  The CQ Roll Call datagrids will now be refreshed.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                GetCapWiz_Data()

            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens the CQ Roll Call home page in the default browser through Process.Start. The client id
    ''' is read but not passed to the page.
    ''' </summary>
    Private Sub lnkCapWizHome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCapWizHome.LinkClicked
        Try
            Dim objCapWiz As IG_CapWiz = New IG_CapWiz
            Dim strUsername As String
            Dim strURL As String


            strUsername = objCapWiz.CapWizClientID
            strURL = "http://cqrollcall.com/"

            Process.Start(strURL)

        Catch Ex As Exception
            Dim objError As IG_Error = New IG_Error

            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance().WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance().InitialCatalog
            objError.StackTrace = Ex.StackTrace
            objError.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objError.InnerException = Ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the home link but opens the engagement admin site. Launch failures are logged and
    ''' shown through the shared error block.
    ''' </summary>
    Private Sub lnkCapWizAdmin_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCapWizAdmin.LinkClicked
        Try
            Dim objCapWiz As IG_CapWiz = New IG_CapWiz
            Dim strUsername As String
            Dim strURL As String


            strUsername = objCapWiz.CapWizClientID
            strURL = "https://admin.cqrcengage.com/"

            Process.Start(strURL)

        Catch Ex As Exception
            Dim objError As IG_Error = New IG_Error

            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance().WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance().InitialCatalog
            objError.StackTrace = Ex.StackTrace
            objError.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objError.InnerException = Ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

#Region "District Update"

    ''' <summary>
    ''' Despite the "District Update" region, this button starts BackgroundWorker4, which runs
    ''' UpdateProfiles. The entry id goes into mint_ProfileDataBackgroundProcessID, the field that
    ''' worker's completed handler removes.
    ''' </summary>
    Private Sub cmdUpdateReps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateReps.Click
        Try
            Dim result As DialogResult = Nothing

            result = MessageBox.Show("Are you sure you want to update the selected Profile's district data?  This data will be updated in the background.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then

                'add background process
                mint_ProfileDataBackgroundProcessID = IG_BackgroundProcess.BackgroundProcessAdd("Profile user data updating")
                'call background worker that imports all data
                BackgroundWorker4.RunWorkerAsync()

            End If
        Catch Ex As Exception
            Dim objError As IG_Error = New IG_Error

            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance().WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance().InitialCatalog
            objError.StackTrace = Ex.StackTrace
            objError.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objError.InnerException = Ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    ''' <summary>
    ''' Sends each row's address, city, state, both ZIP parts and EXTERNAL_ID to
    ''' UpdatePersonOfficials. An empty table throws before any call, and that error reaches the
    ''' caller (e.Error when run by BackgroundWorker2).
    ''' </summary>
    Private Sub UpdateDistricts()

        Dim dr As System.Data.DataRow

        If dsCapWiz.Tables(0).Rows.Count = 0 Then
            Throw New Exception("There are no Profiles to be updated.")
        Else
            Dim objCapWiz As IG_CapWiz = New IG_CapWiz
            'build WS type list to be synced
            Dim objManager As BelreNo.WC_CapWizManager = New BelreNo.WC_CapWizManager
            For Each dr In dsCapWiz.Tables(0).Rows
                Try
                    'this method is being handled via the synch option from CapWizSyncID
                    objManager.UpdatePersonOfficials(dr("ADDRESS").ToString, dr("CITY").ToString, dr("State").ToString, dr("AZIP").ToString, dr("BZIP").ToString, CInt(dr("EXTERNAL_ID")))
                Catch Ex As Exception
                    ' A "Bad Request" failure is recorded and the loop moves on to the next row.
                    ' Any other exception is rethrown, which stops the loop, so rows after it are
                    ' never sent.
                    If Ex.Message.Contains("Bad Request") Then
                        ' Each entry is the row's EXTERNAL_ID followed by " - Bad Address" and a
                        ' blank line. The text accumulates in the form field across rows.
                        mstr_BadRequests &= dr("EXTERNAL_ID").ToString & " - Bad Address" & vbNewLine & vbNewLine
                    Else
                        Throw Ex
                    End If
                End Try
            Next

        End If
    End Sub

    ''' <summary>
    ''' Runs UpdateDistricts off the UI thread, so its exceptions, including the empty-table one,
    ''' arrive as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        UpdateDistricts()

    End Sub

    ''' <summary>
    ''' Removes the district entry and reports the outcome. On success it offers to reload the
    ''' grids, and the reload happens only on Yes, under a wait cursor.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your district update from CQ Roll Call has timed out.  Please try again in 15 minutes.", "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error updating your Profile CQ Roll Call district data:" & vbNewLine & vbNewLine & e.Error.Message, "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled = True Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
                MessageBox.Show("Cancelled CQ Roll Call data update.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
                Dim result As DialogResult = Nothing

                result = MessageBox.Show("CQ Roll Call district data updated.  Would you like to refresh the datagrids?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    GetCapWiz_Data()
                    Me.Cursor = Cursors.Default
                End If

            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_DistrictDataBackgroundProcessID)
    End Sub

    ''' <summary>
    ''' Refreshes district officials only for rows that already have a CapWiz identity. A row
    ''' qualifies when it has at least one CapWiz_Profile link and none of those links has capwiz_id
    ''' 0. Failing that, it still qualifies when GetCapWizUser returns True for its EXTERNAL_ID.
    ''' Rows that fail both checks are skipped silently. Unlike UpdateDistricts, there is no "Bad
    ''' Request" handling here, so any failure ends the run.
    ''' </summary>
    Private Sub UpdateProfiles()

        Try
            Dim dr As System.Data.DataRow

            If dsCapWiz.Tables(0).Rows.Count = 0 Then
                Throw New Exception("There are no Profiles to be updated.")
            Else
                Dim objCapWiz As IG_CapWiz = New IG_CapWiz
                Dim objManager As BelreNo.WC_CapWizManager = New BelreNo.WC_CapWizManager
                Dim objProfileManager As BelreNo.WC_CapWiz_ProfileManager = New BelreNo.WC_CapWiz_ProfileManager

                Dim intCapWizIDsAdded As List(Of Integer) = New List(Of Integer)
                For Each dr In dsCapWiz.Tables(0).Rows

                    Dim bolOK As Boolean = True

                    'for CQ Roll Call data, all the info comes from the Profile table
                    'so we to get the capwiz_id (user_id) we need to look up ID from the capwiz_profile table
                    'another check is to look it up in the view to see if we can see if a link already exists
                    'this can be a problem with bad testing data but should be minimal
                    Dim lstCaps As List(Of WelviNo.WC_CapWiz_Profile) = New List(Of WelviNo.WC_CapWiz_Profile)
                    Dim objCapWizProfileManager As BelreNo.WC_CapWiz_ProfileManager = New BelreNo.WC_CapWiz_ProfileManager
                    ' The lookup takes a list of profile ids, so the single EXTERNAL_ID is wrapped
                    ' into a one-item list. A non-numeric EXTERNAL_ID throws at CInt.
                    lstCaps = objCapWizProfileManager.GetCapWiz_ProfilesListByProfileID(BelreNo.WC_ListHelper.ConvertIntegerToListOfInteger(CInt(dr("EXTERNAL_ID"))))
                    If lstCaps.Count = 0 Then
                        bolOK = False
                    End If

                    'we also check to make sure the capwiz_id is not zero
                    For Each c As WelviNo.WC_CapWiz_Profile In lstCaps
                        If c.capwiz_id = 0 Then
                            bolOK = False
                        End If
                    Next

                    'if we don't have the capwizuser in the table for the capwizid and profileid, call scripts to just add
                    Dim bolExists As Boolean = False
                    ' GetCapWizUser is called only when the link check failed, and its Boolean
                    ' result alone decides whether the row is still updated.
                    If bolOK = False Then
                        bolExists = objManager.GetCapWizUser(CInt(dr("EXTERNAL_ID")))
                    End If

                    If bolOK = True Or bolExists = True Then
                        'this method is being handled via the synch option from CapWizSyncID
                        objManager.UpdatePersonOfficials(dr("ADDRESS").ToString, dr("CITY").ToString, dr("State").ToString, dr("AZIP").ToString, dr("BZIP").ToString, CInt(dr("EXTERNAL_ID")))
                    End If

                Next
                ' After every row is processed, non-blank CapWizSyncDownErrors on the IG_CapWiz
                ' created before the loop become an exception. The completed handler then shows
                ' that text as an error.
                If objCapWiz.CapWizSyncDownErrors.Trim <> "" Then
                    Throw New Exception(objCapWiz.CapWizSyncDownErrors.Trim)
                End If
            End If
        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs UpdateProfiles off the UI thread, so the empty-table exception and the sync-error
    ''' exception both reach e.Error.
    ''' </summary>
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork

        UpdateProfiles()

    End Sub

    ''' <summary>
    ''' Mirrors the BackgroundWorker2 handler with the same district wording, but removes
    ''' mint_ProfileDataBackgroundProcessID, the id stored by cmdUpdateReps_Click.
    ''' </summary>
    Private Sub BackgroundWorker4_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
            If e.Error.Message.Contains("timed out") Then
                MessageBox.Show("Your district update from CQ Roll Call has timed out.  Please try again in 15 minutes.", "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("The error updating your Profile CQ Roll Call district data:" & vbNewLine & vbNewLine & e.Error.Message, "CQ Roll Call data sync error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            If e.Cancelled = True Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
                MessageBox.Show("Cancelled CQ Roll Call data update.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
                Dim result As DialogResult = Nothing

                result = MessageBox.Show("CQ Roll Call district data updated.  Would you like to refresh the datagrids?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    GetCapWiz_Data()
                    Me.Cursor = Cursors.Default
                End If

            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_ProfileDataBackgroundProcessID)
    End Sub

#End Region

    ''' <summary>
    ''' Reloads the grids on demand under a wait cursor. Load errors are logged and shown, and the
    ''' cursor is restored afterwards in both cases.
    ''' </summary>
    Private Sub lnkGetData_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetData.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            GetCapWiz_Data()
        Catch Ex As Exception
            Dim objError As IG_Error = New IG_Error

            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance().WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance().InitialCatalog
            objError.StackTrace = Ex.StackTrace
            objError.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objError.InnerException = Ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try

        Me.Cursor = Cursors.Default
    End Sub


End Class
