' Downloads constituent district and elected-official data from a remote SOAP service into local
' SQL Server tables, and builds lookup lists from those tables. The constructor loads the client
' ID, user name and password from IG_Settings and checks whether CivicProfileReps has data. Every
' request afterwards reuses those credentials. UpdateCapwizData pages people, then their
' officials, then optionally each person's actions and messages into typed DataTables. It
' bulk-copies each set inside its own transaction and truncates the tables first on a full
' refresh. UpdateProfileDistrictData looks up a single address and upserts that profile's rows
' through IG_CapWiz_Profiles and IG_CapWiz_ProfileReps, and both sync paths append failures to a
' shared error text instead of throwing.
Imports System.Data.SqlClient

Public Class IG_CapWiz
#Region "Declarations"

    ''' <summary>
    ''' The constructor fills this identifier and the two credential fields below from IG_Settings.
    ''' They are copied into every request sent by the sync and address-lookup methods.
    ''' </summary>
    Private mstr_CapWizClientID As String = ""
    Private mstr_CapWizUsername As String = ""
    Private mstr_CapWizPassword As String = ""
    Private mstr_SOAPEndPointURL As String = "https://ssl.capwiz.com/xcapi/"
    Private mstr_SOAPActionBaseURL As String = "https://ssl.capwiz.com/XC/SOAP/Services#"
    ''' <summary>
    ''' Running log of sync failures built by AddCapWizSyncDownError. UpdateCapwizData empties it at
    ''' the start, while UpdateProfileDistrictData only appends to it.
    ''' </summary>
    Private mstr_CapWizSyncDownErrors As String = ""
    ''' <summary>
    ''' The constructor sets this when CivicProfileReps holds rows. It decides which field list and
    ''' which source table the two selector methods use.
    ''' </summary>
    Private mbol_UseCivicData = False

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Reads settings and then probes for civic data. A failure while reading settings is rethrown,
    ''' so construction fails instead of continuing with no credentials loaded.
    ''' </summary>
    Public Sub New()
        Try
            ' Fixing the thread culture makes the later CDate parsing of service dates and
            ' Date.Now.ToString use US month/day order whatever the server locale is. It changes
            ' the calling thread, not just this object.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

            Dim cls_Settings As IG_Settings
            cls_Settings = New IG_Settings
            cls_Settings.GetSettingsData()
            mstr_CapWizClientID = cls_Settings.GetSettingsValue("CapWiz_ClientID").ToString
            mstr_CapWizUsername = cls_Settings.GetSettingsValue("CapWiz_Username").ToString
            mstr_CapWizPassword = cls_Settings.GetSettingsValue("CapWiz_Password").ToString
            cls_Settings = Nothing

            ' The probe has its own Try, so a missing table or an unreachable database leaves
            ' civic mode off instead of failing construction.
            Try
                Dim cls_Data As IG_Data
                cls_Data = New IG_Data("")
                ' A count of 0, or any error in this query, keeps mbol_UseCivicData False. A count
                ' of 12, for example, turns it on.
                If CInt(cls_Data.ExecuteScalarCommand("Select count(*) from CivicProfileReps", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then mbol_UseCivicData = True
            Catch ex As Exception
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Properties"

    Public Property CapWizClientID() As String
        Get
            Return mstr_CapWizClientID
        End Get

        Set(value As String)
            mstr_CapWizClientID = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as a String, so callers pass and receive text such as "True" or "False" rather than
    ''' a Boolean.
    ''' </summary>
    Public Property UseCivicData() As String
        Get
            Return CStr(mbol_UseCivicData)
        End Get

        Set(value As String)
            mbol_UseCivicData = value
        End Set
    End Property

    ''' <summary>
    ''' Reads a flag from the application-wide instance rather than from this object's settings, so
    ''' it does not depend on the credentials the constructor loaded.
    ''' </summary>
    Public Function ClientUsesCapWiz() As Boolean
        Return BelreNo.WC_ApplicationManager.ApplicationInstance.CapWiz
    End Function

    ''' <summary>
    ''' Empty after a sync with no failures. Otherwise each failure is a block separated by blank
    ''' lines, in the format AddCapWizSyncDownError produces.
    ''' </summary>
    Public Property CapWizSyncDownErrors() As String
        Get
            Return mstr_CapWizSyncDownErrors
        End Get

        Set(value As String)
            mstr_CapWizSyncDownErrors = value
        End Set
    End Property

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' A ProfileID of 0 or less means the failure is not tied to one profile, so only the message
    ''' is written. For example, logging a "Timeout" error for profile 42 appends two line breaks,
    ''' then "ProfileID:  42", a line break, and "Timeout".
    ''' </summary>
    Private Sub AddCapWizSyncDownError(ByVal ex As Exception, ByVal ProfileID As Integer)
        If ProfileID > 0 Then
            mstr_CapWizSyncDownErrors = mstr_CapWizSyncDownErrors + vbCrLf + vbCrLf + "ProfileID:  " + ProfileID.ToString + vbCrLf + ex.Message
        Else
            mstr_CapWizSyncDownErrors = mstr_CapWizSyncDownErrors + vbCrLf + vbCrLf + ex.Message
        End If
    End Sub

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Runs the download in three phases: profiles, their officials, then optionally actions and
    ''' messages. Each phase is written in its own transaction, so a later phase failing does not
    ''' undo one already committed. GetLatestChangesOnly False resets the service's sync window and
    ''' truncates each target table before loading; True appends only what the service returns.
    ''' Nothing is thrown to the caller, who reads CapWizSyncDownErrors afterwards.
    ''' </summary>
    Public Sub UpdateCapwizData(GetLatestChangesOnly As Boolean, IncludeActionsAndMessages As Boolean)
        Try
            ' Cleared first so the errors reported afterwards belong to this run only.
            mstr_CapWizSyncDownErrors = ""

            Dim CapWiz_Profiles As dsCapWiz_Profiles.CapWiz_ProfilesDataTable
            Dim CapWiz_ProfileReps As dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable
            Dim CapWiz_Actions As dsCapWiz_Actions.CapWiz_ActionsDataTable
            Dim CapWiz_Messages As dsCapWiz_Messages.CapWiz_MessagesDataTable
            Dim CapWiz_ProfileActions As dsCapWizProfileActions.CapWiz_ProfileActionsDataTable
            Dim CapWiz_ProfileMessages As dsCapWizProfileMessages.CapWiz_ProfileMessagesDataTable

            ' These typed tables collect every row in memory before any database write, so each
            ' phase holds its whole result set until its bulk copy.
            CapWiz_Profiles = New dsCapWiz_Profiles.CapWiz_ProfilesDataTable
            CapWiz_ProfileReps = New dsCapWiz_ProfileReps.CapWiz_ProfileRepsDataTable
            CapWiz_Actions = New dsCapWiz_Actions.CapWiz_ActionsDataTable
            CapWiz_Messages = New dsCapWiz_Messages.CapWiz_MessagesDataTable
            CapWiz_ProfileActions = New dsCapWizProfileActions.CapWiz_ProfileActionsDataTable
            CapWiz_ProfileMessages = New dsCapWizProfileMessages.CapWiz_ProfileMessagesDataTable

            ' One proxy instance serves every service call in the run, including the sync-window
            ' reset.
            Dim CapWiz As New ws_CapWiz_2.capwizxc
            CapWiz.Timeout = -1

            Dim Response_Person As New ws_CapWiz_2.get_latest_peopleResponse
            Dim Request_Person As New ws_CapWiz_2.get_latest_people
            Dim Skipped_Profiles As New ArrayList
            Dim iResponseCount As Integer
#Region "CapWiz Profiles"
            ' The reset has to happen before the first get_latest_people call, because the page
            ' loop below depends on the service's sync window to decide what it returns.
            If GetLatestChangesOnly = False Then
                'Reset CapWiz Sync Time Window to zero so that all records are returned.
                Call ResetCapWizSyncTimeStamp(CapWiz)
            End If

            Request_Person.authuser = mstr_CapWizUsername
            Request_Person.authpass = mstr_CapWizPassword
            Request_Person.client_id = mstr_CapWizClientID
            ' The same request object is sent for every page. It carries no offset, so the service
            ' alone decides which batch comes next.
            Request_Person.throttle = "True"

            Response_Person = CapWiz.get_latest_people(Request_Person)
            iResponseCount = 0
            ' An empty first batch skips the loop and leaves CapWiz_Profiles empty. On a full
            ' refresh the truncate below still runs, so the table ends up empty.
            iResponseCount = Response_Person.people.Length
            ' Keeps requesting until a call returns zero people, so the loop ends only when the
            ' service hands back an empty batch.
            Do Until iResponseCount = 0

                For Each Person As ws_CapWiz_2.person In Response_Person.people
#Region "CapWiz Profile Demographic Info"
                    Try
                        ' Only people whose external_id is a number are kept, because that number
                        ' becomes the local ProfileID. A blank or non-numeric id such as "A17" is
                        ' set aside without logging an error.
                        If Person.external_id <> "" And IsNumeric(Person.external_id) Then
                            Dim ProfileID As Integer = CInt(Person.external_id)
                            Dim objRow As dsCapWiz_Profiles.CapWiz_ProfilesRow
                            objRow = CapWiz_Profiles.NewCapWiz_ProfilesRow
                            ' The CInt and CDate conversions here can throw on malformed values.
                            ' The Catch then logs the error with no ProfileID, that person's row
                            ' is never added, and the rest of the batch continues.
                            objRow.capwiz_id = CInt(Person.capwiz_id)
                            objRow.federal_district = Person.federal_district
                            objRow.last_update = CDate(Person.last_update)
                            objRow.ProfileID = ProfileID
                            objRow.state_district_upper = Person.state_district_upper
                            objRow.state_district_lower = Person.state_district_lower
                            objRow.subscription_status = Person.subscription_status
                            CapWiz_Profiles.AddCapWiz_ProfilesRow(objRow)
                        Else
                            Skipped_Profiles.Add(Person)
                        End If

                    Catch ex As Exception
                        Call AddCapWizSyncDownError(ex, 0)
                    End Try
#End Region
                Next

                ' Fetches the next batch; its length drives the Do Until test.
                Response_Person = CapWiz.get_latest_people(Request_Person)
                iResponseCount = Response_Person.people.Length
            Loop

            ' A single IG_Data instance and its connection serve all three write phases, and the
            ' connection is opened and closed around each transaction.
            Dim objData As New IG_Data("")

            objData.Connection.Open()
            ' The truncate and the bulk copy share one transaction. If the copy fails and the
            ' transaction is rolled back, the truncate is undone too and the previous rows remain.
            Dim trx As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                If GetLatestChangesOnly = False Then
                    'Delete old CapWiz data
                    Dim strSQL As String = ""
                    strSQL = "Truncate Table CapWiz_Profiles"
                    Call objData.ExecuteDeleteCommand(strSQL, objData.Connection, trx)
                End If

                'Bulk Copy CapWiz Data
                Dim sbc As New SqlBulkCopy(objData.Connection, SqlBulkCopyOptions.Default, trx)
                ' The bulk copy joins trx. With no ColumnMappings set, DataTable columns map to
                ' the destination by position, so the typed table's column order must match
                ' CapWiz_Profiles; the timeout is 360 seconds.
                sbc.BulkCopyTimeout = 360
                sbc.DestinationTableName = "CapWiz_Profiles"
                sbc.WriteToServer(CapWiz_Profiles)
                sbc.Close()

                trx.Commit()
            Catch ex As Exception
                ' Unlike the later phases, a failure here goes to
                ' IG_SQLTransaction.RollBackTransaction rather than to the error log. The
                ' connection is closed in Finally either way.
                Call IG_SQLTransaction.RollBackTransaction(trx, ex)
            Finally
                objData.Connection.Close()
            End Try

#End Region

#Region "CapWiz Reps"
            ' The second phase reuses the credentials and the throttle flag and fetches the
            ' officials for the people the service reports.
            Dim Response_Officials As New ws_CapWiz_2.get_officials_for_latest_peopleResponse
            Dim Request_Officials As New ws_CapWiz_2.get_officials_for_latest_people
            Request_Officials.authuser = mstr_CapWizUsername
            Request_Officials.authpass = mstr_CapWizPassword
            Request_Officials.client_id = mstr_CapWizClientID
            Request_Officials.throttle = "True"
            iResponseCount = 0
            Response_Officials = CapWiz.get_officials_for_latest_people(Request_Officials)
            ' Uses the same stop rule as the profiles loop: identical requests repeat until a
            ' batch comes back empty.
            iResponseCount = Response_Officials.people_with_officials.Length
            Do Until iResponseCount = 0
                For Each Person As ws_CapWiz_2.person_plus_officials In Response_Officials.people_with_officials
#Region "CapWiz Profile Rep Info"
                    Try
                        ' Null entries in the batch are skipped silently. People without a numeric
                        ' external_id are set aside, as in the profiles phase.
                        If Not Person Is Nothing Then
                            If Person.external_id <> "" And IsNumeric(Person.external_id) Then
                                ' If this conversion fails, the Catch logs it and no official rows
                                ' are added for the person. A failure partway through the slots
                                ' below keeps the rows already added for that person.
                                Dim capwiz_id As Integer = CInt(Person.capwiz_id)
                                Dim ProfileID As Integer = CInt(Person.external_id)
                                ' Each person yields up to five rows, one per filled slot, tagged
                                ' by RepType. For example, a person with both U.S. senators and a
                                ' U.S. House member but no state legislators gives three rows:
                                ' us_senator_1, us_senator_2 and us_house_rep_1.
                                If Not Person.state_house_rep_1 Is Nothing Then
                                    Dim objRow As dsCapWiz_ProfileReps.CapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow.RepType = "state_house_rep_1"
                                    objRow.capwiz_id = capwiz_id
                                    objRow.ProfileID = ProfileID
                                    objRow.district = Person.state_house_rep_1.district
                                    objRow.first_name = Person.state_house_rep_1.first_name
                                    objRow.full_description = Person.state_house_rep_1.full_description
                                    objRow.last_name = Person.state_house_rep_1.last_name
                                    objRow.office = Person.state_house_rep_1.office
                                    objRow.party = Person.state_house_rep_1.party
                                    objRow.seat_id = Person.state_house_rep_1.seat_id
                                    objRow.title = Person.state_house_rep_1.title
                                    objRow.url = Person.state_house_rep_1.url
                                    CapWiz_ProfileReps.AddCapWiz_ProfileRepsRow(objRow)
                                End If

                                If Not Person.state_senate_rep_1 Is Nothing Then
                                    Dim objRow As dsCapWiz_ProfileReps.CapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow.RepType = "state_senate_rep_1"
                                    objRow.capwiz_id = capwiz_id
                                    objRow.ProfileID = ProfileID
                                    objRow.district = Person.state_senate_rep_1.district
                                    objRow.first_name = Person.state_senate_rep_1.first_name
                                    objRow.full_description = Person.state_senate_rep_1.full_description
                                    objRow.last_name = Person.state_senate_rep_1.last_name
                                    objRow.office = Person.state_senate_rep_1.office
                                    objRow.party = Person.state_senate_rep_1.party
                                    objRow.seat_id = Person.state_senate_rep_1.seat_id
                                    objRow.title = Person.state_senate_rep_1.title
                                    objRow.url = Person.state_senate_rep_1.url
                                    CapWiz_ProfileReps.AddCapWiz_ProfileRepsRow(objRow)
                                End If

                                If Not Person.us_house_rep_1 Is Nothing Then
                                    Dim objRow As dsCapWiz_ProfileReps.CapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow.RepType = "us_house_rep_1"
                                    objRow.capwiz_id = capwiz_id
                                    objRow.ProfileID = ProfileID
                                    objRow.district = Person.us_house_rep_1.district
                                    objRow.first_name = Person.us_house_rep_1.first_name
                                    objRow.full_description = Person.us_house_rep_1.full_description
                                    objRow.last_name = Person.us_house_rep_1.last_name
                                    objRow.office = Person.us_house_rep_1.office
                                    objRow.party = Person.us_house_rep_1.party
                                    objRow.seat_id = Person.us_house_rep_1.seat_id
                                    objRow.title = Person.us_house_rep_1.title
                                    objRow.url = Person.us_house_rep_1.url
                                    CapWiz_ProfileReps.AddCapWiz_ProfileRepsRow(objRow)
                                End If

                                If Not Person.us_senator_1 Is Nothing Then
                                    Dim objRow As dsCapWiz_ProfileReps.CapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow.RepType = "us_senator_1"
                                    objRow.capwiz_id = capwiz_id
                                    objRow.ProfileID = ProfileID
                                    objRow.district = Person.us_senator_1.district
                                    objRow.first_name = Person.us_senator_1.first_name
                                    objRow.full_description = Person.us_senator_1.full_description
                                    objRow.last_name = Person.us_senator_1.last_name
                                    objRow.office = Person.us_senator_1.office
                                    objRow.party = Person.us_senator_1.party
                                    objRow.seat_id = Person.us_senator_1.seat_id
                                    objRow.title = Person.us_senator_1.title
                                    objRow.url = Person.us_senator_1.url
                                    CapWiz_ProfileReps.AddCapWiz_ProfileRepsRow(objRow)
                                End If

                                If Not Person.us_senator_2 Is Nothing Then
                                    Dim objRow As dsCapWiz_ProfileReps.CapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow = CapWiz_ProfileReps.NewCapWiz_ProfileRepsRow
                                    objRow.RepType = "us_senator_2"
                                    objRow.capwiz_id = capwiz_id
                                    objRow.ProfileID = ProfileID
                                    objRow.district = Person.us_senator_2.district
                                    objRow.first_name = Person.us_senator_2.first_name
                                    objRow.full_description = Person.us_senator_2.full_description
                                    objRow.last_name = Person.us_senator_2.last_name
                                    objRow.office = Person.us_senator_2.office
                                    objRow.party = Person.us_senator_2.party
                                    objRow.seat_id = Person.us_senator_2.seat_id
                                    objRow.title = Person.us_senator_2.title
                                    objRow.url = Person.us_senator_2.url
                                    CapWiz_ProfileReps.AddCapWiz_ProfileRepsRow(objRow)
                                End If
                            Else
                                Skipped_Profiles.Add(Person)
                            End If
                        End If
                    Catch ex As Exception
                        Call AddCapWizSyncDownError(ex, 0)
                    End Try
#End Region
                Next
                Response_Officials = CapWiz.get_officials_for_latest_people(Request_Officials)
                iResponseCount = Response_Officials.people_with_officials.Length
            Loop

            objData.Connection.Open()
            ' Follows the same truncate-then-copy pattern as the profiles write. A failure here is
            ' appended to the error log, and Finally still closes the connection.
            Dim trx2 As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                If GetLatestChangesOnly = False Then
                    'Delete old CapWiz data
                    Dim strSQL2 As String = ""
                    strSQL2 = "Truncate Table CapWiz_ProfileReps"
                    Call objData.ExecuteDeleteCommand(strSQL2, objData.Connection, trx2)
                End If

                'Bulk Copy CapWiz Data
                Dim sbc2 As New SqlBulkCopy(objData.Connection, SqlBulkCopyOptions.Default, trx2)
                sbc2.BulkCopyTimeout = 360
                sbc2.DestinationTableName = "CapWiz_ProfileReps"
                ' Columns are matched by position, as in the profiles copy, so the typed reps
                ' table must line up with the database table.
                sbc2.WriteToServer(CapWiz_ProfileReps)
                sbc2.Close()

                trx2.Commit()
            Catch ex As Exception
                Call AddCapWizSyncDownError(ex, 0)
            Finally
                objData.Connection.Close()
            End Try
#End Region

            ' This phase costs one service call per profile, which is why the caller can turn it
            ' off.
            If IncludeActionsAndMessages = True Then
                Dim Response_Activities As New ws_CapWiz_2.get_person_activityResponse
                Dim Request_Activities As New ws_CapWiz_2.get_person_activity
                Request_Activities.authuser = mstr_CapWizUsername
                Request_Activities.authpass = mstr_CapWizPassword
                Request_Activities.client_id = mstr_CapWizClientID
                ' Only profiles downloaded in this run are queried. On an incremental run that
                ' means only the changed people, so other profiles' actions and messages are not
                ' refreshed.
                For Each drCapWizProfile As dsCapWiz_Profiles.CapWiz_ProfilesRow In CapWiz_Profiles.Rows
                    Dim intProfileID As Integer = 0
#Region "CapWiz Profile Actions and Messages"
                    Try
                        If Not drCapWizProfile Is Nothing And IsNumeric(drCapWizProfile.ProfileID) Then
                            intProfileID = drCapWizProfile.ProfileID

                            ' The request object is reused and only id_value changes per profile.
                            ' It is set to the local ProfileID, so the service looks the person up
                            ' by external id.
                            Request_Activities.id_type = "external_id"
                            Request_Activities.id_value = intProfileID.ToString()
                            ' The nested Try blocks limit the damage: a bad single action or
                            ' message is logged and skipped, and a failed service call loses only
                            ' this profile's activity. Every logged entry carries the ProfileID.
                            Try
                                Response_Activities = CapWiz.get_person_activity(Request_Activities)
                                If Not Response_Activities Is Nothing Then
                                    If Not Response_Activities.actions_taken Is Nothing Then
                                        For Each drAction As ws_CapWiz_2.action In Response_Activities.actions_taken
                                            Try
                                                If Not drAction Is Nothing Then
                                                    Dim objRow As dsCapWizProfileActions.CapWiz_ProfileActionsRow
                                                    objRow = CapWiz_ProfileActions.NewCapWiz_ProfileActionsRow
                                                    ' A date or id that fails to convert throws here and
                                                    ' drops only this action row.
                                                    objRow.action_date = CDate(drAction.action_date)
                                                    objRow.actual_delivery_method = drAction.actual_delivery_method
                                                    objRow.alert = drAction.alert
                                                    objRow.alert_id = CInt(drAction.alert_id)
                                                    objRow.capwiz_id = CInt(drAction.capwiz_id)
                                                    objRow.delivery_status = drAction.delivery_status
                                                    objRow.intended_delivery_method = drAction.intended_delivery_method
                                                    objRow.message_id = CInt(drAction.message_id)
                                                    objRow.ProfileID = intProfileID
                                                    objRow.recipient_full = drAction.recipient_full
                                                    objRow.subject = drAction.subject
                                                    CapWiz_ProfileActions.AddCapWiz_ProfileActionsRow(objRow)
                                                End If
                                            Catch ex As Exception
                                                Call AddCapWizSyncDownError(ex, intProfileID)
                                            End Try

                                        Next
                                    End If
                                End If

                                If Not Response_Activities Is Nothing Then
                                    If Not Response_Activities.messages_sent Is Nothing Then
                                        For Each drMessage As ws_CapWiz_2.message In Response_Activities.messages_sent
                                            Try
                                                If Not drMessage Is Nothing Then
                                                    Dim objRow As dsCapWizProfileMessages.CapWiz_ProfileMessagesRow
                                                    objRow = CapWiz_ProfileMessages.NewCapWiz_ProfileMessagesRow
                                                    ' Message rows follow the same rule: a bad date or
                                                    ' id drops only that message.
                                                    objRow.date_sent = CDate(drMessage.date_sent)
                                                    objRow.delivery_status = drMessage.delivery_status
                                                    objRow.message_id = CInt(drMessage.message_id)
                                                    objRow.ProfileID = intProfileID
                                                    objRow.subject = drMessage.subject
                                                    CapWiz_ProfileMessages.AddCapWiz_ProfileMessagesRow(objRow)
                                                End If
                                            Catch ex As Exception
                                                Call AddCapWizSyncDownError(ex, intProfileID)
                                            End Try
                                        Next
                                    End If
                                End If
                            Catch ex As Exception
                                Call AddCapWizSyncDownError(ex, intProfileID)
                            End Try
                        End If
                    Catch ex As Exception
                        Call AddCapWizSyncDownError(ex, intProfileID)
                    End Try
#End Region
                Next

                objData.Connection.Open()
                ' Actions and messages are written together in one transaction, after the loop has
                ' collected activity for every profile.
                Dim trx3 As SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    If GetLatestChangesOnly = False Then
                        'Delete old CapWiz data
                        Dim strSQL2 As String = ""
                        ' Both truncates go as one command batch inside trx3 together with both
                        ' bulk copies. Only the Commit after both copies keeps any of the changes.
                        strSQL2 += "; Truncate Table CapWiz_ProfileActions"
                        strSQL2 += "; Truncate Table CapWiz_ProfileMessages"
                        Call objData.ExecuteDeleteCommand(strSQL2, objData.Connection, trx3)
                    End If

                    'Bulk Copy CapWiz Data
                    Dim sbc2 As New SqlBulkCopy(objData.Connection, SqlBulkCopyOptions.Default, trx3)
                    sbc2.BulkCopyTimeout = 360
                    ' A single SqlBulkCopy serves both tables by switching DestinationTableName
                    ' between writes. Both writes share trx3, so the commit is reached only if
                    ' both tables load.
                    sbc2.DestinationTableName = "CapWiz_ProfileActions"
                    sbc2.WriteToServer(CapWiz_ProfileActions)
                    sbc2.DestinationTableName = "CapWiz_ProfileMessages"
                    sbc2.WriteToServer(CapWiz_ProfileMessages)
                    sbc2.Close()

                    trx3.Commit()
                Catch ex As Exception
                    Call AddCapWizSyncDownError(ex, 0)
                Finally
                    objData.Connection.Close()
                End Try


            End If

            ' Releases the shared IG_Data instance after every phase has closed its connection.
            objData.Dispose()

        Catch ex As Exception
            ' Any failure that no inner handler catches ends the sync here, for example the reset
            ' call or a page request. Phases already committed stay committed.
            Call AddCapWizSyncDownError(ex, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sends only the credentials and ignores the response. An exception propagates to
    ''' UpdateCapwizData's outer handler and stops the sync before any data is fetched.
    ''' </summary>
    Private Sub ResetCapWizSyncTimeStamp(ByVal cwp As ws_CapWiz_2.capwizxc)
        Dim r_reset As New ws_CapWiz_2.reset_sync_windowResponse
        Dim rq_reset As New ws_CapWiz_2.reset_sync_window
        rq_reset.authuser = mstr_CapWizUsername
        rq_reset.authpass = mstr_CapWizPassword
        rq_reset.client_id = mstr_CapWizClientID
        r_reset = cwp.reset_sync_window(rq_reset)
    End Sub

    ''' <summary>
    ''' Builds the fields a user can filter profiles by, as Name (display text) and Value (column
    ''' name) pairs. The Value is the column name that GetCapWizProfileSelectorFieldValues expects.
    ''' </summary>
    Public Function GetCapWizProfileSelectorFields(ByVal IncludeBlankRow As Boolean) As DataTable
        Dim tbl_return As New DataTable
        Dim SelectorField As New DataColumn("Name", GetType(System.String))
        Dim SelectorFieldValue As New DataColumn("Value", GetType(System.String))
        tbl_return.Columns.Add(SelectorField)
        tbl_return.Columns.Add(SelectorFieldValue)
        Try
            ' The optional empty first row lets a dropdown start with no selection.
            If IncludeBlankRow = True Then
                Dim dr As DataRow
                dr = tbl_return.NewRow
                dr(0) = ""
                dr(1) = ""
                tbl_return.Rows.Add(dr)
            End If
            ' Civic mode offers seven fields, read from CivicProfileReps. Otherwise there are
            ' five, which refer to CapWiz_Profiles and CapWiz_Officials columns. For example,
            ' without civic data and with IncludeBlankRow True, the table has six rows.
            If mbol_UseCivicData = True Then
                Dim dr1 As DataRow
                Dim dr2 As DataRow
                Dim dr3 As DataRow
                Dim dr4 As DataRow
                Dim dr5 As DataRow
                Dim dr6 As DataRow
                Dim dr7 As DataRow
                Dim dr8 As DataRow
                dr1 = tbl_return.NewRow
                dr2 = tbl_return.NewRow
                dr3 = tbl_return.NewRow
                dr4 = tbl_return.NewRow
                dr5 = tbl_return.NewRow
                dr6 = tbl_return.NewRow
                dr7 = tbl_return.NewRow
                dr8 = tbl_return.NewRow
                dr1(0) = "Open Civic District Id"
                dr1(1) = "Ocid"
                dr2(0) = "District Description"
                dr2(1) = "OcidDescr"
                dr3(0) = "Rep Display Name"
                dr3(1) = "RepDisplayName"
                dr4(0) = "Rep First Name"
                dr4(1) = "RepFirstName"
                dr5(0) = "Rep Last Name"
                dr5(1) = "RepLastName"
                dr6(0) = "Rep Office"
                dr6(1) = "RepOffice"
                dr7(0) = "Rep Party"
                dr7(1) = "RepParty"
                tbl_return.Rows.Add(dr1)
                tbl_return.Rows.Add(dr2)
                tbl_return.Rows.Add(dr3)
                tbl_return.Rows.Add(dr4)
                tbl_return.Rows.Add(dr5)
                tbl_return.Rows.Add(dr6)
                tbl_return.Rows.Add(dr7)
            Else
                Dim dr1 As DataRow
                Dim dr2 As DataRow
                Dim dr3 As DataRow
                Dim dr4 As DataRow
                Dim dr5 As DataRow
                dr1 = tbl_return.NewRow
                dr2 = tbl_return.NewRow
                dr3 = tbl_return.NewRow
                dr4 = tbl_return.NewRow
                dr5 = tbl_return.NewRow
                dr1(0) = "Federal District"
                dr1(1) = "federal_district"
                dr2(0) = "State District Upper"
                dr2(1) = "state_district_upper"
                dr3(0) = "State District Lower"
                dr3(1) = "state_district_lower"
                ' Party and full description are official-level columns, so the values method
                ' reads them from CapWiz_Officials rather than CapWiz_Profiles.
                dr4(0) = "Rep's Party"
                dr4(1) = "party"
                dr5(0) = "Rep's Full Name"
                dr5(1) = "full_description"
                tbl_return.Rows.Add(dr1)
                tbl_return.Rows.Add(dr2)
                tbl_return.Rows.Add(dr3)
                tbl_return.Rows.Add(dr4)
                tbl_return.Rows.Add(dr5)
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return tbl_return
    End Function

    ''' <summary>
    ''' Returns the distinct, non-blank values of one column, sorted, as a single Value column that
    ''' can fill a second dropdown.
    ''' </summary>
    Public Function GetCapWizProfileSelectorFieldValues(ByVal FieldValue As String) As DataTable
        Dim tbl_return As New DataTable
        'This function returns CapWiz Profile Selector values that are passed in as a parameter

        Try
            Dim SelectorFieldValue As New DataColumn("Value", GetType(System.String))
            tbl_return.Columns.Add(SelectorFieldValue)

            ' The name is lower-cased, trimmed and wrapped in square brackets with any ] doubled,
            ' so it is used as a delimited column identifier. For example, " Party " becomes
            ' "[party]".
            Dim strField As String = "[" + FieldValue.ToLower.Trim.Replace("]", "]]") + "]"
            Dim strSQL As String = ""
            If mbol_UseCivicData = True Then
                strSQL = "Select Distinct " + strField + " as Value From CivicProfileReps where ltrim(rtrim(" + strField + ")) <> '' order By " + strField
            Else
                Select Case FieldValue.ToLower.Trim
                    ' Only these three profile-level columns are read from CapWiz_Profiles; any
                    ' other name goes to CapWiz_Officials. For example, "[party]" gives Select
                    ' Distinct [party] as Value From CapWiz_Officials, filtered to non-blank
                    ' values and ordered by [party].
                    Case Is = "federal_district", "state_district_upper", "state_district_lower"
                        strSQL = "Select Distinct " + strField + " as Value From CapWiz_Profiles where ltrim(rtrim(" + strField + ")) <> '' order By " + strField
                    Case Else
                        strSQL = "Select Distinct " + strField + " as Value From CapWiz_Officials where ltrim(rtrim(" + strField + ")) <> '' order By " + strField
                End Select
            End If

            If strSQL <> "" Then
                Dim objData As IG_Data = New IG_Data("")
                ' Aliasing the column as Value lets Fill put the results into the Value column
                ' created above. A column name the table lacks makes the query fail, and the
                ' exception is rethrown to the caller.
                objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(tbl_return)
                objData.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return tbl_return
    End Function

#Region "Profile Specific Functionality"

    ''' <summary>
    ''' Looks up the officials for one mailing address and upserts that profile's district and
    ''' representative rows. Address1, City, State and Zip must all be non-blank, or nothing
    ''' happens. Errors are appended to CapWizSyncDownErrors with the ProfileID instead of being
    ''' thrown, and the log is not cleared first.
    ''' </summary>
    Public Sub UpdateProfileDistrictData(ByVal ProfileID As Integer, ByVal Address1 As String, ByVal Address2 As String, _
                                         ByVal City As String, ByVal State As String, ByVal Zip As String)
        Dim cls_Data As IG_Data = New IG_Data("")
        Try
            If Address1.Trim <> "" And City.Trim <> "" And State.Trim <> "" And Zip.Trim <> "" Then
                ' This path uses the ws_CapWiz_3 proxy, a different generated client from the
                ' ws_CapWiz_2 one the bulk sync uses.
                Dim capwiz As ws_CapWiz_3.capwizxc
                capwiz = New ws_CapWiz_3.capwizxc
                Dim rq As ws_CapWiz_3.get_officials_by_address
                rq = New ws_CapWiz_3.get_officials_by_address
                rq.authpass = mstr_CapWizPassword
                rq.authuser = mstr_CapWizUsername
                rq.client_id = mstr_CapWizClientID
                rq.city = City
                rq.state = State
                ' Address2 is optional. "12 Main St" with an empty Address2 gives "12 Main St "
                ' and Trim removes the trailing space.
                rq.street = (Address1 & " " & Address2).Trim
                rq.zip = Zip
                Dim rs As ws_CapWiz_3.get_officials_by_addressResponse
                rs = capwiz.get_officials_by_address(rq)

                ' The profile is written before the reps. If the profile update throws, the reps
                ' are not written and the error is logged above.
                If Not rs Is Nothing Then
                    Update_CapWiz_Profiles(ProfileID, rs)
                    Update_CapWiz_ProfileReps(ProfileID, rs)
                End If
            End If
        Catch ex As Exception
            Call AddCapWizSyncDownError(ex, ProfileID)
        End Try
    End Sub

    ''' <summary>
    ''' Derives district codes from the seat_id values in the response and upserts one profile row.
    ''' Entries whose office is U.S. Senate are skipped. For the rest, the third character of
    ''' seat_id picks the slot: a digit means the federal district, H means the state lower
    ''' district, and any other character means the state upper district.
    ''' </summary>
    Private Sub Update_CapWiz_Profiles(ByVal ProfileID As Integer, ByVal Officials As ws_CapWiz_3.get_officials_by_addressResponse)
        Try
            Dim objCapWizProfile As IG_CapWiz_Profiles = New IG_CapWiz_Profiles

            Dim Federal_Upper_Senate_Office As String = ""
            Dim State_Senate_Office As String = ""
            Dim State_House_Office As String = ""

            For Each objOfficial As ws_CapWiz_3.official In Officials.officials
                Dim Office As String = objOfficial.seat_id
                Dim seat_id_prefix As String = Left(Office, 2)
                Dim seat_id_suffix As String = ""
                Dim Is_state_level As Boolean = False
                If objOfficial.office.ToLower.Trim <> "u.s. senate" Then
                    ' For example, "NY12" has "1" third, so it becomes federal_district. "NYH05"
                    ' has "H" third, so it becomes state_district_lower. A seat_id shorter than
                    ' three characters gives an empty Mid, which is not numeric and not H, so it
                    ' lands in the upper-district slot. When several officials map to one slot,
                    ' the last one in the response wins.
                    If Not IsNumeric(Mid(Office, 3, 1)) Then
                        Is_state_level = True
                        seat_id_suffix = Mid(Office, 3, 1)
                        If seat_id_suffix.ToUpper.Trim = "H" Then
                            State_House_Office = Office
                        Else
                            State_Senate_Office = Office
                        End If
                    Else
                        Federal_Upper_Senate_Office = Office
                    End If
                End If
            Next

            ' The address lookup gives no service id or subscription status here, so capwiz_id is
            ' 0 and subscription_status is empty. last_update is the current time as text in the
            ' thread culture.
            objCapWizProfile.capwiz_id = 0
            objCapWizProfile.federal_district = Federal_Upper_Senate_Office
            objCapWizProfile.last_update = Date.Now.ToString
            objCapWizProfile.ProfileID = ProfileID
            objCapWizProfile.state_district_lower = State_House_Office
            objCapWizProfile.state_district_upper = State_Senate_Office
            objCapWizProfile.subscription_status = ""
            objCapWizProfile.InsertOrUpdate_CapWiz_Profiles()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes one rep row per official in the response. district is left blank, capwiz_id is 0, and
    ''' full_name fills full_description. Any exception is rethrown to UpdateProfileDistrictData,
    ''' and rows already written stay written.
    ''' </summary>
    Private Sub Update_CapWiz_ProfileReps(ByVal ProfileID As Integer, ByVal Officials As ws_CapWiz_3.get_officials_by_addressResponse)
        Try
            For Each objOfficial As ws_CapWiz_3.official In Officials.officials
                Dim objCapWizProfileRep As IG_CapWiz_ProfileReps = New IG_CapWiz_ProfileReps

                objCapWizProfileRep.capwiz_id = 0
                objCapWizProfileRep.ProfileID = ProfileID
                objCapWizProfileRep.district = ""
                ' RepType values from GetRepType have no _1 or _2 suffix, unlike the values the
                ' bulk sync stores. So both U.S. senators get the same RepType here.
                objCapWizProfileRep.RepType = Me.GetRepType(objOfficial)
                objCapWizProfileRep.first_name = objOfficial.first_name
                objCapWizProfileRep.full_description = objOfficial.full_name
                objCapWizProfileRep.last_name = objOfficial.last_name
                objCapWizProfileRep.office = objOfficial.office
                objCapWizProfileRep.party = objOfficial.party
                objCapWizProfileRep.seat_id = objOfficial.seat_id
                objCapWizProfileRep.title = objOfficial.title
                objCapWizProfileRep.url = objOfficial.url
                objCapWizProfileRep.InsertOrUpdate_CapWiz_ProfileReps()
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Maps the official's office text, trimmed and compared case-insensitively, to a RepType; "
    ''' U.S. Senate" gives "us_senator". Any other office text returns an empty string, and a
    ''' Nothing office makes ToLower throw, which is rethrown.
    ''' </summary>
    Private Function GetRepType(ByVal Official As ws_CapWiz_3.official) As String
        Dim RepType As String = ""
        Try
            Select Case Official.office.ToLower.Trim
                Case Is = "u.s. house"
                    RepType = "us_house_rep"
                Case Is = "u.s. senate"
                    RepType = "us_senator"
                Case Is = "state house"
                    RepType = "state_house_rep"
                Case Is = "state senate"
                    RepType = "state_senate_rep"
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return RepType
    End Function

#End Region

#End Region

End Class
