' Fills message templates with values for each recipient and records sending progress in a
' customer's COM_MessageQueue table. Every query runs through the one conClientDB connection,
' whose connection string is reset before each use, so calls on one instance must not overlap. The
' two dynamic-text methods first call LoadDynamicProfileDataSetIfNeeded, which fills DsProfile1
' with every profile queued for the message. They then find the recipient by ProfileID and swap
' each [[TOKEN]] for a profile value, the message row's ALT_ fallback, or a link from one of the
' Get...Link methods. Apart from the profile loader, which rethrows, methods log errors under
' ServiceName and return a default or partly built result.
Imports System.Data.SqlClient
Imports System.Text
Partial Public Class WC_Communication
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appReader As New System.Configuration.AppSettingsReader
        Me.components = New System.ComponentModel.Container
        Me.conClientDB = New System.Data.SqlClient.SqlConnection
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daMessageQueue = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daCommunicationQueue = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand = New System.Data.SqlClient.SqlCommand
        Me.daMessageAttachment = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand
        Me.daProfile = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand
        Me.DsMessageQueue1 = New WC_Comm.dsMessageQueue
        Me.DsCommunicationQueue1 = New WC_Comm.dsCommunicationQueue
        Me.DsMessageAttachment1 = New WC_Comm.dsMessageAttachment
        Me.DsProfile1 = New WC_Comm.dsProfile
        '
        'conClientDB: SendMessages and the other methods set the customer database's connection string.
        'The AppManager database, which lists the customers, comes from the AppManagerConnectionString setting.
        '
        Try
            Me.mstr_AppManagerConnectionString = CStr(appReader.GetValue("AppManagerConnectionString", GetType(System.String)))
        Catch ex As Exception

        End Try
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.conClientDB
        '
        'daMessageQueue
        '
        Me.SqlSelectCommand1.CommandText = "Select * From COM_MessageQueue"
        Me.SqlSelectCommand1.Connection = Me.conClientDB
        Me.daMessageQueue.SelectCommand = Me.SqlSelectCommand1
        Me.daMessageQueue.TableMappings.Add("Table", "COM_MessageQueue")
        '
        'daCommunicationQueue
        '
        Me.SqlSelectCommand2.CommandText = "Select * From COM_CommunicationQueue"
        Me.SqlSelectCommand2.Connection = Me.conClientDB
        Me.SqlInsertCommand.CommandText = "INSERT INTO COM_CommunicationQueue(MessageID, ProfileID, ContactID, FaxNum, Email, Fax, SendTO, SendTODisplayName, SendCC, SendBCC, DateCreated, DateChanged, ChangedBy) " & _
            "VALUES (@MessageID, @ProfileID, @ContactID, @FaxNum, @Email, @Fax, @SendTO, @SendTODisplayName, @SendCC, @SendBCC, @DateCreated, @DateChanged, @ChangedBy)"
        Me.SqlInsertCommand.Connection = Me.conClientDB
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@MessageID", System.Data.SqlDbType.Int, 4, "MessageID"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProfileID", System.Data.SqlDbType.Int, 4, "ProfileID"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ContactID", System.Data.SqlDbType.Int, 4, "ContactID"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FaxNum", System.Data.SqlDbType.VarChar, 50, "FaxNum"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Email", System.Data.SqlDbType.Bit, 1, "Email"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Fax", System.Data.SqlDbType.Bit, 1, "Fax"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendTO", System.Data.SqlDbType.VarChar, 255, "SendTO"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendTODisplayName", System.Data.SqlDbType.VarChar, 255, "SendTODisplayName"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendCC", System.Data.SqlDbType.VarChar, 255, "SendCC"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SendBCC", System.Data.SqlDbType.VarChar, 255, "SendBCC"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateChanged", System.Data.SqlDbType.DateTime, 8, "DateChanged"))
        Me.SqlInsertCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ChangedBy", System.Data.SqlDbType.VarChar, 50, "ChangedBy"))
        Me.daCommunicationQueue.SelectCommand = Me.SqlSelectCommand2
        Me.daCommunicationQueue.InsertCommand = Me.SqlInsertCommand
        Me.daCommunicationQueue.TableMappings.Add("Table", "COM_CommunicationQueue")
        '
        'daMessageAttachment
        '
        Me.SqlSelectCommand3.CommandText = "Select * From COM_MessageAttachement"
        Me.SqlSelectCommand3.Connection = Me.conClientDB
        Me.daMessageAttachment.SelectCommand = Me.SqlSelectCommand3
        Me.daMessageAttachment.TableMappings.Add("Table", "COM_MessageAttachement")
        '
        'daProfile
        '
        Me.SqlSelectCommand4.CommandText = "Select * From Profile"
        Me.SqlSelectCommand4.Connection = Me.conClientDB
        Me.daProfile.SelectCommand = Me.SqlSelectCommand4
        Me.daProfile.TableMappings.Add("Table", "Profile")

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Marks one queued message as sent and stamps the send time. The Integer MessageID is
    ''' concatenated into the SQL text, while the time is a parameter holding Date.Now converted to
    ''' text in the current culture's format.
    ''' </summary>
    Public Sub FlagMessageAsSent(ByVal ConnectionString As String, ByVal MessageID As Integer)
        Try
            ' Each method that touches the database repoints the shared connection first, so the
            ' caller's connection string decides which customer database is changed.
            Me.conClientDB.ConnectionString = ConnectionString
            Me.SqlCommand1.CommandText = "Update COM_MessageQueue Set MessageSent = 1, DateAndTimeActuallySent = @DateAndTimeActuallySent WHERE MessageID = " + MessageID.ToString
            ' SqlCommand1 is shared, so clearing first keeps a parameter left by another method
            ' from being sent with this statement.
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@DateAndTimeActuallySent", Date.Now.ToString)

            ' Open and Close bracket a single statement; if ExecuteNonQuery throws, the Finally
            ' block closes the connection instead.
            Me.conClientDB.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.conClientDB.Close()

        Catch ex As Exception
            ' The failure is logged but not rethrown, so the caller cannot tell whether the row
            ' was flagged.
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        Finally
            ' Clearing again leaves SqlCommand1 empty for the next user, which UpdateStats relies
            ' on because it adds no parameters and never clears them.
            Me.SqlCommand1.Parameters.Clear()
            If Me.conClientDB.State = ConnectionState.Open Then Me.conClientDB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the stored Message text of one queue row, keyed by MessageID.
    ''' </summary>
    Public Sub UpdateMessage(ByVal ConnectionString As String, ByVal MessageID As Integer, ByVal FullMessage As String)
        Try
            Me.conClientDB.ConnectionString = ConnectionString
            Me.SqlCommand1.CommandText = "Update COM_MessageQueue Set Message = @Message WHERE MessageID = " + MessageID.ToString
            Me.SqlCommand1.Parameters.Clear()
            ' A parameter whose value is Nothing counts as not supplied and makes the statement
            ' fail, so Nothing is stored as an empty string.
            Me.SqlCommand1.Parameters.AddWithValue("@Message", If(FullMessage, String.Empty))

            Me.conClientDB.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.conClientDB.Close()

        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        Finally
            Me.SqlCommand1.Parameters.Clear()
            If Me.conClientDB.State = ConnectionState.Open Then Me.conClientDB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes four counters for one message in a single UPDATE; the BadEmails argument goes to
    ''' QuantityOfMessagesBad. All values are Integers turned into text and spliced into the SQL, so
    ''' no parameters are needed.
    ''' </summary>
    Public Sub UpdateStats(ByVal ConnectionString As String, ByVal MessageID As Integer, ByVal MessagesSent As Integer, ByVal EmailsSent As Integer, ByVal FaxesSent As Integer, ByVal BadEmails As Integer)
        Try
            Me.conClientDB.ConnectionString = ConnectionString
            ' Example: 10, 7, 3 and 1 for message 42 give "Set QuantityOfMessagesSent = 10,
            ' QuantityOfEmailsSent = 7, QuantityOfFaxesSent = 3, QuantityOfMessagesBad = 1 WHERE
            ' MessageID = 42".
            Me.SqlCommand1.CommandText = "Update COM_MessageQueue Set  QuantityOfMessagesSent = " + MessagesSent.ToString + ", QuantityOfEmailsSent = " + EmailsSent.ToString + ", QuantityOfFaxesSent = " + FaxesSent.ToString + ", QuantityOfMessagesBad = " + BadEmails.ToString + " WHERE MessageID = " + MessageID.ToString

            Me.conClientDB.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.conClientDB.Close()

        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        Finally
            ' Only the connection needs closing, since this statement adds no parameters to
            ' SqlCommand1.
            If Me.conClientDB.State = ConnectionState.Open Then Me.conClientDB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills DsProfile1 with each profile queued for the message, plus four columns about that
    ''' profile's main contact. It acts only when the table is empty. After the first fill, later
    ''' calls reuse the same rows whatever MessageID they pass, and only clearing DsProfile1 forces
    ''' a reload.
    ''' </summary>
    Public Sub LoadDynamicProfileDataSetIfNeeded(ByVal MessageID As Integer)
        Try
            If DsProfile1.Tables(0).Rows.Count = 0 Then
                Me.DsProfile1.Clear()

                ' Each correlated subquery takes one related profile flagged MainContact = 1
                ' through ProfileRelations, and ISNULL turns a missing match into ''. For the name
                ' and e-mail columns this gives the empty value that GetPersonalizationDynamicText
                ' treats as a cue to use the ALT_ fallback. The outer WHERE keeps only profiles
                ' with a COM_CommunicationQueue entry for this message.
                Dim m_sqlStatement As String = "Select  " +
                "ISNULL((Select Top 1 Profile2.ProfileID From " +
                "ProfileRelations Inner Join Profile Profile2 on " +
                "ProfileRelations.RelProfileID = Profile2.ProfileID " +
                "Left Outer Join RelationType on " +
                "ProfileRelations.InvRelationType = RelationType.relationType " +
                "Where ProfileRelations.ProfileID = Profile.ProfileID and MainContact = 1), '') as MainContactProfileID " +
                " , " +
                "ISNULL((Select Top 1 Profile2.FirstName From " +
                "ProfileRelations Inner Join Profile Profile2 on " +
                "ProfileRelations.RelProfileID = Profile2.ProfileID " +
                "Left Outer Join RelationType on " +
                "ProfileRelations.InvRelationType = RelationType.relationType " +
                "Where ProfileRelations.ProfileID = Profile.ProfileID and MainContact = 1), '') as MainContactFirstName " +
                " , " +
                "ISNULL((Select Top 1 Profile2.LastName From " +
                "ProfileRelations Inner Join Profile Profile2 on " +
                "ProfileRelations.RelProfileID = Profile2.ProfileID " +
                "Left Outer Join RelationType on " +
                "ProfileRelations.InvRelationType = RelationType.relationType " +
                "Where ProfileRelations.ProfileID = Profile.ProfileID and MainContact = 1), '') as MainContactLastName " +
                " , ISNULL((Select Top 1 Profile2.Email From " +
                "ProfileRelations Inner Join Profile Profile2 on " +
                "ProfileRelations.RelProfileID = Profile2.ProfileID " +
                "Left Outer Join RelationType on " +
                "ProfileRelations.InvRelationType = RelationType.relationType " +
                "Where ProfileRelations.ProfileID = Profile.ProfileID and MainContact = 1), '') as MainContactEmail " +
                " , Profile.* From Profile Where ProfileID in (Select ProfileID From COM_CommunicationQueue Where MessageID = " + MessageID.ToString + ")"

                ' The connection string comes from the mstr_ConnectionString field rather than a
                ' parameter, so that field must already point at the customer database.
                ' daProfile's command uses the shared conClientDB, so this also repoints every
                ' other command.
                Me.daProfile.SelectCommand.Connection.ConnectionString = mstr_ConnectionString
                ' CommandTimeout is in seconds, so 72000 lets the query run for up to 20 hours
                ' before it is abandoned.
                Me.daProfile.SelectCommand.CommandTimeout = 72000
                Me.daProfile.SelectCommand.CommandText = m_sqlStatement
                ' Fill opens and closes a closed connection itself, and the "Table" mapping set at
                ' construction sends the rows into the Profile table of DsProfile1.
                Me.daProfile.Fill(Me.DsProfile1)

            End If

        Catch ex As Exception
            ' Rethrown so that both dynamic-text methods, which call this first, log the error and
            ' return their text as it stands.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Replaces [[FIRSTNAME]], [[LASTNAME]] and [[EMAIL]] for one recipient. With
    ''' ReplaceGeneralInfoAndMainContactInfo set on the message row, the values come from the main
    ''' contact columns; otherwise they come from the profile itself. A value that trims to empty
    ''' falls back to the row's ALT_ field. If the profile is not among the loaded rows, the text
    ''' comes back unchanged; LicenseKey and IsHTML are not read here.
    ''' </summary>
    Public Function GetPersonalizationDynamicText(ByVal OriginalText As String, ByVal ProfileID As Integer, ByVal MessageQueueRow As dsMessageQueue.COM_MessageQueueRow, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        'Description:  Search the OrignalText for personalization dynamic text and replace them with the proper values
        Dim returnValue As String = OriginalText

        Try
            ' An exception during the load is caught below, and OriginalText is returned.
            LoadDynamicProfileDataSetIfNeeded(MessageQueueRow.MessageID)

            If Me.DsProfile1.Tables(0).Rows.Count > 0 Then
                'Get one profile row from the dynamic profile dataset

                If Not Me.DsProfile1.Tables(0).Rows.Find(ProfileID) Is Nothing Then
                    Dim ProfileRow As dsProfile.ProfileRow
                    ' Rows.Find matches ProfileID against the table's primary key.
                    ProfileRow = Me.DsProfile1.Tables(0).Rows.Find(ProfileID)

                    ' The test runs on an upper-cased copy, but Replace is case-sensitive. Only
                    ' the exact upper-case token is swapped, so a lower-case [[firstname]] passes
                    ' the test and stays in the text.
                    If returnValue.ToUpper.Trim.Contains("[[FIRSTNAME]]") Then
                        Dim t As String = ""
                        If Not MessageQueueRow.ReplaceGeneralInfoAndMainContactInfo Then
                            ' Reading a typed column that holds DBNull throws, which ends
                            ' processing here; the Catch then returns the text with only the
                            ' tokens replaced so far.
                            t = ProfileRow.FirstName.Trim
                        Else
                            t = ProfileRow.MainContactFirstName.Trim
                        End If

                        ' Example: a first name of "  " trims to empty, so the token becomes
                        ' ALT_FName; "Ann " is inserted as "Ann".
                        If t.Trim = "" Then
                            returnValue = returnValue.Replace("[[FIRSTNAME]]", MessageQueueRow.ALT_FName)
                        Else
                            returnValue = returnValue.Replace("[[FIRSTNAME]]", t.Trim)
                        End If

                        If t.Trim Is Nothing Then t = "Valued Friend"
                    End If
                    ' Same selection and fallback as the first name, using the last-name columns
                    ' and ALT_LName.
                    If returnValue.ToUpper.Trim.Contains("[[LASTNAME]]") Then
                        Dim t As String = ""
                        If Not MessageQueueRow.ReplaceGeneralInfoAndMainContactInfo Then
                            t = ProfileRow.LastName.Trim
                        Else
                            t = ProfileRow.MainContactLastName.Trim
                        End If
                        If t.Trim = "" Then
                            returnValue = returnValue.Replace("[[LASTNAME]]", MessageQueueRow.ALT_LName)
                        Else
                            returnValue = returnValue.Replace("[[LASTNAME]]", t.Trim)
                        End If
                    End If

                    ' Same again for e-mail, falling back to ALT_Email.
                    If returnValue.ToUpper.Trim.Contains("[[EMAIL]]") Then
                        Dim t As String = ""
                        If Not MessageQueueRow.ReplaceGeneralInfoAndMainContactInfo Then
                            t = ProfileRow.Email.Trim
                        Else
                            t = ProfileRow.MainContactEmail.Trim
                        End If
                        If t.Trim = "" Then
                            returnValue = returnValue.Replace("[[EMAIL]]", MessageQueueRow.ALT_Email)
                        Else
                            returnValue = returnValue.Replace("[[EMAIL]]", t.Trim)
                        End If
                    End If


                End If

            End If

            Return returnValue
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        ' Reached only after a logged exception; returnValue then holds whatever replacements
        ' finished before the failure.
        Return returnValue
    End Function
    ''' <summary>
    ''' Replaces address, phone, web, date and link tokens for one recipient. Unlike the
    ''' personalization method, it still proceeds when the profile is missing. Each profile field
    ''' that trims to empty is replaced by the message row's matching ALT_ value. Link tokens call
    ''' the Get...Link methods, which use LicenseKey to reach the customer's site and IsHTML to
    ''' choose between an anchor tag and plain text.
    ''' </summary>
    Public Function GetStandardDynamicText(ByVal OriginalText As String, ByVal ProfileID As Integer, ByVal MessageQueueRow As dsMessageQueue.COM_MessageQueueRow, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        'Description:  Search the OrignalText for dynamic text and replace them with the proper values
        Dim returnValue As String = OriginalText

        Try
            LoadDynamicProfileDataSetIfNeeded(MessageQueueRow.MessageID)

            'Get one profile row from the dynamic profile dataset (If there is no profile row, add a blank Profile dataset row)
            If Me.DsProfile1.Tables(0).Rows.Count = 0 Then
                ' CreateBlankProfileDataRow is called both when nothing was loaded and when this
                ' ProfileID is absent, before the Find below. If Find still returns Nothing, the
                ' first field access throws and the Catch returns the text unchanged.
                CreateBlankProfileDataRow()
            ElseIf Me.DsProfile1.Tables(0).Rows.Find(ProfileID) Is Nothing Then
                CreateBlankProfileDataRow()
            End If

            Dim ProfileRow As dsProfile.ProfileRow
            ProfileRow = Me.DsProfile1.Tables(0).Rows.Find(ProfileID)

            ' Detection ignores case but Replace only matches the upper-case token. Unlike the
            ' personalization method, a non-blank profile value is inserted untrimmed.
            If returnValue.ToUpper.Trim.Contains("[[REPORTNAME]]") Then
                If ProfileRow.ReportName.Trim = "" Then
                    returnValue = returnValue.Replace("[[REPORTNAME]]", MessageQueueRow.ALT_ReportName)
                Else
                    returnValue = returnValue.Replace("[[REPORTNAME]]", ProfileRow.ReportName)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[ADDRESS1]]") Then
                If ProfileRow.Address1.Trim = "" Then
                    returnValue = returnValue.Replace("[[ADDRESS1]]", MessageQueueRow.ALT_Address1)
                Else
                    returnValue = returnValue.Replace("[[ADDRESS1]]", ProfileRow.Address1)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[ADDRESS2]]") Then
                If ProfileRow.Address2.Trim = "" Then
                    returnValue = returnValue.Replace("[[ADDRESS2]]", MessageQueueRow.ALT_Address2)
                Else
                    returnValue = returnValue.Replace("[[ADDRESS2]]", ProfileRow.Address2)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[CITY]]") Then
                If ProfileRow.City.Trim = "" Then
                    returnValue = returnValue.Replace("[[CITY]]", MessageQueueRow.ALT_City)
                Else
                    returnValue = returnValue.Replace("[[CITY]]", ProfileRow.City)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[STATE]]") Then
                If ProfileRow.State.Trim = "" Then
                    returnValue = returnValue.Replace("[[STATE]]", MessageQueueRow.ALT_State)
                Else
                    returnValue = returnValue.Replace("[[STATE]]", ProfileRow.State)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[ZIP]]") Then
                If ProfileRow.Zip.Trim = "" Then
                    returnValue = returnValue.Replace("[[ZIP]]", MessageQueueRow.ALT_Zip)
                Else
                    returnValue = returnValue.Replace("[[ZIP]]", ProfileRow.Zip)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[HOMEPHONE]]") Then
                If ProfileRow.HomePhone.Trim = "" Then
                    returnValue = returnValue.Replace("[[HOMEPHONE]]", MessageQueueRow.ALT_HomePhone)
                Else
                    returnValue = returnValue.Replace("[[HOMEPHONE]]", ProfileRow.HomePhone)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[WORKPHONE]]") Then
                If ProfileRow.WorkPhone.Trim = "" Then
                    returnValue = returnValue.Replace("[[WORKPHONE]]", MessageQueueRow.ALT_WorkPhone)
                Else
                    returnValue = returnValue.Replace("[[WORKPHONE]]", ProfileRow.WorkPhone)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[FAX]]") Then
                If ProfileRow.Fax.Trim = "" Then
                    returnValue = returnValue.Replace("[[FAX]]", MessageQueueRow.ALT_Fax)
                Else
                    returnValue = returnValue.Replace("[[FAX]]", ProfileRow.Fax)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[WEBSITE]]") Then
                If ProfileRow.Website.Trim = "" Then
                    returnValue = returnValue.Replace("[[WEBSITE]]", MessageQueueRow.ALT_Website)
                Else
                    returnValue = returnValue.Replace("[[WEBSITE]]", ProfileRow.Website)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[OPENINVOICESLINK]]") Then
                ' A ProfileID of 0 takes ALT_OpenInvoicesLink; any other ID gets a link built for
                ' that profile.
                If ProfileID = 0 Then
                    returnValue = returnValue.Replace("[[OPENINVOICESLINK]]", MessageQueueRow.ALT_OpenInvoicesLink)
                Else
                    Dim txtToReplace As String = "[[OPENINVOICESLINK]]"
                    Dim txtReplaceWith As String = GetOpenInvoicesLink(ProfileID, MessageQueueRow, LicenseKey, IsHTML)
                    returnValue = returnValue.Replace(txtToReplace, txtReplaceWith)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[UNSUBSCRIBELINK]]") Then
                ' Always built from the profile ID with no fallback, so a ProfileID of 0 still
                ' yields a link.
                returnValue = returnValue.Replace("[[UNSUBSCRIBELINK]]", GetUnsubscribeLink(ProfileID, LicenseKey, IsHTML))
            End If

            If returnValue.ToUpper.Trim.Contains("[[PORTALLOGINLINK]]") Then
                ' A profile with a user name gets its user name and password written out as plain
                ' text; one without gets ALT_PortalLoginLink.
                If ProfileRow.UserName.Trim = "" Then
                    returnValue = returnValue.Replace("[[PORTALLOGINLINK]]", MessageQueueRow.ALT_PortalLoginLink)
                Else
                    returnValue = returnValue.Replace("[[PORTALLOGINLINK]]", "Username:  " + ProfileRow.UserName + "  Password:  " + ProfileRow.Password)
                End If
            End If

            If returnValue.ToUpper.Trim.Contains("[[TODAYSHORTDATE]]") Then
                ' The three date tokens use the server's local clock and current culture, so their
                ' wording follows the machine's regional settings.
                returnValue = returnValue.Replace("[[TODAYSHORTDATE]]", Date.Now.ToShortDateString)
            End If

            If returnValue.ToUpper.Trim.Contains("[[TODAYLONGDATE]]") Then
                returnValue = returnValue.Replace("[[TODAYLONGDATE]]", Date.Now.ToLongDateString)
            End If

            If returnValue.ToUpper.Trim.Contains("[[TODAYDAYNAME]]") Then
                returnValue = returnValue.Replace("[[TODAYDAYNAME]]", Format(Date.Now, "dddd"))
            End If

            If returnValue.ToUpper.Trim.Contains("[[BUSINESSCONNECTREQUESTLINK]]") Then
                Dim txtToReplace As String = "[[BUSINESSCONNECTREQUESTLINK]]"
                Dim txtReplaceWith As String = GetBusinessConnectRequestsLink(ProfileID, LicenseKey, IsHTML)
                returnValue = returnValue.Replace(txtToReplace, txtReplaceWith)
            End If

            If returnValue.ToUpper.Trim.Contains("[[PROFILEUPDATELINK]]") Then
                Dim txtToReplace As String = "[[PROFILEUPDATELINK]]"
                Dim txtReplaceWith As String = GetProfileUpdateLink(ProfileID, LicenseKey, IsHTML)
                returnValue = returnValue.Replace(txtToReplace, txtReplaceWith)
            End If

            ' Expects [[SURVEYLINK_SURVEYID=...~]]. InStr is 1-based and case-sensitive here, so
            ' the marker must be upper case. Only the first occurrence is parsed, though Replace
            ' then swaps every identical copy.
            If returnValue.ToUpper.Trim.Contains("[[SURVEYLINK_SURVEYID=") Then

                Dim surveyEnd As Integer
                Dim surveyLength As Integer
                Dim surveyStart As Integer
                Dim surveyQuery As String
                Dim surveyLink As String
                Dim TxtToReplace As String
                ' Trace for "[[SURVEYLINK_SURVEYID=7~]]": "_SURVEYID=" is found at 13, so
                ' surveyStart is 14, the S. "~]]" is 11 characters into the rest, giving surveyEnd
                ' 24 and length 10. surveyQuery is therefore "SURVEYID=7" and becomes the survey
                ' page's query string.
                surveyStart = InStr(returnValue, "_SURVEYID=") + 1
                surveyEnd = surveyStart + InStr(Mid(returnValue, surveyStart), "~]]") - 1
                surveyLength = surveyEnd - surveyStart
                ' A zero or negative length means no "~]]" followed, and the token is left in the
                ' text.
                If surveyLength > 0 Then
                    surveyQuery = Mid(returnValue, surveyStart, surveyLength)
                    TxtToReplace = "[[SURVEYLINK_" + surveyQuery + "~]]"
                    surveyLink = GetSurveyLink(ProfileID, LicenseKey, IsHTML, surveyQuery)
                    returnValue = returnValue.Replace(TxtToReplace, surveyLink)
                End If

            End If

            ' Parsed like the survey token, expecting
            ' [[REFERRALREPORTLINK_STARTDATE=<start>_ENDDATE=<end>~]] in upper case, with the
            ' start value before the end value.
            If returnValue.ToUpper.Trim.Contains("[[REFERRALREPORTLINK_") Then
                Dim endDateEnd As Integer
                Dim endDateLength As Integer
                Dim startDateStart As Integer
                Dim endDateStart As Integer
                Dim startDateLength As Integer
                Dim Startdate As String
                Dim Enddate As String
                Dim TxtToReplace As String
                Dim TxtReplaceWith As String
                ' The offsets 11 and 9 are the lengths of "_STARTDATE=" and "_ENDDATE=". For
                ' "[[REFERRALREPORTLINK_STARTDATE=A_ENDDATE=B~]]", the first marker is at 21, so
                ' startDateStart is 32, and "_ENDDATE=" at 33 gives a start value of "A".
                ' endDateStart is then 42 and "~]]" is 2 characters on, so endDateEnd is 43 and
                ' the end value is "B".
                startDateStart = InStr(returnValue, "_STARTDATE=") + 11
                startDateLength = InStr(returnValue, "_ENDDATE=") - startDateStart
                endDateStart = InStr(returnValue, "_ENDDATE=") + 9
                endDateEnd = endDateStart + InStr(Mid(returnValue, endDateStart), "~]]") - 1
                endDateLength = endDateEnd - endDateStart
                ' Both lengths must be positive, so a missing marker or empty value leaves the
                ' token in place; the values go into the link unencoded.
                If startDateLength > 0 And endDateLength > 0 Then
                    Startdate = Mid(returnValue, startDateStart, startDateLength)
                    Enddate = Mid(returnValue, endDateStart, endDateLength)
                    TxtToReplace = "[[REFERRALREPORTLINK_STARTDATE=" + Startdate + "_ENDDATE=" + Enddate + "~]]"
                    TxtReplaceWith = GetReferralReportLink(ProfileID, LicenseKey, IsHTML, Startdate, Enddate)
                    returnValue = returnValue.Replace(TxtToReplace, TxtReplaceWith)
                End If

            End If

            If returnValue.ToUpper.Trim.Contains("[[AFFILIATIONUPDATELINK]]") Then
                returnValue = returnValue.Replace("[[AFFILIATIONUPDATELINK]]", GetAffiliationUpdateLink(ProfileID, LicenseKey, IsHTML))
            End If

            If returnValue.ToUpper.Trim.Contains("[[ENCRYPTEDPROFILEID]]") Then
                ' Uses the same WC_Encryption call and key argument as the link builders use for
                ' their ProfileID query values.
                Dim wcEncryption As New WC_Comm.WC_Encryption
                returnValue = returnValue.Replace("[[ENCRYPTEDPROFILEID]]", wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileID.ToString))
            End If

        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        ' After a failure, the tokens replaced so far are kept and that partial text is returned.
        Return returnValue
    End Function
    ''' <summary>
    ''' Builds the bill-pay address carrying the encrypted license key and profile ID; the message
    ''' row is accepted but not read. With IsHTML, the carets in "href=^...^" become double quotes,
    ''' giving an anchor labelled Open Invoices. Otherwise the bare address is returned, and on
    ''' error the result is an empty string.
    ''' </summary>
    Public Function GetOpenInvoicesLink(ByVal ProfileID As Integer, ByVal MessageQueueDataRow As WC_Comm.dsMessageQueue.COM_MessageQueueRow, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        Dim ReturnValue As String = ""

        Try
            Dim wcEncryption As New WC_Comm.WC_Encryption
            Dim ProfileString As String = ProfileID.ToString
            Dim EncryptedProfileString As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileString)
            Dim EncryptedLicenseKey As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", LicenseKey)

            Dim URL As String = "https://payments.example/WC_eCommerce/OnlineBillPay/OnlineBillPay.aspx?LK=" + EncryptedLicenseKey + "&ProfileID=" + EncryptedProfileString

            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">Open Invoices</a>"
            Else
                ReturnValue = URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Gets the customer's web root from the login web service by license key and appends the
    ''' unsubscribe page with the encrypted profile ID. Plain text is prefixed with "Unsubscribe:
    ''' ". Any failure, including an unreachable service, returns an empty string.
    ''' </summary>
    Public Function GetUnsubscribeLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        Dim ReturnValue As String = ""

        Try
            'Get the webroot for this client
            Dim wcEncryption As New WC_Comm.WC_Encryption

            Dim clientWebService As New WC_Comm.com.syvatix.ws.EVRATORLogin
            ' Each call makes its own web service round trip; nothing here caches the web root.
            Dim webroot As String = clientWebService.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim ProfileString As String = ProfileID.ToString
            Dim EncryptedProfileString As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileString)
            Dim EncryptedLicenseKey As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", LicenseKey)

            Dim URL As String = webroot + "/CALLANIX/External/WCPages/WCMail/Unsubscribe.aspx?ProfileID=" + EncryptedProfileString

            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">Unsubscribe</a>"
            Else
                ReturnValue = "Unsubscribe:  " + URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Links to the request list page with the profile ID in clear text, unlike the other links,
    ''' and labels an HTML anchor with the customer's module name. That name is looked up once per
    ''' component instance and kept in mstr_BusinessConnectModuleName.
    ''' </summary>
    Public Function GetBusinessConnectRequestsLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        Dim ReturnValue As String = ""

        Try
            'Get the webroot for this client
            Dim clientWebService As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim clientWebService2 As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim webroot As String = clientWebService2.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim ProfileString As String = ProfileID.ToString
            Dim URL As String = webroot + "/CALLANIX/External/WCPages/WCBusinessConnect/BusinessConnectRequestList.aspx?ProfileID=" + ProfileString + "&ContactInfo=BC"


            If mstr_BusinessConnectModuleName Is Nothing Then
                ' The default is stored before the lookup, so if the query fails or WebSettings
                ' has no row, the default stays cached and the lookup is not tried again.
                mstr_BusinessConnectModuleName = "Business Connect"

                'It is the first time looking for the business connect module name in this session, so look up the correct name....
                Me.conClientDB.ConnectionString = clientWebService2.GetConnectionString(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
                ' SqlCommand1 runs on conClientDB, so pointing that connection at the database the
                ' web service returns is enough. This also changes the target for every other
                ' command sharing conClientDB.
                SqlCommand1.CommandText = "Select top 1 BC_ModuleName From WebSettings"
                Me.conClientDB.Open()
                Dim reader1 As SqlClient.SqlDataReader
                reader1 = SqlCommand1.ExecuteReader()
                ' Top 1 gives at most one row; a NULL BC_ModuleName makes GetString throw, which
                ' leaves the default name in place.
                While reader1.Read()
                    mstr_BusinessConnectModuleName = reader1.GetString(0).Trim
                End While

                reader1.Close()
                If Me.conClientDB.State = ConnectionState.Open Then Me.conClientDB.Close()
            End If
            Dim IT As String = "Business Connect"
            If Not mstr_BusinessConnectModuleName Is Nothing Then
                IT = mstr_BusinessConnectModuleName
            End If

            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">" + IT + "</a>"
            Else
                ' Plain text returns the bare address without the module name.
                ReturnValue = URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Same pattern as the unsubscribe link, pointing at the portal profile-update page; plain text
    ''' is prefixed with "Update Your Profile:  ".
    ''' </summary>
    Public Function GetProfileUpdateLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean) As String
        Dim ReturnValue As String = ""

        Try
            'Get the webroot for this client
            Dim wcEncryption As New WC_Comm.WC_Encryption

            Dim clientWebService As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim webroot As String = clientWebService.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim ProfileString As String = ProfileID.ToString
            Dim EncryptedProfileString As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileString)
            Dim EncryptedLicenseKey As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", LicenseKey)

            Dim URL As String = webroot + "/CALLANIX/External/WCPages/WCPortal/PortalUpdateProfile.aspx?ProfileID=" + EncryptedProfileString


            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">Update Your Profile</a>"
            Else
                ReturnValue = "Update Your Profile:  " + URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' QueryStringIDVar is inserted verbatim as the first query-string pair, before the encrypted
    ''' profile ID. GetStandardDynamicText passes the "SURVEYID=..." text cut from the token.
    ''' </summary>
    Public Function GetSurveyLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean, ByVal QueryStringIDVar As String) As String
        Dim ReturnValue As String = ""

        Try
            'Get the webroot for this client
            Dim wcEncryption As New WC_Comm.WC_Encryption

            Dim clientWebService As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim webroot As String = clientWebService.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim ProfileString As String = ProfileID.ToString
            Dim EncryptedProfileString As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileString)
            Dim EncryptedLicenseKey As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", LicenseKey)

            Dim URL As String = webroot + "/CALLANIX/External/WCPages/WCSurveys/Survey.aspx?" + QueryStringIDVar + "&ProfileID=" + EncryptedProfileString


            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">Survey</a>"
            Else
                ReturnValue = "Survey:  " + URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' StartDate and EndDate arrive as raw text from the token and are appended unencoded after the
    ''' encrypted profile ID. HTML output is an anchor labelled Referral Report.
    ''' </summary>
    Public Function GetReferralReportLink(ByVal ProfileID As Integer, ByVal LicenseKey As String, ByVal IsHTML As Boolean, ByVal StartDate As String, ByVal EndDate As String) As String
        Dim ReturnValue As String = ""

        Try


            'Get the webroot for this client
            Dim clientWebService As New WC_Comm.com.syvatix.ws.EVRATORLogin
            Dim webroot As String = clientWebService.GetWebRoot(LicenseKey, "REQUEST_KEY_PLACEHOLDER")
            Dim m_StartDate As String = StartDate
            Dim m_EndDate As String = EndDate

            Dim wcEncryption As New WC_Comm.WC_Encryption
            Dim ProfileString As String = ProfileID.ToString
            Dim EncryptedProfileString As String = wcEncryption.Encrypt("REQUEST_KEY_PLACEHOLDER", ProfileString)

            Dim URL As String = webroot + "/CALLANIX/EXTERNAL/WCPAGES/WCDIRECTORY/DIRECTORYREPORTPAGE.ASPX?ProfileID=" + EncryptedProfileString + "&StartDate=" + m_StartDate + "&EndDate=" + m_EndDate


            If IsHTML Then
                ReturnValue = "<a " + Replace("href=^" + URL + "^", "^", """") + ">Referral Report</a>"
            Else
                ReturnValue = "Referral Report:  " + URL
            End If
        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        End Try

        Return ReturnValue
    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Returns the ID of the main contact related to CurrentProfileID, or 0 when there is none or
    ''' the query fails. It uses the same join as the MainContactProfileID column in
    ''' LoadDynamicProfileDataSetIfNeeded, but for one profile and with its own connection string.
    ''' </summary>
    Private Function GetMainContactProfileID(ByVal CurrentProfileID As Integer, ByVal ConnectionString As String) As Integer
        Dim returnValue As Integer = 0

        Try
            Me.conClientDB.ConnectionString = ConnectionString
            Me.SqlCommand1.CommandText = "Select Top 1 Profile.ProfileID From ProfileRelations Inner Join Profile on ProfileRelations.RelProfileID = Profile.ProfileID Left Outer Join RelationType on ProfileRelations.InvRelationType = RelationType.relationType Where ProfileRelations.ProfileID = " + CurrentProfileID.ToString + " and MainContact = 1"
            Me.SqlCommand1.Connection = Me.conClientDB
            Me.conClientDB.Open()
            Dim Reader As SqlDataReader
            Reader = Me.SqlCommand1.ExecuteReader

            While Reader.Read
                ' Top 1 yields at most one row; when none is read, returnValue stays 0.
                returnValue = CInt(Reader.Item(0))
            End While
            Reader.Close()
            Me.conClientDB.Close()

        Catch ex As Exception
            Dim m_EventLog As New WC_EventLog(Me.ServiceName)
            m_EventLog.WriteToEventLog(ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)
        Finally
            If Me.conClientDB.State = ConnectionState.Open Then Me.conClientDB.Close()
        End Try

        Return returnValue
    End Function

#End Region

End Class
