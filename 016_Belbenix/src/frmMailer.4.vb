' Queues a mass message and its recipient records in the database, and optionally sends the queued
' message from this machine over SMTP on a background thread. SendLocally first builds the SMTP
' client from the form, then calls CreateMessageAndCommunicationRecords, which inserts the queue
' row, one communication row per email or fax recipient, and attachment rows in one transaction.
' It then starts BackgroundWorker1, whose DoWork reloads that queue row and hands it to WC_Comm
' for sending. SendOffline only creates the records. The steps share the form fields
' mobj_SMTPCLient, mint_MessageID, mary_AttachmentArrayList and mint_BackgroundProcessId, and
' these must be set before RunWorkerAsync is called.
Imports System.Net.Mail
Imports System.ComponentModel
Imports ElsaRo
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports SyvaLio



Partial Public Class frmMailer
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Builds a new client from the SMTP settings on the form and stores it in mobj_SMTPCLient as
    ''' well as returning it. SendLocally ignores the return value and relies on the field, which
    ''' SendLocallMessages later passes to the sender.
    ''' </summary>
    Private Function InitializeSMTPClient() As SmtpClient
        Try
            ' The port text is converted with CInt, so "25" becomes 25. Non-numeric text throws,
            ' and the Catch below rethrows that to SendLocally's general handler before any
            ' database work starts.
            mobj_SMTPCLient = New SmtpClient(txtSMTPServer.Text, CInt(txtSMTPPOrt.Text))

            If chkSMTPUseLocalNetworkCredentials.Checked Then
                'Use local credentials
                mobj_SMTPCLient.UseDefaultCredentials = True
            Else
                ' Explicit credentials are used whenever local network credentials are not ticked.
                mobj_SMTPCLient.UseDefaultCredentials = False
                Dim lobj_SMTPCredentials As System.Net.NetworkCredential
                ' A blank or whitespace-only domain takes the two-argument credential. For
                ' example, a domain of " " trims to "" and only the username and password are
                ' used.
                If txtSMTPDomain.Text.Trim = "" Then
                    'Use username and password only
                    lobj_SMTPCredentials = New System.Net.NetworkCredential(txtSMTPUsername.Text, txtSMTPPassword.Text)
                Else
                    'Use domain and password as well
                    lobj_SMTPCredentials = New System.Net.NetworkCredential(txtSMTPUsername.Text, txtSMTPPassword.Text, txtSMTPDomain.Text)
                End If
                mobj_SMTPCLient.Credentials = lobj_SMTPCredentials
            End If


            ' The dropdown's SelectedValue is treated as an integer code: 0 is network delivery,
            ' and 1 and 2 are the two pickup-directory modes. Any other value throws, which stops
            ' SendLocally before a message record is created.
            Select Case CInt(ddSMTPDeliveryMethod.SelectedValue)
                Case 0
                    'Through the network
                    mobj_SMTPCLient.DeliveryMethod = SmtpDeliveryMethod.Network
                Case 1
                    'Pickup from IIS hostname
                    mobj_SMTPCLient.DeliveryMethod = SmtpDeliveryMethod.PickupDirectoryFromIis
                    ' The pickup location text is read only in the two pickup cases. With network
                    ' delivery the text box is ignored.
                    mobj_SMTPCLient.PickupDirectoryLocation = txtSMTPIckupLocation.Text.Trim
                Case 2
                    'Specified pickup directory
                    mobj_SMTPCLient.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                    mobj_SMTPCLient.PickupDirectoryLocation = txtSMTPIckupLocation.Text.Trim
                Case Else
                    Throw New Exception("SMTP Delivery Mechanism not recognized")
            End Select

            ' Both branches assign EnableSsl, so the client always matches the checkbox.
            If chkEnableSSL.Checked Then
                mobj_SMTPCLient.EnableSsl = True
            Else
                mobj_SMTPCLient.EnableSsl = False
            End If

            Return mobj_SMTPCLient
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs on a worker thread. It reads the mint_MessageID field rather than e.Argument, so
    ''' SendLocally sets that field before RunWorkerAsync. Any exception thrown while sending
    ''' arrives as e.Error in the completion handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        SendLocallMessages(mint_MessageID)
    End Sub

    ''' <summary>
    ''' Each of the three outcomes removes the background process entry that SendLocally registered,
    ''' then reports the message ID. The Cancelled flag is examined only when there was no error.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerComplete(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
            MessageBox.Show("Error Sending Message ID " & mint_MessageID.ToString & vbCrLf & vbCrLf & e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Cancelled Sending Message ID " & mint_MessageID.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
                MessageBox.Show("Messages Sent For Message ID " & mint_MessageID.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If


        ' SendLocally only hid the form while sending, so unless keep-open is ticked, the form is
        ' closed here once sending finishes.
        If chkKeepCommunicatorOpen.Checked = False Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the single COM_MessageQueue row for MessageID into a typed dataset, then passes it,
    ''' together with the shared SMTP client and attachment paths, to the communication component,
    ''' which does the actual sending.
    ''' </summary>
    Private Sub SendLocallMessages(ByVal MessageID As Integer)
        Dim lobj_communicator As New WC_Comm.WC_Communication
        Dim lds_dataset As New WC_Comm.dsMessageQueue

        Dim ls_Connection As String = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Dim ls_lic As String = WC_ApplicationManager.ApplicationInstance.LicKey
        ' The adapter is pointed at SqlConnection1, which CreateMessageAndCommunicationRecords
        ' leaves closed. A DataAdapter opens and closes a closed connection itself during Fill.
        daGenericDataAdapter.SelectCommand.Connection = SqlConnection1
        ' MessageID is an Integer, so the concatenated filter contains only digits. For example,
        ' 42 gives "Where MessageID = 42".
        daGenericDataAdapter.SelectCommand.CommandText = "Select * From COM_MessageQueue Where MessageID = " & MessageID.ToString
        daGenericDataAdapter.Fill(lds_dataset.Tables(0))
        Dim lint_returnValue As Integer
        lint_returnValue = lds_dataset.Tables(0).Rows.Count

        ' Sends using the application's connection string and license key, the client built by
        ' InitializeSMTPClient, and the path list filled by SendLocally.
        lobj_communicator.SendMessages(ls_Connection, ls_lic, lds_dataset, True, mobj_SMTPCLient, mary_AttachmentArrayList)

    End Sub

    ''' <summary>
    ''' Runs the local-send sequence: configure SMTP, create the database records, collect the
    ''' attachment paths, register a background process, and start the worker.
    ''' </summary>
    Private Sub SendLocally()
        Dim lint_MessageID As Integer
        Try
            ' Done first so that a bad port or an unknown delivery method fails before any rows
            ' are written.
            InitializeSMTPClient()

            lint_MessageID = 0

            ' Returns 0 when no row requests anything, when [[PRINTABLEINVOICE]] is used, or when
            ' the insert was rolled back. Only a positive ID continues below.
            lint_MessageID = CreateMessageAndCommunicationRecords()

            ' Clears the "CURRENTLY QUEUING" text left by the queuing loop.
            lblSendingStatus.Text = ""
            If lint_MessageID > 0 Then
                mint_MessageID = lint_MessageID
                Dim lary_AttachmentArrayList As New ArrayList
                ' The field list is created on first use and cleared on later sends, so paths from
                ' an earlier message do not carry over.
                If mary_AttachmentArrayList Is Nothing Then
                    mary_AttachmentArrayList = New ArrayList
                Else
                    mary_AttachmentArrayList.Clear()
                End If

                ' The second subitem of each attachment item holds the full file path. The first
                ' subitem holds the file name, which GetAttachmentsIfNecessary uses.
                For Each litem As ListViewItem In lstvAttachements.Items
                    Dim ls_FilePath As String = litem.SubItems(1).Text
                    mary_AttachmentArrayList.Add(ls_FilePath)
                Next

                ' The returned ID is kept in a field so the completion handler can remove the same
                ' entry.
                mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("Sending Message ID " & lint_MessageID.ToString)

                MessageBox.Show("Your messages are being sent in the background.  You will be notified when they are finished sending.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The modal notice is shown first, so the worker starts only after the user
                ' dismisses it. DoWork reads mint_MessageID rather than this argument.
                BackgroundWorker1.RunWorkerAsync(lint_MessageID)

                If chkKeepCommunicatorOpen.Checked = False Then
                    ' The form is hidden rather than closed, so it still exists when
                    ' RunWorkerCompleted fires and closes it.
                    Me.Visible = False
                End If
            End If
        Catch ex As SmtpException
            ' SMTP failures are recorded through IG_Error with user, database, stack and message
            ' details, then shown under an SMTP-specific title.
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = DateTime.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            lobj_Error.InnerException = ex.InnerException.ToString
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "SMTP Sending Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Any other failure is recorded the same way. The inner exception is stored only when
            ' one exists.
            Dim errorItem As New IG_Error
            errorItem.ErrorDate = DateTime.Now.ToString
            errorItem.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errorItem.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorItem.StackTrace = ex.StackTrace
            errorItem.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorItem.InnerException = ex.InnerException.ToString
            End If
            errorItem.FormName = Me.Name
            errorItem.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the queue and recipient records without building an SMTP client or starting the
    ''' worker. The SendLocally flag stored on the queue row follows the checkbox. Exceptions are
    ''' rethrown to the caller.
    ''' </summary>
    Private Sub SendOffline()
        Try
            Try
                Dim lint_MessageID As Integer
                lint_MessageID = CreateMessageAndCommunicationRecords()
                lblSendingStatus.Text = ""
                ' The confirmation appears only for a positive message ID. A zero result shows
                ' nothing here.
                If lint_MessageID > 0 Then
                    MessageBox.Show("Messages Queued For Sending", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the message queue row and its dependent records in one transaction on SqlConnection1
    ''' and returns the new MessageID, or 0. The Finally block closes the connection on every path,
    ''' including the early return.
    ''' </summary>
    Private Function CreateMessageAndCommunicationRecords() As Integer
        Dim lint_returnValue As Integer
        lint_returnValue = 0
        SqlConnection1.Open()
        ' The queue, communication, attachment and completion-flag inserts all receive ltrans, so
        ' the rollback in the Catch covers them together.
        Dim ltrans As SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            Dim lint_IndividualCount As Integer = 0

            'Check to insure the right number of Records have been found - if the number of records is 0, then give an except and INSERT NO RECORDS
            Dim llst_ContactIDs As New ArrayList
            ' The count is only tested against zero later. A row with only SendMail ticked adds 1
            ' and puts its ProfileID in llst_ContactIDs for the mail report. A grid where no row
            ' has any of the three flags leaves the count at 0, so nothing is inserted, and the
            ' empty transaction is committed with 0 returned.
            For Each lrow As Xceed.Grid.DataRow In dgTo.DataRows
                If CBool(lrow.Cells("SendEmail").Value) = True Or CBool(lrow.Cells("SendFax").Value) = True Then
                    lint_IndividualCount = lint_IndividualCount + 1
                End If

                If CBool(lrow.Cells("SendMail").Value) = True Then
                    llst_ContactIDs.Add(CInt(lrow.Cells("ProfileID").Value))
                    lint_IndividualCount = lint_IndividualCount + 1
                End If

                If CBool(lrow.Cells("SendFax").Value) = True Then
                    lint_IndividualCount = lint_IndividualCount + 1
                End If
            Next

            ' The check is case-insensitive because of ToUpper. It runs before any insert, so
            ' returning 0 here leaves nothing written, and the Finally still closes the
            ' connection.
            If txtMessage.Text.ToUpper.Contains("[[PRINTABLEINVOICE]]") Then
                MessageBox.Show("[[PRINTABLEINVOICE]] special field cannot be used in the desktop application. Please use the browser version of the Mass Communicator if you want to include this special field.", "Invalid field", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 0
            End If

            Dim lobj_MessageQueue As New IG_COMMessageQueue

            'Need to open Fax Object and email to a temp text file
            'Get the path for the temporary fax that will be sent
            Dim lobj_Fax As New IG_Fax
            ' Fax settings are loaded once. The username and password getters are then used for
            ' each fax sent in the loop.
            lobj_Fax.GetFaxSettings()
            ' The message text goes to a fixed file named FaxTemp.txt in the temp folder,
            ' overwritten on each call (append is False). Every fax in this run uses the same
            ' file.
            Dim ls_FaxPath As String = System.IO.Path.GetTempPath() & "\" & "FaxTemp" & ".txt"
            Dim lobj_FaxInfo As New System.IO.FileInfo(ls_FaxPath)
            My.Computer.FileSystem.WriteAllText(ls_FaxPath, txtMessage.Text.Trim, False)
            Dim ls_RecipientFaxNumber As String = lobj_FaxInfo.Length.ToString

            ' All inserts and sends below happen only when at least one row asked for email, mail
            ' or fax.
            If lint_IndividualCount > 0 Then

                'Create the Communication Record
                'Populate the Message Queue class
                lobj_MessageQueue.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                lobj_MessageQueue.DateAndTimeActuallySent = DateTime.Now.ToString
                ' DateAndTimeActuallySent is stamped now at queuing time. The scheduled time comes
                ' from the picker only when delayed send is ticked, and is otherwise now.
                If chkDelayedSend.Checked = True Then
                    lobj_MessageQueue.DateAndTimeToSend = dteDateToSend.Value.ToString
                Else
                    lobj_MessageQueue.DateAndTimeToSend = DateTime.Now.ToString
                End If
                lobj_MessageQueue.DateChanged = DateTime.Now.ToString
                lobj_MessageQueue.DateCreated = DateTime.Now.ToString
                lobj_MessageQueue.EventID = 0
                lobj_MessageQueue.SendFrom = txtFrom.Text
                lobj_MessageQueue.SendFromDisplayName = txtFromName.Text
                lobj_MessageQueue.Message = txtMessage.Text
                lobj_MessageQueue.SendConfirmationTo = txtSendConfirmationEmail.Text
                ' HTML and Text are set as a pair, so exactly one of them is 1.
                If rdoHTML.Checked = True Then
                    lobj_MessageQueue.HTML = 1
                    lobj_MessageQueue.Text = 0
                Else
                    lobj_MessageQueue.Text = 1
                    lobj_MessageQueue.HTML = 0
                End If

                ' Index 0, 1 and 2 map to High, Normal and Low. Any other index, such as -1 with
                ' nothing selected, leaves Priority at the class's own default.
                If ddPriority.SelectedIndex = 0 Then
                    lobj_MessageQueue.Priority = IG_COMMessageQueue.PriorityLevel.High
                End If
                If ddPriority.SelectedIndex = 1 Then
                    lobj_MessageQueue.Priority = IG_COMMessageQueue.PriorityLevel.Normal
                End If
                If ddPriority.SelectedIndex = 2 Then
                    lobj_MessageQueue.Priority = IG_COMMessageQueue.PriorityLevel.Low
                End If

                ' A new queue entry starts as unsent with all three message counters at zero.
                lobj_MessageQueue.MessageSent = 0


                lobj_MessageQueue.QuantityOfMessagesBad = 0
                lobj_MessageQueue.QuantityOfMessagesReceived = 0
                lobj_MessageQueue.QuantityOfMessagesSent = 0
                lobj_MessageQueue.Subject = txtSubject.Text

                'Populate Special Fields for Text Replacement
                lobj_MessageQueue.ALT_ReportName = txtALTReportName.Text
                lobj_MessageQueue.ALT_FName = txtALTFName.Text
                lobj_MessageQueue.ALT_LName = txtALTLName.Text
                lobj_MessageQueue.ALT_Address1 = txtALTAddress1.Text
                lobj_MessageQueue.ALT_Address2 = txtALTAddress2.Text
                lobj_MessageQueue.ALT_City = txtALTCity.Text
                lobj_MessageQueue.ALT_State = txtALTState.Text
                lobj_MessageQueue.ALT_Zip = txtALTZip.Text
                lobj_MessageQueue.ALT_Email = txtALTEmail.Text
                lobj_MessageQueue.ALT_HomePhone = txtALTHomePhone.Text
                lobj_MessageQueue.ALT_WorkPhone = txtALTWorkPhone.Text
                lobj_MessageQueue.ALT_Fax = txtALTFax.Text
                lobj_MessageQueue.ALT_Website = txtALTWebsite.Text
                lobj_MessageQueue.ALT_OpenInvoicesLink = txtALTOpenInvoicesLink.Text
                lobj_MessageQueue.ALT_PortalLoginLink = txtALTPortalLoginLink.Text

                lobj_MessageQueue.ALT_ExternalID = txtALTExternalID.Text
                lobj_MessageQueue.ALT_CustomField = txtALTCustField.Text
                lobj_MessageQueue.ALT_DuesAnchorMonth = txtALTDuesAnchorMonth.Text
                ' Only numeric text is converted. "125.50" stores 125.50, while a blank or "abc"
                ' stores 0.
                If txtALTDuesAmount.Text <> "" AndAlso IsNumeric(txtALTDuesAmount.Text) Then
                    lobj_MessageQueue.ALT_DuesAmount = CDec(txtALTDuesAmount.Text)
                Else
                    lobj_MessageQueue.ALT_DuesAmount = 0
                End If

                lobj_MessageQueue.ALT_MembershipLevel = txtALTMembershipLevel.Text
                ' Same guard for the unit count. CInt rounds to the nearest even number, so "3"
                ' stores 3 and "2.5" stores 2.
                If txtALTNoOfUnits.Text <> "" AndAlso IsNumeric(txtALTNoOfUnits.Text) Then
                    lobj_MessageQueue.ALT_NoOfUnits = CInt(txtALTNoOfUnits.Text)
                Else
                    lobj_MessageQueue.ALT_NoOfUnits = 0
                End If
                lobj_MessageQueue.ALT_ProfileType = txtALTProfileType.Text
                lobj_MessageQueue.ALT_ManagementCompany = txtALTManagementCo.Text
                lobj_MessageQueue.ALT_Owner = txtALTOwner.Text

                lobj_MessageQueue.CommunicationRecordsCreated = 0
                ' The contact settings are copied onto the queue row when the checkbox is ticked.
                ' Otherwise the type and contactee are stored as empty strings.
                If chkCreateContact.Checked = True Then
                    lobj_MessageQueue.CreateContactRecord = 1
                    lobj_MessageQueue.ContactType = ddContactType.Text
                    lobj_MessageQueue.Contactee = WC_ApplicationManager.ApplicationInstance.WC_Username
                Else
                    lobj_MessageQueue.CreateContactRecord = 0
                    lobj_MessageQueue.ContactType = ""
                    lobj_MessageQueue.Contactee = ""
                End If
                lobj_MessageQueue.SMTPServer = txtSMTPServer.Text
                ' All option checkboxes are stored as 1 or 0 integers on the queue row.
                If chkSendLocally.Checked Then
                    lobj_MessageQueue.SendLocally = 1
                Else
                    lobj_MessageQueue.SendLocally = 0
                End If
                If chkReplaceGenalAndMainContactInfo.Checked Then
                    lobj_MessageQueue.ReplaceGeneralInfoAndMainContactInfo = 1
                Else
                    lobj_MessageQueue.ReplaceGeneralInfoAndMainContactInfo = 0
                End If

                If chkIgnoreDoNotEmail.Checked Then
                    lobj_MessageQueue.IgnoreDoNotEmail = 1
                Else
                    lobj_MessageQueue.IgnoreDoNotEmail = 0
                End If
                If chkEliminateDupEmails.Checked Then
                    lobj_MessageQueue.EliminateDupEmails = 1
                Else
                    lobj_MessageQueue.EliminateDupEmails = 0
                End If
                ' MessageID is read right after this insert, so the insert must fill MessageID on
                ' the object. That ID links every later communication and attachment row.
                lobj_MessageQueue.InsertCOMMessageQueue(SqlConnection1, ltrans)

                'Set the Return Value As our Message ID to the calling program
                lint_returnValue = lobj_MessageQueue.MessageID

                'Create a Single Communication Record for each email or fax
                Dim lobj_Communication As New IG_COMCommunicationQueue
                ' Second pass over the same grid rows. The status label shows the row's first
                ' cell, and DoEvents lets the label repaint, and other UI input be processed,
                ' during a long loop.
                For Each lrow As Xceed.Grid.DataRow In dgTo.DataRows
                    lblSendingStatus.Text = "CURRENTLY QUEUING:  " & lrow.Cells(0).Value.ToString
                    Application.DoEvents()
                    Dim lint_FaxCount As Integer = 0
                    ' A contact record is written only for rows with SendMail alone, with neither
                    ' email nor fax, and only when the ProfileID is positive. For example,
                    ' SendMail plus SendEmail produces no contact here.
                    If CBool(lrow.Cells("SendMail").Value) = True And CBool(lrow.Cells("SendEmail").Value) = False And CBool(lrow.Cells("SendFax").Value) = False Then
                        'Need to check if Create Contact is marked.  If so, insert Contact record
                        Dim lobj_Contact As New IG_Contact
                        If chkCreateContact.Checked = True And CInt(lrow.Cells("ProfileID").Value) > 0 Then
                            'Create the contact
                            lobj_Contact.ContactDate = DateTime.Now.ToShortDateString
                            lobj_Contact.ContactDescription = txtMessage.Text
                            lobj_Contact.Contactee = WC_ApplicationManager.ApplicationInstance.WC_Username
                            lobj_Contact.ContactType = ddContactType.Text
                            lobj_Contact.TalkedWith = lrow.Cells("ProfileName").Value.ToString
                            lobj_Contact.ProfileID = CInt(lrow.Cells("ProfileID").Value)
                            lobj_Contact.Subject = txtSubject.Text

                            'Need to process the subject and see if the First Name and Last Name processing should be applied to the contact record
                            Dim ls_ContactSubject As String = txtSubject.Text
                            ' The subject placeholders are filled with the ALT first and last
                            ' names typed on the form, not with the row's own profile values.
                            If ls_ContactSubject.ToUpper.Trim.Contains("[[FIRSTNAME]]") Then
                                ls_ContactSubject = ls_ContactSubject.Replace("[[FIRSTNAME]]", lobj_MessageQueue.ALT_FName)
                            End If
                            If ls_ContactSubject.ToUpper.Trim.Contains("[[LASTNAME]]") Then
                                ls_ContactSubject = ls_ContactSubject.Replace("[[LASTNAME]]", lobj_MessageQueue.ALT_LName)
                            End If
                            lobj_Contact.Subject = ls_ContactSubject
                            lobj_Contact.InsertContact(Nothing, Nothing)
                        End If
                    End If

                    'Process the email if necessary
                    If CBool(lrow.Cells("SendEmail").Value) = True Then
                        ' One communication row is written per emailing recipient, addressed from
                        ' the row's Email and ProfileName cells. The same object is reused for
                        ' every insert, so each field is reassigned before each insert.
                        lobj_Communication.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        lobj_Communication.ContactID = 0
                        lobj_Communication.DateChanged = DateTime.Now.ToString
                        lobj_Communication.DateCreated = DateTime.Now.ToString
                        lobj_Communication.Email = 1
                        lobj_Communication.Fax = 0
                        lobj_Communication.FaxNum = ""
                        lobj_Communication.MessageID = lobj_MessageQueue.MessageID
                        lobj_Communication.ProfileID = CInt(lrow.Cells("ProfileID").Value)
                        lobj_Communication.SendTO = lrow.Cells("Email").Value.ToString
                        lobj_Communication.SendToDisplayName = lrow.Cells("ProfileName").Value.ToString
                        lobj_Communication.SendCC = ""
                        lobj_Communication.SendBCC = ""
                        lobj_Communication.InsertCOMCommunicationQueue(SqlConnection1, ltrans)
                    End If

                    'Process the fax if necessary
                    If CBool(lrow.Cells("SendFax").Value) = True Then
                        ' Fax rows mirror email rows, with Fax set to 1 and the number in FaxNum.
                        ' A row with both flags gets two communication rows.
                        lobj_Communication.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        lobj_Communication.ContactID = 0
                        lobj_Communication.DateChanged = DateTime.Now.ToString
                        lobj_Communication.DateCreated = DateTime.Now.ToString
                        lobj_Communication.Email = 0
                        lobj_Communication.Fax = 1
                        lobj_Communication.FaxNum = lrow.Cells("Fax").Value.ToString
                        lobj_Communication.MessageID = lobj_MessageQueue.MessageID
                        lobj_Communication.ProfileID = CInt(lrow.Cells("ProfileID").Value)
                        lobj_Communication.SendTO = ""
                        lobj_Communication.SendToDisplayName = ""
                        lobj_Communication.SendCC = ""
                        lobj_Communication.SendBCC = ""
                        lobj_Communication.InsertCOMCommunicationQueue(SqlConnection1, ltrans)

                        'Send the fax here
                        lint_FaxCount = lint_FaxCount + 1

                        ' The fax goes out immediately during queuing. It uses the stored fax
                        ' credentials, the trimmed number, the shared temp file, the contact
                        ' options and the subject.
                        lobj_Fax.SendFax(lobj_Fax.GetFaxUsername, lobj_Fax.GetFaxPassword, lrow.Cells("Fax").Value.ToString.Trim, ls_FaxPath, chkCreateContact.Checked, ddContactType.Text, CInt(lrow.Cells("ProfileID").Value), ls_RecipientFaxNumber, Me.txtSubject.Text)
                    End If
                Next

                'Process the Attachments
                GetAttachmentsIfNecessary(lint_returnValue, ltrans)

                'Update COM Communication Queue to Flag the fact that Communication records were created
                Dim lobj_COMMessageQueue As New IG_COMMessageQueue
                ' Marks the queue row once all of its communication and attachment rows are
                ' inserted, inside the same transaction.
                lobj_COMMessageQueue.FlagCOMMessageQueueThatAllCommunicationrecordsHaveBeenCreated(lobj_MessageQueue.MessageID, SqlConnection1, ltrans)

                ' When any row had SendMail ticked, the collected ProfileIDs are joined into a
                ' comma-separated string. That string goes to the report named in
                ' txtStandardMailReport, so the report covers those profiles.
                If llst_ContactIDs.Count > 0 Then
                    'Set the Mail To Profile string here
                    Dim lint_AttachmentIDCount As Integer = 0
                    Dim lstr_MailToProfile As String = ""

                    lstr_MailToProfile = WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(llst_ContactIDs, False)
                    'Create the report to send to mail queue

                    Try
                        Dim ls_ReportName As String = txtStandardMailReport.Text
                        ' The command object is typed as Object, so Report_ViewReport is resolved
                        ' by late binding at run time. A missing member fails only when called,
                        ' and it ends in the rollback below.
                        Dim this As Object = WC_WindowsFormApplication.GetWPFCommandObject()
                        this.Report_ViewReport(ls_ReportName, , , , , , True, lstr_MailToProfile)
                    Catch ex As Exception
                        Throw ex
                    End Try
                End If

            End If

            ' Reached both after a full run and when no row requested anything. It commits and
            ' returns the message ID or 0.
            ltrans.Commit()

            Return lint_returnValue

        Catch ex As Exception
            ' Failures are recorded and rolled back, and 0 is returned instead of rethrowing.
            ' Callers therefore see only a zero ID and show no success message.
            Dim errorItem As New IG_Error
            errorItem.ErrorDate = DateTime.Now.ToString
            errorItem.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            errorItem.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            errorItem.StackTrace = ex.StackTrace
            errorItem.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                errorItem.InnerException = ex.InnerException.ToString
            End If
            errorItem.FormName = Me.Name
            errorItem.RecordError()

            IG_SQLTransaction.RollBackTransaction(ltrans, ex)
            Return 0

        Finally
            ' The connection is closed on every path, so SendLocallMessages later finds it closed
            ' and its Fill opens it itself.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes attachment records only when local sending is off. In local mode the paths reach the
    ''' sender through mary_AttachmentArrayList instead. Each list item creates a web content row
    ''' and then an attachment row that links MessageID to that content.
    ''' </summary>
    Private Sub GetAttachmentsIfNecessary(ByVal MessageID As Integer, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            For Each litem As ListViewItem In lstvAttachements.Items
                '--------------------------------------------
                'IF SAME COMPUTER PROCESS ATTACHEMENTS LIKE THIS BELOW
                If chkSendLocally.Checked = False Then
                    'Add the attachment record to the COM_MessageAttachement and the IG_WebContent table

                    Dim lobj_WebContent As New IG_WebContent
                    Dim lobj_WebContentType As New IG_WebContentType
                    Dim lobj_COMMessageAttachement As New IG_COMMessageAttachement
                    Dim lobj_attachmentTypeInfo As New DataTable

                    'Gently Set all Object Attributes now
                    lobj_attachmentTypeInfo = lobj_WebContentType.GetWebContentTypeIDAndDescr("Attachment")

                    Dim lint_ContentID As Integer = 0

                    ' The stored attachment name is the catalog name followed by the current
                    ' millisecond (0 to 999). For example, catalog Db at 37 ms and file a.pdf give
                    ' "Db37_a.pdf".
                    Dim ls_FileGuid As String = WC_ApplicationManager.ApplicationInstance.InitialCatalog & DateTime.Now.Millisecond.ToString
                    Dim ls_FileName As String = litem.SubItems(0).Text
                    Dim ls_FilePath As String = litem.SubItems(1).Text
                    Dim ls_AttachmentID As String = ls_FileGuid & "_" & ls_FileName

                    lobj_WebContent.ContentDescr = lobj_attachmentTypeInfo.Rows(0).Item("Descr").ToString
                    lobj_WebContent.ContentFilePath = ls_FilePath
                    lobj_WebContent.ContentFormat = "Document"
                    lobj_WebContent.ContentTitle = ls_FileName
                    lobj_WebContent.ContentTypeID = CInt(lobj_attachmentTypeInfo.Rows(0).Item("ContentTypeID").ToString)
                    lobj_WebContent.ContentDate = DateTime.Now.ToString
                    lobj_WebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    lobj_WebContent.DateCreated = DateTime.Now.ToString
                    lobj_WebContent.DateChanged = DateTime.Now.ToString
                    ' ContentID is read after this insert, so the insert must fill it before the
                    ' attachment row below links to it.
                    lobj_WebContent.InsertWebContent(Nothing, Nothing)
                    lint_ContentID = lobj_WebContent.ContentID

                    lobj_COMMessageAttachement.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    lobj_COMMessageAttachement.DateChanged = DateTime.Now.ToString
                    lobj_COMMessageAttachement.DateCreated = DateTime.Now.ToString
                    lobj_COMMessageAttachement.FileName = ls_FileName
                    lobj_COMMessageAttachement.MessageID = MessageID
                    lobj_COMMessageAttachement.AttachementPath = ls_AttachmentID
                    lobj_COMMessageAttachement.ContentID = lint_ContentID
                    ' Inserted on the caller's connection and transaction, so it commits or rolls
                    ' back with the queue row.
                    lobj_COMMessageAttachement.InsertCOMMessageAttachement(SqlConnection1, TransactionObject)
                End If
                '--------------------------------------------
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
