' Sends queued messages by email and fax and records the result for each recipient. Due rows are
' read from COM_MessageQueue, or a caller-supplied dataset is copied. For each message, the
' recipient rows come from COM_CommunicationQueue or from the message's own SelectSQL, which is
' bulk-copied into that table. Each recipient then gets a personalized body and subject, an
' optional contact record, a sent-log entry, and an email and/or fax attempt. After each message,
' its statistics are updated, it is flagged as sent, and an optional confirmation email is sent.
' The component's shared connection, adapters and datasets are cleared and reused for every
' message.
Option Strict Off
Option Explicit On

Imports WC_UtilityLibrary
Imports WC_EventLibrary
Imports WC_Demographics
Imports WC_Messaging

Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class WC_Communication
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Returns the number of successful emails plus faxes counted across every message in this
    ''' call. SendLocally changes how attachments are sourced and how the confirmation mail goes
    ''' out. SMTPCLient is handed to each recipient send. aryAttachments is used only in local mode.
    ''' </summary>
    Public Function SendMessages(ByVal ConnectionString As String, ByVal LicenseKey As String, Optional ByVal MessageQueueDataset As dsMessageQueue = Nothing, Optional ByVal SendLocally As Boolean = False, Optional ByVal SMTPCLient As System.Net.Mail.SmtpClient = Nothing, Optional ByVal aryAttachments As ArrayList = Nothing) As Integer
        ' Running total across all messages, not per message. Every exit path returns it,
        ' including both exception handlers, so a run that stops partway still reports the sends
        ' that finished before the failure.
        Dim i As Integer = 0
        Dim iRet As Integer

        Try
            ' The flag is only ever set to True here and is never set back to False in this
            ' method, so a value of True from an earlier call still applies.
            If SendLocally = True Then
                S_SendLocally = True
            End If

            ' Every adapter in this method shares this one connection. Steps that open and close
            ' it explicitly depend on it being closed between queries.
            mstr_ConnectionString = ConnectionString
            Me.conClientDB.ConnectionString = mstr_ConnectionString
            Me.DsProfile1.Clear()
            Me.DsMessageQueue1.Clear()
            ' Filling on a closed connection makes the adapter open and close it itself. The
            ' explicit close below covers the case where the connection was already open.
            Me.daMessageQueue.SelectCommand.Connection = Me.conClientDB
            ' With no dataset supplied, only due rows are selected: not local, not yet sent,
            ' DateAndTimeToSend already passed, and communication records already created. The
            ' current time is inserted into the query as text.
            If MessageQueueDataset Is Nothing Then
                Me.daMessageQueue.SelectCommand.CommandTimeout = 3600
                Me.daMessageQueue.SelectCommand.CommandText = "Select * From COM_MessageQueue Where SendLocally = 0 AND MessageSent = 0 AND DateAndTimeToSend <= '" & Date.Now() & "' AND CommunicationRecordsCreated = 1"
                Me.daMessageQueue.Fill(Me.DsMessageQueue1.Tables(0))
                If Me.conClientDB.State = ConnectionState.Open Then
                    Me.conClientDB.Close()

                End If
            Else
                ' Copy gives this component its own rows, so the caller's dataset is not changed.
                ' The supplied rows are not filtered by sent flag or due time.
                Me.DsMessageQueue1 = MessageQueueDataset.Copy()

            End If

            For Each drMessageQueue As dsMessageQueue.COM_MessageQueueRow In Me.DsMessageQueue1.Tables(0).Rows
                ' Per-message counters that are passed to UpdateStats. iAutoCallPM counts emails
                ' that failed either at creation or at sending.
                Dim iSentCount As Integer = 0
                Dim iAutoMailCount As Integer = 0
                Dim iAutoFaxCount As Integer = 0
                Dim iAutoCallPM As Integer = 0
                Dim sMessage As String = ""
                Dim sSubject As String = ""
                Dim sFaxTransactionID As String = ""
                Dim sSentID As String = ""

                ' Holds the upper-cased addresses already handled for this message. It is rebuilt
                ' for every message, so duplicates are removed only within a single message.
                Dim aryEmailsSent As New ArrayList

                ' Clearing here stops recipient rows from the previous message being sent again
                ' under this one.
                Me.DsCommunicationQueue1.Clear()

                ' A blank SelectSQL means the recipients already exist in COM_CommunicationQueue.
                ' Rows that already have a COM_SentLog entry for the same message and
                ' communication are excluded, so rerunning a partly sent message skips recipients
                ' that were already logged.
                If drMessageQueue.Item("SelectSQL").ToString.Trim = "" Then
                    'Get all profiles to send to for the given message:
                    Me.daCommunicationQueue.SelectCommand.CommandTimeout = 600
                    Me.daCommunicationQueue.SelectCommand.CommandText = "Select * From COM_CommunicationQueue Where MessageID = " & drMessageQueue.Item("MessageID").ToString & "  AND ISNULL((Select Count(*) From COM_SentLog Where COM_SentLog.messageID = " & drMessageQueue.Item("MessageID").ToString & "  AND COM_SentLog.CommunicationID = COM_CommunicationQueue.CommunicationID), 0) = 0"
                    Me.daCommunicationQueue.Fill(Me.DsCommunicationQueue1.Tables(0))
                    Me.daCommunicationQueue.SelectCommand.Connection.Close()
                Else
                    ' The stored SelectSQL is run as written. Its result must have a ProfileID
                    ' column, and a NoEmail column unless IgnoreDoNotEmail is set. Email and
                    ' ReportName are read if they are present.
                    Dim sSQL As String = drMessageQueue.Item("SelectSQL").ToString.Trim()
                    Dim ds As DataSet = New DataSet
                    Dim da As SqlDataAdapter = New SqlDataAdapter
                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.CommandTimeout = 600
                    da.SelectCommand.CommandText = sSQL
                    da.SelectCommand.Connection = conClientDB
                    da.Fill(ds)
                    da.SelectCommand.Connection.Close()

                    ' The result is filtered against earlier sends for this message before queue
                    ' rows are built from it.
                    ds = RemovePreviouslySentCommunicationProfilesFromPreDeterminedDataViewMessage(CInt(drMessageQueue.Item("MessageID")), ds)
                    For Each drOriginalData As DataRow In ds.Tables(0).Rows
                        ' Rows in Deleted state are skipped because reading their fields would
                        ' throw.
                        If Not drOriginalData.RowState = DataRowState.Deleted Then
                            ' Rows with a ProfileID of zero or less never become recipients.
                            If CInt(drOriginalData("ProfileID")) > 0 Then
                                Dim drComQueue As dsCommunicationQueue.COM_CommunicationQueueRow
                                drComQueue = Me.DsCommunicationQueue1.Tables(0).NewRow
                                drComQueue.MessageID = drMessageQueue.MessageID
                                drComQueue.ProfileID = drOriginalData.Item("ProfileID")
                                drComQueue.ContactID = 0
                                drComQueue.FaxNum = ""
                                drComQueue.DateCreated = Date.Now
                                drComQueue.DateChanged = Date.Now
                                drComQueue.ChangedBy = drMessageQueue.ChangedBy
                                ' IgnoreDoNotEmail overrides the opt-out. Example: NoEmail=1 with
                                ' IgnoreDoNotEmail=0 gives Email False, so this row receives no
                                ' mail. With IgnoreDoNotEmail=1 the NoEmail column is not read at
                                ' all.
                                If CBool(drMessageQueue.Item("IgnoreDoNotEmail")) Then
                                    drComQueue.Email = True
                                ElseIf CBool(drOriginalData("NoEmail")) Then
                                    drComQueue.Email = False
                                Else
                                    drComQueue.Email = True
                                End If

                                Dim sSendTo As String = ""
                                Dim sSendToDisplayName As String = ""
                                ' If the query has no Email or ReportName column, reading it
                                ' throws. The exception is swallowed and the address or display
                                ' name stays blank. A value already read is kept.
                                Try
                                    If Not drOriginalData.Item("Email") Is Nothing Then sSendTo = drOriginalData.Item("Email").ToString.Trim
                                    If Not drOriginalData.Item("ReportName") Is Nothing Then sSendToDisplayName = drOriginalData.Item("ReportName").ToString.Trim
                                Catch ex As Exception
                                    'Do nothing...
                                End Try

                                drComQueue.SendTO = sSendTo
                                drComQueue.SendTODisplayName = sSendToDisplayName
                                drComQueue.SendCC = ""
                                drComQueue.SendBCC = ""
                                ' Rows built from SelectSQL are email-only, so the fax branch
                                ' below never runs for them.
                                drComQueue.Fax = False

                                Me.DsCommunicationQueue1.Tables(0).Rows.Add(drComQueue)
                                drComQueue = Nothing
                            End If
                        End If
                    Next drOriginalData

                    ' Rows are written to the server table that has the same name as the dataset
                    ' table. SqlBulkCopy on an existing connection needs that connection open,
                    ' which is why it is opened and closed around the write. If the write throws,
                    ' the Finally block closes the connection.
                    If Me.DsCommunicationQueue1.Tables(0).Rows.Count > 0 Then
                        Me.daCommunicationQueue.InsertCommand.Connection = conClientDB
                        Me.daCommunicationQueue.InsertCommand.CommandTimeout = 600

                        Dim bulkCopyOptions As SqlBulkCopyOptions = SqlBulkCopyOptions.Default
                        Dim BulkCopy As SqlBulkCopy = New SqlBulkCopy(conClientDB)
                        BulkCopy.BulkCopyTimeout = 300
                        BulkCopy.DestinationTableName = Me.DsCommunicationQueue1.Tables(0).TableName
                        conClientDB.Open()
                        BulkCopy.WriteToServer(Me.DsCommunicationQueue1.Tables(0))
                        conClientDB.Close()

                    End If

                    ds = Nothing
                End If

                ' Makes sure the shared connection is closed before the per-recipient work, which
                ' opens its own connections.
                If Me.conClientDB.State = ConnectionState.Open Then
                    Me.conClientDB.Close()
                End If

                Dim intEnd As Integer = Me.DsCommunicationQueue1.Tables(0).Rows.Count
                For Each drComQueue As dsCommunicationQueue.COM_CommunicationQueueRow In Me.DsCommunicationQueue1.Tables(0).Rows
                    ' Lets listeners follow progress one recipient at a time before any sending
                    ' work is done.
                    RaiseEvent OnNextCommunicationRecord(drComQueue)

                    Dim objSentLog As New WC_SentLog
                    Dim objContact As New WC_Contact

                    ' Body and subject are rebuilt from the queue row's original text for every
                    ' recipient. Personalization text is expanded first and standard dynamic text
                    ' is expanded on that result, so tokens produced by the first pass can be
                    ' expanded by the second.
                    sMessage = GetPersonalizationDynamicText(drMessageQueue.Item("Message").ToString, drComQueue.Item("ProfileID"), drMessageQueue, LicenseKey, drMessageQueue.Item("HTML"))
                    sMessage = GetStandardDynamicText(sMessage, drComQueue.Item("ProfileID"), drMessageQueue, LicenseKey, drMessageQueue.Item("HTML"))

                    sSubject = GetPersonalizationDynamicText(drMessageQueue.Item("Subject").ToString, drComQueue.Item("ProfileID"), drMessageQueue, LicenseKey, drMessageQueue.Item("HTML"))
                    sSubject = GetStandardDynamicText(sSubject, drComQueue.Item("ProfileID"), drMessageQueue, LicenseKey, drMessageQueue.Item("HTML"))

                    ' For a Web Ad Invoice sent with this specific confirmation address, the
                    ' Message field is treated as a page address. The fetched HTML replaces the
                    ' personalized body. If the fetched text contains "unhandled exception", a
                    ' fixed plain-text notice with the link is used instead. The chosen body is
                    ' written back to the message row through UpdateMessage, and this happens for
                    ' every recipient.
                    If drMessageQueue.Item("ContactType").ToString = "Web Ad Invoice" And drMessageQueue.Item("SendConfirmationTo").ToString = "adsales@vendor.example" Then
                        sMessage = WC_HTTPHelper.GetWebPageHTML(drMessageQueue.Item("Message").ToString, "corp.vendor.example", True)
                        If sMessage.Contains("unhandled exception") Then
                            sMessage = "Dear Member," & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            sMessage = sMessage & "Thank you for supporting your Chamber by advertising on their website. Our records show you have an open invoice for your advertising order. Please click here to view the status of your account: " & drMessageQueue.Item("Message").ToString & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            sMessage = sMessage & "If you have any questions, please call us toll free at 800.555.0100 x 100 or email us at adsales@vendor.example. " & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            sMessage = sMessage & "Thanks," & Chr(13) & Chr(10)
                            sMessage = sMessage & "Northwind Ad Services" & Chr(13) & Chr(10)
                            sMessage = sMessage & "Your Chamber's technology Partner"
                        End If
                        UpdateMessage(ConnectionString, drMessageQueue.Item("MessageID"), sMessage)
                    End If

                    'If the message is tied to an event, replace it with an event reminder:
                    If CInt(drMessageQueue.Item("EventID")) > 0 Then
                        ' An event tie-in replaces both body and subject completely, which
                        ' discards any personalization. If EventList has no matching row, the name
                        ' and date stay blank. If it has several, the last row read wins.
                        Dim iEventID As Integer = drMessageQueue.Item("EventID")
                        Dim sEventName As String = ""
                        Dim sEventDate As String = ""

                        ' Uses its own connection rather than the shared one, so the shared
                        ' connection's state is not affected.
                        Dim cnEvent As New SqlConnection(ConnectionString)
                        Dim cmdEvent As New SqlCommand("Select EventDate, EventName From EventList Where EventID = " & iEventID.ToString, cnEvent)
                        cnEvent.Open()
                        Dim drEvent As SqlDataReader = cmdEvent.ExecuteReader

                        While drEvent.Read
                            sEventName = drEvent.GetString(1)
                            sEventDate = drEvent.GetDateTime(0).ToShortDateString
                        End While

                        drEvent.Close()
                        cnEvent.Close()

                        sMessage = "This email is to remind you of the following upcoming event:    " & sEventName & " " & sEventDate
                        sSubject = "Event Reminder"

                    End If 'End of event id checking...

                    ' A contact is recorded only when the message requests it and the profile is
                    ' real. The sent-log entries below take objContact.ContactID, which stays at
                    ' the new object's default value when no contact is inserted.
                    If CBool(drMessageQueue.Item("CreateContact")) And CInt(drComQueue.Item("ProfileID")) > 0 Then
                        objContact.ConnectionString = ConnectionString
                        objContact.ContactDate = Date.Now.ToShortDateString
                        objContact.ContactDescription = ""
                        objContact.Contactee = drMessageQueue.Item("Contactee").ToString
                        objContact.ContactType = drMessageQueue.Item("ContactType").ToString
                        objContact.TalkedWith = ""
                        objContact.ProfileID = drComQueue.Item("ProfileID")
                        objContact.Subject = "Communicator Message"
                        objContact.MessageID = drComQueue.Item("MessageID")
                        objContact.InsertContact()
                    End If 'End of Communicator Message...

                    If CBool(drComQueue.Item("Email")) = True Then
                        Dim EmailSentToThisRecord As Boolean = False

                        If drMessageQueue.Item("EliminateDupEmails") Then
                            'This message is set to eliminate duplicate emails...
                            If aryEmailsSent.IndexOf(drComQueue.Item("SendTO").ToString.ToUpper) >= 0 Then
                                'The email was already sent, so indicate that it was sent successfully:
                                EmailSentToThisRecord = True
                            Else
                                EmailSentToThisRecord = False
                            End If
                            aryEmailsSent.Add(drComQueue.Item("SendTO").ToString.ToUpper)
                        End If

                        ' The sent-log row is inserted before sending so the outcome can later be
                        ' written against objSentLog.SentID.
                        If EmailSentToThisRecord = False Then
                            'Email will be created for this record...

                            objSentLog.ConnectionString = ConnectionString
                            objSentLog.CommunicationID = drComQueue.Item("CommunicationID")
                            objSentLog.ContactID = objContact.ContactID
                            objSentLog.EmailReceived = 0
                            objSentLog.EmailResponse = ""
                            objSentLog.ExpandedMessage = ""
                            objSentLog.FaxReceived = 0
                            objSentLog.FaxTransactionID = ""
                            objSentLog.FirstRead = "1/1/1900"
                            objSentLog.LastRead = "1/1/1900"
                            objSentLog.MessageRead = 0
                            objSentLog.MessageID = drMessageQueue.Item("MessageID")
                            objSentLog.ProfileID = drComQueue.Item("ProfileID")
                            objSentLog.TotalRead = 0
                            objSentLog.InsertSentLog()

                            Dim obj As New WC_Mail(Me.ServiceName)

                            ' An HTML body without an <HTML or <BODY tag, checked in upper case,
                            ' is wrapped and its line feeds become <BR>. Example: "Hi" LF "Bye"
                            ' becomes "<HTML><BODY>Hi<BR>Bye</BODY></HTML>". Carriage returns are
                            ' left in place.
                            If CBool(drMessageQueue.Item("HTML")) = True Then
                                obj.MailFormatIsHTML = True

                                Dim iPos1 As Integer = InStr(sMessage, "<", CompareMethod.Binary)
                                Dim iPos2 As Integer = InStr(sMessage, ">", CompareMethod.Binary)

                                If InStr(sMessage.ToUpper, "<HTML", CompareMethod.Binary) > 0 Or InStr(sMessage.ToUpper, "<BODY", CompareMethod.Binary) > 0 Then
                                    'Do nothing
                                Else
                                    sMessage = "<HTML><BODY>" & Replace(sMessage, Chr(10), "<BR>", , , CompareMethod.Binary) & "</BODY></HTML>"

                                End If
                            Else
                                obj.MailFormatIsHTML = False

                            End If

                            ' sMessage keeps this wrapped form, and the confirmation email later
                            ' reuses it.
                            obj.Message = sMessage
                            obj.SendFrom = drMessageQueue.Item("SendFrom").ToString
                            obj.SendFromDisplayName = drMessageQueue.Item("SendFromDisplayName").ToString
                            obj.SendTo = drComQueue.Item("SendTO").ToString
                            obj.SendToDisplayName = drComQueue.Item("SendToDisplayName").ToString
                            obj.Subject = sSubject

                            ' If the message cannot be created, no send is attempted and the
                            ' recipient is logged as failed.
                            If obj.CreateMailMessage = True Then
                                'Get any attachments...
                                If WC_Module.S_SendLocally = False Then
                                    ' When not sending locally, attachments are read from
                                    ' COM_MessageAttachement for each recipient. When sending
                                    ' locally, the caller's paths are used instead.
                                    Me.DsMessageAttachment1.Clear()
                                    Me.daMessageAttachment.SelectCommand.Connection = Me.conClientDB
                                    Me.daMessageAttachment.SelectCommand.CommandTimeout = 600
                                    Me.daMessageAttachment.SelectCommand.CommandText = "Select * From COM_MessageAttachement Where MessageID = " & drMessageQueue.Item("MessageID").ToString
                                    Me.daMessageAttachment.Fill(Me.DsMessageAttachment1)
                                    If Me.conClientDB.State = ConnectionState.Open Then
                                        Me.conClientDB.Close()
                                    End If
                                    For Each drMessageAttachment As DataRow In Me.DsMessageAttachment1.Tables(0).Rows
                                        Dim sAttachmentFile As String = ""
                                        ' A positive ContentID means the file is stored in
                                        ' WebContent. It is cached in the attachments folder as
                                        ' DatabaseName_ContentID_ followed by title and file type.
                                        ' Example: database Client1, ContentID 42, title Flyer and
                                        ' type .pdf give Client1_42_Flyer.pdf. The file is written
                                        ' only when it does not already exist.
                                        Dim iDBContentID As Integer = drMessageAttachment.Item("ContentID")
                                        If iDBContentID > 0 Then
                                            'This attachment is a content attachment stored in the database
                                            Dim daCon As New WC_Data(ConnectionString)
                                            daCon.SetCommandTimeout(600)
                                            ' The content bytes are saved only when this returns a
                                            ' Byte array. Any other result leaves the file
                                            ' missing, and the existence check below then logs it.
                                            Dim objFile As Object = daCon.ExecuteScalarCommand("Select ContentFile From WebContent Where ContentID = " & iDBContentID.ToString, WC_Data.ExpectedType.ImageType, Nothing, Nothing)
                                            Dim sImageFileName As String = ""
                                            daCon.OpenDataReader("Select ContentTitle, FileType From WebContent Where ContentID = " & iDBContentID.ToString)
                                            While daCon.DataReader.Read
                                                ' Title and type are joined with no separator. If
                                                ' the reader returns several rows, the last one
                                                ' wins.
                                                sImageFileName = daCon.DataReader.GetString(0) & daCon.DataReader.GetString(1)
                                            End While
                                            daCon.CloseDataReader()

                                            ' This path requires the AttachmentsFolder setting.
                                            ' Unlike the fax branch, it has no fallback folder.
                                            sAttachmentFile = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & daCon.DatabaseName & "_" & iDBContentID.ToString & "_" & sImageFileName
                                            Dim fiNewFile As New System.IO.FileInfo(sAttachmentFile)
                                            If fiNewFile.Exists = False Then
                                                If TypeOf (objFile) Is Byte() Then
                                                    'Save the file
                                                    Dim filedata As Byte()
                                                    filedata = objFile
                                                    Dim fs As New System.IO.FileStream(fiNewFile.FullName, FileMode.Create, FileAccess.ReadWrite, FileShare.Read)
                                                    fs.Write(filedata, 0, filedata.Length)
                                                    fs.Close()
                                                End If
                                            End If
                                        Else
                                            'This attachment is not tied to a content item in the database
                                            sAttachmentFile = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & drMessageAttachment.Item("AttachementPath").ToString
                                        End If
                                        ' A missing file is logged with the message ID and
                                        ' database name, and the email still goes out without it.
                                        Dim fiFile As New FileInfo(sAttachmentFile)
                                        If fiFile.Exists = True Then
                                            obj.AddAttachment(sAttachmentFile)
                                        Else
                                            Dim eLog As New WC_EventLog(Me.ServiceName)
                                            eLog.WriteToEventLog("No File Was Attached:  File " & sAttachmentFile & " Does Not Exist.  MessageID " & drMessageQueue.Item("MessageID").ToString & ".  Database:  " & Me.conClientDB.Database, WC_EventLog.EventType.EventErrorDontSendEmail)
                                        End If

                                    Next drMessageAttachment
                                ElseIf Not aryAttachments Is Nothing Then
                                    ' Caller-supplied paths are attached without an existence
                                    ' check.
                                    For Each sAttachment As String In aryAttachments
                                        obj.AddAttachment(sAttachment)
                                    Next sAttachment
                                End If

                                Dim bSent As Boolean = False
                                ' Any exception from the send counts as a failure, so one bad
                                ' recipient does not stop the loop over the remaining recipients.
                                Try
                                    bSent = obj.SendMessage(drMessageQueue.Item("MessageID"), SMTPCLient)
                                Catch ex As Exception
                                End Try

                                ' A success adds to the per-message email and sent counts and to
                                ' the overall total. A failure is counted in iAutoCallPM, and both
                                ' outcomes are written to the sent log by SentID.
                                If bSent = True Then
                                    iAutoMailCount += 1
                                    iSentCount += 1
                                    i += 1
                                    objSentLog.UpdateSentLog(ConnectionString, "Email Sent", "", objSentLog.SentID)
                                Else
                                    iAutoCallPM += 1
                                    objSentLog.UpdateSentLog(ConnectionString, "Email Failed", "", objSentLog.SentID)
                                End If
                            Else
                                iAutoCallPM += 1

                                objSentLog.UpdateSentLog(ConnectionString, "Email Failed", "", objSentLog.SentID)

                            End If
                        End If
                    End If

                    'Fax
                    If CBool(drComQueue.Item("Fax")) = True Then

                        ' The same WC_SentLog object is filled again and inserted again. A
                        ' recipient marked for both email and fax therefore gets a separate fax
                        ' entry, and the fax update below uses whatever SentID that insert leaves.
                        objSentLog.ConnectionString = ConnectionString
                        objSentLog.CommunicationID = drComQueue.Item("CommunicationID")
                        objSentLog.ContactID = objContact.ContactID
                        objSentLog.EmailReceived = 0
                        objSentLog.EmailResponse = ""
                        objSentLog.ExpandedMessage = ""
                        objSentLog.FaxReceived = 0
                        objSentLog.FaxTransactionID = ""
                        objSentLog.FirstRead = "1/1/1900"
                        objSentLog.LastRead = "1/1/1900"
                        objSentLog.MessageRead = 0
                        objSentLog.MessageID = drMessageQueue.Item("MessageID")
                        objSentLog.ProfileID = drComQueue.Item("ProfileID")
                        objSentLog.TotalRead = 0
                        objSentLog.InsertSentLog()

                        Dim objFax As New WC_Fax

                        ' The attachment list is queried again for every fax recipient, whatever
                        ' the local-send flag is.
                        Me.DsMessageAttachment1.Clear()
                        Me.daMessageAttachment.SelectCommand.Connection = Me.conClientDB
                        Me.daMessageAttachment.SelectCommand.CommandTimeout = 600
                        Me.daMessageAttachment.SelectCommand.CommandText = "Select * From COM_MessageAttachement Where MessageID = " & drMessageQueue.Item("MessageID").ToString
                        Me.daMessageAttachment.Fill(Me.DsMessageAttachment1)
                        If Me.conClientDB.State = ConnectionState.Open Then
                            Me.conClientDB.Close()
                        End If

                        ' Each existing attachment is faxed as a separate transmission, and
                        ' sFaxTransactionID keeps only the last one's ID. If AttachmentsFolder is
                        ' not configured, paths are resolved from the C: drive root.
                        If Me.DsMessageAttachment1.Tables(0).Rows.Count > 0 Then
                            For Each drMessageAttachment As DataRow In Me.DsMessageAttachment1.Tables(0).Rows
                                'Get path from app settings
                                Dim sAttachmentFilePath As String = ""
                                If Not System.Configuration.ConfigurationSettings.AppSettings("AttachmentsFolder") Is Nothing Then
                                    sAttachmentFilePath = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & drMessageAttachment.Item("AttachementPath").ToString
                                Else
                                    sAttachmentFilePath = "C:\" & drMessageAttachment.Item("AttachementPath").ToString
                                End If
                                Dim fiAttachmentInfo As New FileInfo(sAttachmentFilePath)
                                If fiAttachmentInfo.Exists = True Then
                                    sFaxTransactionID = objFax.SendFax(ConnectionString, drComQueue.Item("FaxNum").ToString, sAttachmentFilePath, fiAttachmentInfo.Length.ToString, sSubject, SendLocally)
                                Else
                                    Dim eLog As New WC_EventLog(Me.ServiceName)
                                    eLog.WriteToEventLog("No File Was Attached:  File " & sAttachmentFilePath & " Does Not Exist", WC_EventLog.EventType.EventError)
                                End If
                            Next drMessageAttachment

                        Else
                            'No attachments, send message as the attachment:

                            'Save to a text file:
                            Dim sSaveFile As String = ""
                            ' With no attachments, the body is written to a text file and faxed.
                            ' When the folder is configured, the file name starts with the digits
                            ' of 1 plus Rnd() with the decimal point removed. Example: 1.7055475
                            ' gives 17055475FaxMessage.txt. Otherwise a single FaxMessage.txt next
                            ' to the executable is overwritten each time.
                            If Not System.Configuration.ConfigurationSettings.AppSettings("AttachmentsFolder") Is Nothing Then
                                sSaveFile = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & Replace((1 + Rnd()).ToString, ".", "", , , CompareMethod.Binary) & "FaxMessage.txt"
                            Else
                                Dim sExecutionPath As String = IO.Path.GetDirectoryName(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
                                sSaveFile = sExecutionPath & "\FaxMessage.txt"
                            End If


                            Dim fsSaveFile As String = sSaveFile


                            Dim sw As New StreamWriter(fsSaveFile, False)
                            sw.Write(sMessage)
                            sw.Close()

                            Dim fiFaxMessage As New FileInfo(sSaveFile)

                            ' This path sends the raw queue Subject, while the attachment path
                            ' sends the personalized sSubject.
                            sFaxTransactionID = objFax.SendFax(ConnectionString, drComQueue.Item("FaxNum").ToString, sSaveFile, fiFaxMessage.Length.ToString, drMessageQueue.Item("Subject").ToString, SendLocally)

                        End If

                        ' The fax is counted as sent whatever SendFax returned. Only the
                        ' transaction ID is stored in the sent log, and the status text is left
                        ' blank.
                        iAutoFaxCount += 1
                        iSentCount += 1
                        i += 1

                        objSentLog.UpdateSentLog(ConnectionString, "", sFaxTransactionID, objSentLog.SentID)

                    End If

                Next drComQueue

                ' Statistics are written and the message is flagged as sent once its recipient
                ' loop ends, even if every send failed. A flagged message is not picked up again
                ' by the default queue query.
                UpdateStats(ConnectionString, drMessageQueue.Item("MessageID"), iSentCount, iAutoMailCount, iAutoFaxCount, iAutoCallPM)

                FlagMessageAsSent(ConnectionString, drMessageQueue.Item("MessageID"))

                ' Confirmation goes to SendConfirmationTo and uses the body and subject last built
                ' in the recipient loop. With no recipients, both are still empty. The count is
                ' the running total i, not the count for this message. Example: a first message
                ' sends 3 and a second sends 2, so the second confirmation reports 5.
                If Not drMessageQueue.Item("SendConfirmationTo").ToString.Trim = "" Then
                    'Send confirmation message to ID:
                    Dim objMail As New WC_Mail(Me.ServiceName)
                    If CBool(drMessageQueue.Item("HTML")) = True Then
                        objMail.MailFormatIsHTML = True
                    Else
                        objMail.MailFormatIsHTML = False
                    End If
                    objMail.Message = Replace(sMessage, "SentID=" & sSentID, "SentID=1L")
                    If objMail.MailFormatIsHTML Then
                        ' The count is inserted by a case-sensitive match on "</BODY>". The
                        ' upper-case wrapper added above always matches, but a body that closes
                        ' with a lower-case tag does not get the count.
                        objMail.Message = Replace(objMail.Message, "</BODY>", "<BR><BR>" & i.ToString & " total message(s) sent</BODY>")
                    Else
                        objMail.Message = objMail.Message & Chr(13) & Chr(10) & Chr(13) & Chr(10) & i.ToString & " total message(s) sent"
                    End If
                    objMail.SendFrom = drMessageQueue.Item("SendFrom").ToString
                    objMail.SendTo = drMessageQueue.Item("SendConfirmationTo").ToString.Trim
                    objMail.Subject = "Confirmation For:  " & sSubject

                    ' The result of creating the mail is not checked, so attachment handling and
                    ' sending go ahead either way.
                    objMail.CreateMailMessage()

                    'Get any attachments...
                    If WC_Module.S_SendLocally = False Then
                        ' Attachments are loaded again with the same rules as the recipient
                        ' emails. Missing files are logged with the ordinary error event type.
                        Me.DsMessageAttachment1.Clear()
                        Me.daMessageAttachment.SelectCommand.CommandTimeout = 600
                        Me.daMessageAttachment.SelectCommand.CommandText = "Select * From COM_MessageAttachement Where MessageID = " & drMessageQueue.Item("MessageID").ToString
                        Me.daMessageAttachment.Fill(Me.DsMessageAttachment1)
                        If Me.conClientDB.State = ConnectionState.Open Then
                            Me.conClientDB.Close()
                        End If
                        For Each drMessageAttachment As DataRow In Me.DsMessageAttachment1.Tables(0).Rows
                            Dim sAttachmentFile As String = ""
                            Dim iDBContentID As Integer = drMessageAttachment.Item("ContentID")
                            If iDBContentID > 0 Then
                                'This attachment is a content attachment stored in the database
                                Dim daCon As New WC_Data(ConnectionString)
                                daCon.SetCommandTimeout(600)
                                Dim objFile As Object = daCon.ExecuteScalarCommand("Select ContentFile From WebContent Where ContentID = " & iDBContentID.ToString, WC_Data.ExpectedType.ImageType, Nothing, Nothing)
                                Dim sImageFileName As String = ""
                                daCon.OpenDataReader("Select ContentTitle, FileType From WebContent Where ContentID = " & iDBContentID.ToString)
                                While daCon.DataReader.Read
                                    sImageFileName = daCon.DataReader.GetString(0) & daCon.DataReader.GetString(1)
                                End While
                                daCon.CloseDataReader()

                                sAttachmentFile = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & daCon.DatabaseName & "_" & iDBContentID.ToString & "_" & sImageFileName
                                Dim fiNewFile As New System.IO.FileInfo(sAttachmentFile)
                                If fiNewFile.Exists = False Then
                                    If TypeOf (objFile) Is Byte() Then
                                        'Save the file
                                        Dim filedata As Byte()
                                        filedata = objFile
                                        Dim fs As New System.IO.FileStream(fiNewFile.FullName, FileMode.Create, FileAccess.ReadWrite, FileShare.Read)
                                        fs.Write(filedata, 0, filedata.Length)
                                        fs.Close()
                                    End If
                                End If
                            Else
                                'This attachment is not tied to a content item in the database
                                sAttachmentFile = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & drMessageAttachment.Item("AttachementPath").ToString
                            End If
                            Dim fiFile As New FileInfo(sAttachmentFile)
                            If fiFile.Exists = True Then
                                objMail.AddAttachment(sAttachmentFile)
                            Else
                                Dim eLogNoFile As New WC_EventLog(Me.ServiceName)
                                eLogNoFile.WriteToEventLog("No File Was Attached:  File " & sAttachmentFile & " Does Not Exist", WC_EventLog.EventType.EventError)
                            End If
                        Next drMessageAttachment
                    ElseIf Not aryAttachments Is Nothing Then
                        For Each sAttachment As String In aryAttachments
                            objMail.AddAttachment(sAttachment)
                        Next sAttachment

                    End If

                    'Send the message:
                    If WC_Module.S_SendLocally = False Then
                        ' When not sending locally, the mail is sent without a client argument.
                        ' When sending locally, it is sent only if the caller supplied an
                        ' SmtpClient, and otherwise the confirmation is skipped.
                        objMail.SendMessage(drMessageQueue.Item("MessageID"))
                    ElseIf Not SMTPCLient Is Nothing Then
                        objMail.SendMessage(drMessageQueue.Item("MessageID"), SMTPCLient)
                    End If

                    ' After the confirmation, files named by AttachementPath in the attachments
                    ' folder are deleted. This cleanup runs only when a confirmation address is
                    ' set.
                    For Each drMessageAttachment As DataRow In Me.DsMessageAttachment1.Tables(0).Rows
                        Dim sAttachment As String = ConfigurationSettings.AppSettings("AttachmentsFolder").ToString & "\" & drMessageAttachment.Item("AttachementPath").ToString
                        Dim fiAttachmentInfo2 As New IO.FileInfo(sAttachment)
                        If fiAttachmentInfo2.Exists = True Then
                            Try
                                ' The ReadWrite open is only a probe, and its exception is
                                ' ignored. The read-only flag is then cleared so Delete can remove
                                ' the file. A file that is still locked makes Delete throw into
                                ' the outer handler.
                                Dim fsCheck As FileStream = File.Open(sAttachment, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
                                fsCheck.Close()
                            Catch ex As Exception
                                'File is read only, cannot delete it.  Exception only....
                            End Try
                            fiAttachmentInfo2.IsReadOnly = False
                            fiAttachmentInfo2.Delete()
                        End If
                    Next drMessageAttachment

                End If

                ' Releases the duplicate list so the next message starts with a new one.
                aryEmailsSent = Nothing
            Next drMessageQueue

        Catch ex As SqlException
            ' A SQL error ends the whole run. The base exception is logged, with a label added
            ' when not sending locally, and the count reached so far is returned.
            Dim eLog As New WC_EventLog(Me.ServiceName)
            Dim strExceptionText As String
            If WC_Module.S_SendLocally = False Then
                strExceptionText = "SQL Exception:  " & ex.GetBaseException.ToString
            Else
                strExceptionText = ex.GetBaseException.ToString
            End If
            eLog.WriteToEventLog(strExceptionText, WC_EventLog.EventType.EventError)

            Return i
        Catch ex As Exception
            ' Any other error also ends the run. When not sending locally, the log text includes
            ' the shared connection's database name. The Finally block below closes the shared
            ' connection on every exit.
            Dim eLog As New WC_EventLog(Me.ServiceName)
            Dim strExceptionText As String
            If WC_Module.S_SendLocally = False Then
                strExceptionText = "Base Exxception:  " & ex.GetBaseException.ToString & vbCrLf & "Database:" & vbCrLf & vbCrLf & "<" & Me.conClientDB.Database & ">"
            Else
                strExceptionText = ex.GetBaseException.ToString
            End If
            eLog.WriteToEventLog(strExceptionText, WC_EventLog.EventType.EventError)

            Return i
        Finally
            If Me.conClientDB.State = ConnectionState.Open Then
                Me.conClientDB.Close()
            End If

        End Try

        ' Reached when every queued message has been processed without an exception escaping.
        Return i

    End Function 'Send Messages...




End Class 'Class...
