' Event handlers for a mailing form: they pick a saved data view whose SQL selects recipients,
' send test messages, check a report for standard mail, load a message body from a web address,
' toggle SMTP options, and export the send-to grid as an Exact Target subscriber list. The data
' view dropdown supplies its SQL through SelectedValue, and PopulateDataViewsDataset rebinds it
' when a batch number is typed. The Exact Target upload runs in a fixed order: create the list,
' collect unique profiles from dgTo, query their details, write a temporary CSV and upload it. If
' any step fails, the new list is deleted. The list name and type pass through the mstr_ETListName
' and mstr_ETListType fields, so the background worker and the button handler read the same
' values.
#Region " Imports "

Imports System.Net.Mail
Imports System.IO

Imports System.Resources
Imports System.ComponentModel

Imports BelreNo
Imports BelreNo.WC_GlobalDelegates

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Telerik.Windows.Controls
Imports Telerik.Windows.Documents
Imports Telerik.Windows.Documents.FormatProviders
Imports Telerik.Windows.Documents.FormatProviders.Html

Imports System.Web.HttpUtility

#End Region

Partial Public Class frmMailer
    Inherits WC_WindowsForm


#Region "EVENTS"

#Region " Controlled Events "

#Region " Define Profile Select Changed "

    ''' <summary>
    ''' Index 0 counts as "no saved view". For any other index the flag stays set and the view's
    ''' SQL, taken from the ValueMember column, fills txtSelectSQL.
    ''' </summary>
    Private Sub ddDefinedProfileSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddDefinedProfileSelect.SelectedIndexChanged

        ' Set first, so the flag reads dirty while the controls below change. The index 0 branch
        ' clears it again.
        mbol_DefinedProfileSelectIsDirty = True

        ' With no saved view chosen, the query and standard mail groups are enabled again and the
        ' SQL box is emptied. This branch leaves grpBatch visibility as it was.
        If ddDefinedProfileSelect.SelectedIndex = 0 Then
            grpSendToQuery.Enabled = True
            grpStandardMail.Enabled = True
            txtSelectSQL.Text = ""

            mbol_DefinedProfileSelectIsDirty = False
        Else

            ' Only the view whose DataViewID is 20 shows the batch group. Every other saved view
            ' hides it.
            If CInt(CType(ddDefinedProfileSelect.SelectedItem, DataRowView)("DataViewID")) = 20 Then
                grpBatch.Visible = True
            Else
                grpBatch.Visible = False
            End If
            ' SelectedValue is the DataViewSQL column, because PopulateDataViewsDataset sets that
            ' column as the ValueMember.
            txtSelectSQL.Text = ddDefinedProfileSelect.SelectedValue.ToString

        End If

    End Sub
    ''' <summary>
    ''' TextChanged fires on every keystroke, so the dropdown is reloaded once per character typed
    ''' and once more when focus leaves the box. A blank or whitespace-only box skips the reload.
    ''' </summary>
    Private Sub txtBatch_TextChanged_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBatch.TextChanged, txtBatch.Leave
        If txtBatch.Text.Trim <> "" Then
            ' Assigning a new DataSource resets the selection, so the index is saved first and
            ' restored afterwards. Restoring it raises SelectedIndexChanged again, which refreshes
            ' txtSelectSQL from the new rows.
            Dim SaveIndex As Int32 = ddDefinedProfileSelect.SelectedIndex
            PopulateDataViewsDataset(txtBatch.Text.Trim)
            ddDefinedProfileSelect.SelectedIndex = SaveIndex
        End If
    End Sub
#End Region

#Region " Comm Type from Comm Table "

    ''' <summary>
    ''' Binds the saved view dropdown to the table from IG_CommonDataViews, filtered by the optional
    ''' batch number. It then reads the current user's DataView rows into dsDataViews. An empty
    ''' batch number is the default when the form loads the full list.
    ''' </summary>
    Private Sub PopulateDataViewsDataset(Optional ByVal sBatchNumber As String = "")

        Try

            Dim daActivityLogs As New IG_CommonDataViews
            Dim DT As DataTable = daActivityLogs.GetCommonDataViewDataTable(sBatchNumber, True)
            ddDefinedProfileSelect.DataSource = DT
            ddDefinedProfileSelect.DisplayMember = "DataViewName"
            ddDefinedProfileSelect.ValueMember = "DataViewSQL"

            ' Keeps only rows whose Version is 1 or NULL and that belong to the signed-in user
            ' number. Default views come first.
            SqlCommand1.CommandText = "Select Descr, SQLText From DataView Where ISNULL(Version, 1) = 1 AND UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString & " Order By DefaultView DESC "

            SqlConnection1.Open()

            Dim MyReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            Dim dRow As DataRow
            Do While MyReader.Read()

                ' Column 0 gets the description and column 1 the SQL text. Rows are added to
                ' whatever the table already holds, so each call adds more rows.
                dRow = dsDataViews.Tables(0).NewRow
                dRow(0) = MyReader("Descr").ToString
                dRow(1) = MyReader("SQLText").ToString
                dsDataViews.Tables(0).Rows.Add(dRow)
                dRow = Nothing
            Loop

            MyReader.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub

#End Region

#Region " Test Mail "

    ''' <summary>
    ''' Sends a test copy of the current subject and body to the confirmation address. It goes
    ''' through either IG_Email or a local SmtpClient, depending on chkSendLocally.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTestEmail.Click

        Try

            If (InStr(txtSendConfirmationEmail.Text.ToUpper, "@") > 0 And InStr(txtSendConfirmationEmail.Text, ".") > 0) Then
                If chkSendLocally.Checked = False Then
                    Dim objEmail As New IG_Email
                    objEmail.SendEmail(txtSendConfirmationEmail.Text, txtSendConfirmationEmail.Text, txtFrom.Text, txtFrom.Text, "Test Confirmation:  " & txtSubject.Text, txtMessage.Text, rdoHTML.Checked, "", "", "", "")
                    MessageBox.Show("Message Sent.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim ToAddress As String = txtSendConfirmationEmail.Text
                    Dim ToName As String = txtSendConfirmationEmail.Text

                    Dim FromAddress As String = txtFrom.Text
                    Dim FromName As String = txtFromName.Text

                    Dim Body As String = txtMessage.Text
                    Dim Subject As String = "Test Confirmation:  " & txtSubject.Text

                    ' The MailAddress constructor throws FormatException on a malformed address.
                    ' The catch below logs that exception and shows it.
                    Dim MailAddressFrom As New System.Net.Mail.MailAddress(FromAddress, FromName)
                    Dim MailAddressTo As New System.Net.Mail.MailAddress(ToAddress, ToName)

                    Dim Msg As System.Net.Mail.MailMessage
                    Msg = New System.Net.Mail.MailMessage(MailAddressFrom, MailAddressTo)

                    Msg.Body = Body
                    ' Encoding.Default is the system's ANSI code page, so characters outside it
                    ' may not survive in the body.
                    Msg.BodyEncoding = System.Text.Encoding.Default
                    Msg.Subject = Subject
                    If rdoHTML.Checked = True Then
                        Msg.IsBodyHtml = True
                    Else
                        Msg.IsBodyHtml = False
                    End If

                    ' Runs immediately before Send, so mobj_SMTPCLient uses whatever SMTP settings
                    ' are on the form at the time of the click.
                    InitializeSMTPClient()
                    mobj_SMTPCLient.Send(Msg)

                    MessageBox.Show("Message Sent", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Else
                MessageBox.Show("Invalid Send Confirmation Email Address.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception

            ' The error is logged through IG_Error with user, database, stack trace and form name,
            ' then shown to the user. The handlers below repeat this same pattern.
            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                ActivityLog.InnerException = ex.InnerException.ToString
            End If
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End Try


    End Sub

#End Region

#Region " Standard Mail Report "

    ''' <summary>
    ''' Runs on every change to the path. It checks that the chosen Crystal report exposes a
    ''' ProfileID field, which standard mail needs.
    ''' </summary>
    Private Sub txtStandardMailReport_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStandardMailReport.TextChanged

        If txtStandardMailReport.Text.Trim <> "" Then
            Dim bol_ProfileIDFound As Boolean = False
            Dim ReportFileInfo As New FileInfo(txtStandardMailReport.Text.Trim)
            ' FileInfo.Extension keeps the original case, so "Letter.RPT" fails this exact ".rpt"
            ' test and the box is cleared.
            If ReportFileInfo.Exists = True And ReportFileInfo.Extension = ".rpt" Then

                Dim Rpt As New ElsaRo.WC_ReportViewModel(txtStandardMailReport.Text.Trim)
                Rpt.LoadReport()
                ' The report must be logged on to its database before its Database.Tables and
                ' field definitions are read below.
                Rpt.LogOnToDatabase(Rpt.Report)

                For Each Sbtable As Table In Rpt.Report.Database.Tables

                    For Each SbField As FieldDefinition In Sbtable.Fields
                        ' The comparison is done in upper case against five spellings, braced and
                        ' bare, under the Profile or Command table names, or just PROFILEID. So
                        ' "{Command.ProfileID}" and "profileid" both match.
                        If SbField.Name.ToUpper = "{PROFILE.PROFILEID}" Or SbField.Name.ToUpper = "{COMMAND.PROFILEID}" _
                            Or SbField.Name.ToUpper = "PROFILE.PROFILEID" Or SbField.Name.ToUpper = "COMMAND.PROFILEID" _
                            Or SbField.Name.ToUpper = "PROFILEID" Then
                            bol_ProfileIDFound = True
                            Exit For
                        End If
                    Next

                    ' The inner Exit For only leaves the field loop. This check leaves the table
                    ' loop as well once a match is found.
                    If bol_ProfileIDFound = True Then
                        Exit For
                    End If

                Next

                ' The loaded report document is disposed before the view model that holds it, and
                ' the reference is then dropped.
                If Not Rpt.Report Is Nothing Then
                    Rpt.Report.Dispose()
                End If
                Rpt.Dispose()
                Rpt = Nothing

            Else
                MessageBox.Show("The file you selected is not a valid report file.  Please select a valid report file", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtStandardMailReport.Text = ""
            End If

            If bol_ProfileIDFound = False Then
                MessageBox.Show("The report you selected does not have a field with the name of {Profile.ProfileID} or {Command.ProfileID} in the main report which is required in order for the standard mail feature to work properly.  Please modify your report to include one of these fields.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

#End Region

#Region " Send Locally CHanged "

    Private Sub chkSendLocally_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSendLocally.CheckedChanged
        ' Sending locally disables the mail command group and switches TabControl2 to its third
        ' tab (index 2). Unchecking the box re-enables the group but leaves the tab as it is.
        If chkSendLocally.Checked = True Then
            grpMailCommands.Enabled = False
            TabControl2.SelectedIndex = 2
        Else
            grpMailCommands.Enabled = True
        End If
    End Sub

#End Region

#Region " Get Message Body HTML from URL "

    ''' <summary>
    ''' Get Message Body HTML from URL
    ''' </summary>
    Private Sub cmdGetMessageHTMLFromURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetMessageHTMLFromURL.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' HTML mode is set before the download, so it stays selected even if the request
            ' fails.
            rdoHTML.Checked = True
            rdoText.Checked = False
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(txtMessageHTMLURL.Text.Trim)
            Dim response As System.Net.WebResponse = request.GetResponse()
            Dim dataStream As Stream = response.GetResponseStream()
            ' The whole response is read with the system ANSI encoding, whatever charset the
            ' server declares. Closing the reader also closes the response stream.
            Dim reader As New StreamReader(dataStream, System.Text.Encoding.Default)
            txtMessage.Text = reader.ReadToEnd()
            reader.Close()
        Catch ex As System.Net.WebException
            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then ActivityLog.InnerException = ex.InnerException.ToString
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then ActivityLog.InnerException = ex.InnerException.ToString
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " SMTP Use Local Network Credentials Changed "

    Private Sub chkSMTPUseLocalNetworkCredentials_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSMTPUseLocalNetworkCredentials.CheckedChanged
        ' With local network credentials, the username, password and domain fields are disabled.
        ' Their text is kept, so it comes back when the box is unchecked.
        If chkSMTPUseLocalNetworkCredentials.Checked = True Then
            txtSMTPPassword.Enabled = False
            txtSMTPUsername.Enabled = False
            txtSMTPDomain.Enabled = False
        Else
            txtSMTPPassword.Enabled = True
            txtSMTPUsername.Enabled = True
            txtSMTPDomain.Enabled = True
        End If
    End Sub

#End Region

#Region " Pick Up Location "

    Private Sub cmdLookUpDirectoryPickUpLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookUpDirectoryPickUpLocation.Click
        ' The dialog result is not checked. The path is copied whenever SelectedPath differs from
        ' that literal text.
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath <> "FolderBrowserDialog1" Then
            txtSMTPIckupLocation.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub ddSMTPDeliveryMethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddSMTPDeliveryMethod.SelectedIndexChanged
        ' A delivery method value of 0 disables the pickup folder box. Any other value enables it.
        If CInt(ddSMTPDeliveryMethod.SelectedValue) = 0 Then
            txtSMTPIckupLocation.Enabled = False
        Else
            txtSMTPIckupLocation.Enabled = True
        End If
    End Sub

#End Region

#Region " Upload To www.exacttarget.com "

    ''' <summary>
    ''' Reads the stored Exact Target username and password, URL-encodes both, and opens the login
    ''' page in the default browser with both values in the query string.
    ''' </summary>
    Private Sub lnkET_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkET.LinkClicked
        Try
            Dim objSettings As New IG_Settings
            objSettings.GetSettingsData()
            Dim UserName As String = System.Web.HttpUtility.UrlEncode(objSettings.GetSettingsValue("ET_Username").ToString())
            Dim Password As String = System.Web.HttpUtility.UrlEncode(objSettings.GetSettingsValue("ET_Password").ToString())
            ' The username is checked after encoding. An empty setting stays empty after encoding,
            ' so it raises this error.
            If UserName.Trim = "" Then
                Throw New Exception("A valid Exact Target username was not found in the Settings area.  Please enter your Exact Target username and password in the SyvaTix settings area.")
            End If
            System.Diagnostics.Process.Start("https://members.exacttarget.com/login.aspx?username=" & UserName & "&password=" & Password)
        Catch ex As Exception

            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                ActivityLog.InnerException = ex.InnerException.ToString
            End If
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End Try
    End Sub

    Private Sub cmdUploadToExactTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUploadToExactTarget.Click

        Me.Cursor = Cursors.WaitCursor
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to upload this list to Exact Target?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then

            Dim ProgressBarInstance As New IG_ProgressBar
            ProgressBarInstance.ShowProgressBar()

            Try

                Dim bol_EmailFound As Boolean = False
                ' At least one grid row must have SendEmail ticked. Otherwise the exception below
                ' is shown and no list is created at Exact Target.
                For Each dgRow As Xceed.Grid.DataRow In dgTo.DataRows
                    If CBool(dgRow.Cells("SendEmail").Value) Then
                        bol_EmailFound = True
                        Exit For
                    End If
                Next

                If bol_EmailFound = False Then
                    Throw New Exception("There are no profiles flagged to send email to in the send to grid.")
                End If

                ' Copied into fields so that BackgroundWorker2_DoWork, which has no access to the
                ' button event, can pass the same values to UploadToExactTarget.
                mstr_ETListName = txtETListName.Text.Trim
                mstr_ETListType = ddETListType.Text.Trim

                UploadToExactTarget(mstr_ETListName, mstr_ETListType)

            Catch ex As Exception

                Dim ActivityLog As New IG_Error
                ActivityLog.ErrorDate = DateTime.Now.ToString
                ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ActivityLog.StackTrace = ex.StackTrace
                ActivityLog.ErrorMessage = ex.Message
                If Not (ex.InnerException Is Nothing) Then
                    ActivityLog.InnerException = ex.InnerException.ToString
                End If
                ActivityLog.FormName = Me.Name
                ActivityLog.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            ' Reached after both success and a caught error, because the catch block does not
            ' rethrow. This means the progress bar always closes.
            ProgressBarInstance.CloseProgressBar()

        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates an Exact Target list, builds a CSV of unique ticked profiles with encrypted IDs,
    ''' writes it to the temp folder and uploads it to the list. On any failure it tries to delete
    ''' the new list, then rethrows with an added note. Application.DoEvents calls let lblETStatus
    ''' repaint between steps.
    ''' </summary>
    Private Sub UploadToExactTarget(ByVal ListName As String, ByVal ListType As String)

        Dim objExactTarget As New IG_ExactTarget
        ' This starts at 0 so the catch block can tell whether AddList had returned an ID that
        ' needs deleting.
        Dim ListId As Integer = 0
        lblETStatus.Text = ""
        Application.DoEvents()

        Try
            Dim REM_sb As New Text.StringBuilder("")

            Dim objEncryption As New IG_Encryption
            Dim ProfileIDList As String = ""
            Dim arrProfEmailList As New ArrayList

            lblETStatus.Text = "Checking for necessary Exact Target attributes"
            Application.DoEvents()
            'Check to be sure they have essential attributes before we upload
            objExactTarget.CheckForAttributes()

            'Create the list so we can grab the ListID
            ListId = objExactTarget.AddList(ListName, ListType)
            If ListId > 0 Then

                'First get email addresses so that send to grid comes first
                For Each dgRow As Xceed.Grid.DataRow In dgTo.DataRows

                    ' A row is kept only if SendEmail is ticked and the trimmed email is
                    ' non-empty, contains "@", and is at least 3 characters long. A kept row with
                    ' ProfileID 0 aborts the whole upload through the catch block, which also
                    ' deletes the list.
                    If CBool(dgRow.Cells("SendEmail").Value) Then

                        If dgRow.Cells("Email").Value.ToString.Trim <> String.Empty Then
                            If dgRow.Cells("Email").Value.ToString.Trim.ToUpper.Contains("@") = True Then
                                If dgRow.Cells("Email").Value.ToString.Trim.Length >= 3 Then

                                    If CInt(dgRow.Cells("ProfileID").Value) = 0 Then
                                        Throw New Exception("Only Profiles with a valid ProfileID can be used to create an Exact Target List.  Manual emails are not allowed.")
                                    End If

                                    Dim Email As String = dgRow.Cells("Email").Value.ToString.Trim()

                                    'skip if already added or not a valid email format
                                    If arrProfEmailList.IndexOf(Email.Trim.ToUpper) >= 0 Or IG_Email.IsValidEmail(Email) = False Then
                                    Else
                                        arrProfEmailList.Add(Email.Trim.ToUpper)
                                        If ProfileIDList = "" Then
                                            ProfileIDList = CInt(dgRow.Cells("ProfileID").Value).ToString
                                        Else
                                            ProfileIDList = ProfileIDList & ", " & CInt(dgRow.Cells("ProfileID").Value).ToString
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Next

            End If

            lblETStatus.Text = "Creating file header"
            Application.DoEvents()
            ' Chr(34) is the double quote, which wraps each header name and each encrypted ID.
            Dim startQ As String = Chr(34)

            Dim sbColumnNames As New Text.StringBuilder
            ' The header names come from Attributes_WC in their given order, each quoted and
            ' separated by commas.
            For Each colName As String In objExactTarget.Attributes_WC

                If sbColumnNames.ToString = "" Then
                    sbColumnNames.Append(startQ & colName & startQ)
                Else
                    sbColumnNames.Append("," & startQ & colName & startQ)
                End If

            Next

            REM_sb.AppendLine(sbColumnNames.ToString)


            'Get Data
            Dim objData As New IG_Data("")

            ' RelatedOrgName is the OrgName of one related profile, with organisation profiles
            ' first and then main contacts. ISNULL returns an empty string when there is no
            ' relation. Rows come back in database order, not grid order.
            objData.OpenDataReader("Select ISNULL((Select Top 1 OrgName From ProfileRelations Inner Join Profile On ProfileRelations.ProfileID = Profile.ProfileID Where ProfileRelations.RelProfileID = Profile_View.profile_ProfileID Order By Profile.OrgInd DESC, ProfileRelations.MainContact DESC), '') as RelatedOrgName, Profile_View.* FROM Profile_View Where Profile_ProfileID in (" & ProfileIDList & ")")

            While objData.DataReader.Read

                lblETStatus.Text = "Compiling data for " & objData.DataReader("Profile_ReportName").ToString()
                Application.DoEvents()

                Dim EncSB As New Text.StringBuilder
                ' Both profile IDs are encrypted before export, so the CSV holds no plain IDs.
                ' They are quoted directly because they do not go through CSVSafeString.
                Dim EncProfileId As String = objEncryption.Encrypt(objData.DataReader("Profile_ProfileID").ToString)
                Dim EncMC_ProfileId As String = objEncryption.Encrypt(objData.DataReader("MC_ProfileID").ToString)

                ' Each row has eleven columns in this fixed order, while the header comes from
                ' Attributes_WC. Changing one without the other puts values under the wrong
                ' headings.
                EncSB.Append(startQ & EncProfileId & startQ)
                EncSB.Append("," & startQ & EncMC_ProfileId & startQ)
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("Profile_Email").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("Profile_ReportName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("Profile_FirstName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("Profile_LastName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("RelatedOrgName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("MC_ReportName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("MC_FirstName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("MC_LastName").ToString))
                EncSB.Append("," & WC_CSV.CSVSafeString(objData.DataReader("MC_Email").ToString))

                REM_sb.AppendLine(EncSB.ToString)

            End While
            objData.CloseDataReader()
            objData.Dispose()
            lblETStatus.Text = "Saving file localy"
            ' The name is the temp folder, EntityID, list name and the current millisecond (0 to
            ' 999). For example, EntityID 12, list "Members" and millisecond 457 give
            ' "12_Members_457.csv". Append is False, so a file with the same name is overwritten.
            Dim FileLocation As String = Path.GetTempPath & objExactTarget.EntityID.ToString & "_" & txtETListName.Text.Trim & "_" & DateTime.Now.Millisecond.ToString & ".csv"
            My.Computer.FileSystem.WriteAllText(FileLocation, REM_sb.ToString, False)

            lblETStatus.Text = "Uploading to Exact Target"
            Application.DoEvents()
            ' The confirmation address passed here is the signed-in user's email, which the
            ' message below repeats.
            objExactTarget.UploadMultipleSubscribers(ListId, FileLocation, WC_ApplicationManager.ApplicationInstance.WC_Email)
            lblETStatus.Text = ""
            Application.DoEvents()

            MessageBox.Show("List uploaded to Exact Target.  Exact Target will send an email to " & WC_ApplicationManager.ApplicationInstance.WC_Email & " confirming this import.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception

            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                ActivityLog.InnerException = ex.InnerException.ToString
            End If
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()

            ' Deleting the list is attempted only when AddList returned a positive ID. Any failure
            ' during the delete is ignored, so the original error message is still the one
            ' rethrown.
            Try
                lblETStatus.Text = ""
                If ListId > 0 Then
                    objExactTarget.DeleteList(ListId)
                End If
            Catch exx As Exception
                'Do nothing if this part fails
            End Try

            Throw New Exception(ex.Message & vbNewLine & vbNewLine & "Belbenix CONNECT will atempt to rollback any items saved in Exact Target relating to this list.")

        End Try

    End Sub

    ''' <summary>
    ''' Reads the list name and type from the fields filled in by cmdUploadToExactTarget_Click, not
    ''' from the form controls.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        UploadToExactTarget(mstr_ETListName, mstr_ETListType)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted

        ' Each branch removes the same background process entry, mint_BackgroundProcessId2, before
        ' its message. So the entry is cleared whether the upload failed, was cancelled or
        ' succeeded.
        If Not (e.Error Is Nothing) Then
            'Clear the backgroundprocess entry
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId2)
            MessageBox.Show("Error Uploading Exact Target List " & vbNewLine & vbNewLine & e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            'Clear the backgroundprocess entry
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId2)
            MessageBox.Show("Canceled Uploading Exact Target List", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'Clear the backgroundprocess entry
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId2)
            MessageBox.Show("Exact Target List Uploaded", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Fills txtETLinks with five labelled portal and payment addresses, separated by blank lines.
    ''' Each is built from WebRoot and mstr_WebsiteRootFolder and carries the ProfileID token.
    ''' </summary>
    Private Sub GetExactTargetLinks()

        Try

            Dim objEncryption As New IG_Encryption
            Dim Lik As String = objEncryption.Encrypt(WC_ApplicationManager.ApplicationInstance.LicKey)
            ' This token is written as literal text into each link, so every link carries
            ' "%%ProfileID%%" rather than an actual profile ID.
            Dim ProfileID As String = "%%ProfileID%%"
            Dim WebRoot As String = WC_ApplicationManager.ApplicationInstance.WebRoot

            Dim sb As New Text.StringBuilder

            sb.Append("Online Payment Link")
            sb.Append(vbNewLine)
            sb.Append(WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEcommerce/OnlineBillPayPage.aspx?ProfileID=" & ProfileID)
            sb.Append(vbNewLine)
            sb.Append(vbNewLine)

            sb.Append("Profile Update Link")
            sb.Append(vbNewLine)
            sb.Append(WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalUpdateProfile.aspx?ProfileID=" & ProfileID)
            sb.Append(vbNewLine)
            sb.Append(vbNewLine)

            sb.Append("Referral Report Link")
            sb.Append(vbNewLine)
            ' Only the folder part and the page path are upper-cased here; WebRoot keeps its case.
            ' The dates cover the 30 days ending today, in the current culture's short date
            ' format.
            sb.Append(WebRoot & mstr_WebsiteRootFolder.ToUpper & "/WCPAGES/WCDIRECTORY/DIRECTORYREPORTPAGE.ASPX?ProfileID=" & ProfileID & "&StartDate=" & DateTime.Today.AddDays(-30).ToShortDateString & "&EndDate=" & DateTime.Today.ToShortDateString)
            sb.Append(vbNewLine)
            sb.Append(vbNewLine)

            sb.Append("Affiliation Update Link")
            sb.Append(vbNewLine)
            sb.Append(WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalUpdateAffiliations.aspx?ProfileID=" & ProfileID)
            sb.Append(vbNewLine)
            sb.Append(vbNewLine)

            sb.Append("Portal Login Link")
            sb.Append(vbNewLine)
            sb.Append(WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalLogin.aspx?ProfileID=" & ProfileID)

            txtETLinks.Text = sb.ToString

        Catch ex As Exception

            Dim ActivityLog As New IG_Error
            ActivityLog.ErrorDate = DateTime.Now.ToString
            ActivityLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ActivityLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ActivityLog.StackTrace = ex.StackTrace
            ActivityLog.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                ActivityLog.InnerException = ex.InnerException.ToString
            End If
            ActivityLog.FormName = Me.Name
            ActivityLog.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End Try

    End Sub

    Private Sub lnkExactTargetInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExactTargetInfo.LinkClicked
        ' Opens a fixed document address with the shell's default handler.
        System.Diagnostics.Process.Start("http://www.vendor-docs.example/corp/docs/Exact%20Target%20Pricing%202007.pdf")
    End Sub

#End Region

#Region " Constant Contact Events "

    ''' <summary>
    ''' Adds the Description of each list returned by WC_ConstantContact.GetLists to ddCCList and
    ''' selects the first item when there is at least one. Only the description text is stored, and
    ''' existing items are not cleared first.
    ''' </summary>
    Private Sub PopulateConstantContactData()
        Dim objConstantContact As New Belbenix_ConstantContact.WC_ConstantContact
        For Each objPickList As WelviNo.WC_PickList In objConstantContact.GetLists()
            ddCCList.Items.Add(objPickList.Description)
        Next
        If ddCCList.Items.Count > 0 Then
            ddCCList.SelectedIndex = 0
        End If

    End Sub

#End Region

#End Region


#End Region


End Class
