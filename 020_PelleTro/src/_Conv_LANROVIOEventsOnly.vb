' Copies event data from an OLE DB source into the SQL Server destination. Sub-events become
' event-list rows, their priced components become event-price rows, and billing groups tied to
' events become sign-ups with one attendee row per participating contact. RunConversion runs a
' fixed sequence: it loads a contact-key-to-profile map from the destination, writes events and
' then prices, writes sign-ups and attendees, and finally deletes destination rows whose parent
' rows are missing. One OleDbDataAdapter serves every source query, with its CommandText replaced
' before each fill. Two hashtables carry keys from one step to the next, so callers must call
' SetStatusMessage and InitializeConversion before RunConversion.
Imports System.ComponentModel
Imports BraraLin
Imports System.Data.OleDb
Imports System.Data.SqlClient


Public Class _Conv_LANROVIOEventsOnly
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Fixed item number written to every event-price row; it is not taken from source data.
    ''' </summary>
    Private mint_MiscRevItemNum As Integer = 3265
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Maps the trimmed uc1 text of destination individual profiles (orgind = 0) to their
    ''' profileid. Fill_MHST_IND fills it, and attendee building reads it to turn a source contact
    ''' key into a profile.
    ''' </summary>
    Private mhst_IND As New Hashtable
    Private mobj_SourceTable_Events As New DataTable
    Private mobj_SourceTable_EventPrice As New DataTable
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    ''' <summary>
    ''' Maps each kept evc_pk, as trimmed text, to the EventPriceID assigned in AddEventPrice.
    ''' AddEventSignUpHistory reads it to attach each sign-up to its price row, so prices must be
    ''' built first.
    ''' </summary>
    Private mhst_EventPrice As New Hashtable
    Private mint_EventSignUpID As Integer = 1

    Private mobj_Message As StatusMessage
    Private mbol_FirstEventSignUpsInsert As Boolean = True

    Property SourceConnectionString() As String
        Set(ByVal Value As String)
            Me.mstr_SourceConnectionString = Value
        End Set
        Get
            Return Me.mstr_SourceConnectionString
        End Get
    End Property

    Public Property DestinationConnectionString() As String
        Set(ByVal Value As String)
            Me.mstr_DestinationConnectionString = Value
        End Set
        Get
            Return Me.mstr_DestinationConnectionString
        End Get
    End Property


    ''' <summary>
    ''' Builds the source adapter and the destination gateway from the two connection strings, so
    ''' both properties must be set before this call, and this call must come before RunConversion.
    ''' No connection is opened here, because OleDbDataAdapter.Fill opens and closes a closed
    ''' connection itself. CommandTimeout is in seconds.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Every step writes progress through this object without a null check, so it must be set
    ''' before RunConversion.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)

        mobj_Message = StatusMessage

    End Sub


    ''' <summary>
    ''' Step order matters: Fill_MHST_IND must run before AddEventSignUpHistory, which looks up
    ''' attendee profiles, and AddSubEvents fills the price map that the sign-ups read.
    ''' CleanEventHistory runs last so it sees every inserted row. Any failure is rethrown as a
    ''' plain Exception whose message is the innermost exception's full ToString text, including its
    ''' stack trace.
    ''' </summary>
    Public Sub RunConversion()

        Try

            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & System.Diagnostics.Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            Fill_MHST_IND()

            AddSubEvents()

            AddEventSignUpHistory()

            CleanEventHistory()

            mobj_Message.AddMessage("Conversion Completed:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one event-list row per source sub-event, passes the whole table to the gateway in a
    ''' single call, then builds the prices.
    ''' </summary>
    Private Sub AddSubEvents()
        Dim dr_EventList As dsEventList.EventListRow

        Try

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmevtsub where evs_begin >= ctod('1/1/1900')"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)

            For Each dr_Event As DataRow In mobj_SourceTable_Events.Rows

                mobj_Message.AddMessage("evs_pk " & dr_Event.Item("evs_pk").ToString & " " & mobj_ConversionGateway.IFNull(dr_Event.Item("evs_name"), "").ToString.Trim, StatusMessage.MessageType.Message)

                dr_EventList = mobj_DestTable_EventList.NewRow
                ' Keeping evs_pk as EventId lets price and sign-up rows, which carry evc_evsfk,
                ' refer to the same event.
                dr_EventList.EventId = CInt(dr_Event.Item("evs_pk"))

                ' A begin value that fails IsValidDate leaves EventTime and EventDate unassigned.
                ' A valid value is split into a short time string and a date-only value: 3/5/2004
                ' 2:30 PM gives EventTime "2:30 PM" (format depends on culture) and EventDate
                ' 3/5/2004 at midnight.
                If mobj_ConversionGateway.IsValidDate(dr_Event.Item("evs_begin")) Then
                    dr_EventList.EventTime = CDate(dr_Event.Item("evs_begin")).ToShortTimeString
                    dr_EventList.EventDate = CDate(dr_Event.Item("evs_begin")).Date
                End If

                If mobj_ConversionGateway.IsValidDate(dr_Event.Item("evs_end")) Then
                    dr_EventList.EndTime = CDate(dr_Event.Item("evs_end")).ToShortTimeString
                    dr_EventList.EventEndDate = CDate(dr_Event.Item("evs_end")).Date
                End If

                dr_EventList.EventName = mobj_ConversionGateway.IFNull(dr_Event.Item("evs_name"), "").ToString.Trim
                dr_EventList.Descr = mobj_ConversionGateway.IFNull(dr_Event.Item("evs_inetco"), "").ToString.Trim
                dr_EventList.DateCreated = DateTime.Now
                dr_EventList.DateChanged = DateTime.Now
                dr_EventList.Phone = ""
                dr_EventList.RelatedWebsite = ""
                dr_EventList.OrgEvent = 0
                dr_EventList.IsPublic = True
                dr_EventList.MembersOnly = False
                dr_EventList.Internal = False
                dr_EventList.ProfileID = 0
                dr_EventList.MaxAttendees = dr_Event.Item("evs_maxatt")
                ' An event is closed when its end is already past, so an end of yesterday gives
                ' Closed = True and an end next month gives False. An end that fails IsValidDate
                ' also counts as closed. Registration is disabled exactly when the event is
                ' closed.
                If mobj_ConversionGateway.IsValidDate(dr_Event.Item("evs_end")) Then
                    dr_EventList.Closed = IIf(CDate(dr_Event.Item("evs_end").ToString.Trim) < DateTime.Now, True, False)
                Else
                    dr_EventList.Closed = True
                End If

                dr_EventList.DisableRegistration = dr_EventList.Closed
                dr_EventList.SendQuestionsToEmail = ""
                dr_EventList.SpecialRegistrationURL = ""
                dr_EventList.ProjectID = 0

                mobj_DestTable_EventList.Rows.Add(dr_EventList)
            Next

            ' The prices are built only after this call, once every event row has been handed
            ' over.
            mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)

            AddEventPrice()

        Catch ex As Exception
            MsgBox(ex.Message)
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Builds one price row per distinct evc_pk, numbers EventPriceID from 1 in evc_pk order, and
    ''' records each ID in mhst_EventPrice.
    ''' </summary>
    Private Sub AddEventPrice()
        Dim dr_EventPrice As dsEventPrice.EventPriceRow
        Dim int_count As Integer = 1

        ' The inner join with mmitm can return several rows for one component. The ORDER BY keeps
        ' those rows together, and the hashtable check below keeps only the first row met for each
        ' evc_pk.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select evc_evsfk, evc_name, itm_rate, evc_pk, evc_capacity, evc_attendees from mmevtcom inner join mmitm on evc_pk = mmitm.itm_parfk where evc_evsfk > 0 order by evc_pk"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventPrice)

        For Each dr_SourceRow As DataRow In mobj_SourceTable_EventPrice.Rows

            ' Example: rows with evc_pk 12, 12 and 15 give price IDs 1 and 2. The second 12 is
            ' skipped, and its itm_rate is not used.
            If Not mhst_EventPrice.Contains(dr_SourceRow.Item("evc_pk").ToString.Trim) Then
                dr_EventPrice = mobj_DestTable_EventPrice.NewRow
                dr_EventPrice.EventID = dr_SourceRow.Item("evc_evsfk")
                dr_EventPrice.EventPriceID = int_count
                dr_EventPrice.ItemNum = mint_MiscRevItemNum
                dr_EventPrice.Descr = mobj_ConversionGateway.IFNull(dr_SourceRow.Item("evc_name"), "").ToString.Trim
                ' The source component key is kept as text in Teasermessage.
                dr_EventPrice.Teasermessage = dr_SourceRow.Item("evc_pk").ToString.Trim
                dr_EventPrice.UnitPrice = CDbl(mobj_ConversionGateway.IFNull(dr_SourceRow.Item("itm_rate"), 0))
                dr_EventPrice.IsPublic = True
                ' Any component whose name contains SPONSOR, in any letter case, is flagged as a
                ' sponsorship.
                dr_EventPrice.IsSponsorShip = IIf(dr_EventPrice.Descr.ToUpper.Contains("SPONSOR"), True, False)
                dr_EventPrice.AttendeesForItem = mobj_ConversionGateway.IFNull(dr_SourceRow.Item("evc_attendees"), 1)
                dr_EventPrice.MaxItemsAvail = mobj_ConversionGateway.IFNull(dr_SourceRow.Item("evc_capacity"), 0)
                dr_EventPrice.DateChanged = DateTime.Now
                dr_EventPrice.DateCreated = DateTime.Now

                mhst_EventPrice.Add(dr_SourceRow.Item("evc_pk").ToString.Trim, dr_EventPrice.EventPriceID)

                mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)

                int_count += 1
            End If

        Next

        ' The gateway is called only when at least one price row was built.
        If mobj_DestTable_EventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If

    End Sub


    ''' <summary>
    ''' Creates one sign-up per row of the distinct billing query and numbers EventSignUpID from 1.
    ''' For each sign-up it queries the participants and adds one attendee row each, numbering
    ''' AttendeeID from 1 across all sign-ups.
    ''' </summary>
    Private Sub AddEventSignUpHistory()
        Dim dr_EventSignUps As dsEventSignUps.EventSignUpsRow
        Dim tbl_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim tbl_EventAttendees As New dsEventAttendees.EventAttendeesDataTable

        Dim dr_AttendeeRecord As dsEventAttendees.EventAttendeesRow
        Dim int_EventSignUpIDCounter As Integer = 1
        Dim int_AttendeeIDCounter As Integer = 1
        Dim dt_Temp As New DataTable


        ' Only billing groups with both an organization link and an event link are read. The
        ' conditions big_parfk2 = evc_evsfk and itm_parfk = evc_pk tie each billed item to a
        ' component of the same event. The left join keeps groups with no billing contact; their
        ' name fields are passed to IFNull with an empty-string fallback.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct evc_evsfk, evc_pk, itm_pk, itm_rate, big_orgfk, big_pk, big_billconfk, big_date, org_name, con_firstname, con_lastname from mmbilgrp inner join mmbilhed on big_pk = bih_bigfk inner join mmbillin on bih_pk = bil_bihfk inner join mmitm on bil_itmfk = itm_pk inner join mmevtcom on big_parfk2 = evc_evsfk and itm_parfk = evc_pk inner join mmorg on big_orgfk = org_pk left outer join mmcon on big_billconfk = con_pk where big_orgfk > 0 and big_parfk2 > 0 order by big_orgfk"
        mobj_SourceDataAdapter.Fill(dt_Temp)

        For Each dr_EventSignUpSourceRecord As DataRow In dt_Temp.Rows

            dr_EventSignUps = tbl_EventSignUps.NewEventSignUpsRow

            dr_EventSignUps.EventSignUpID = int_EventSignUpIDCounter
            dr_EventSignUps.EventID = dr_EventSignUpSourceRecord.Item("evc_evsfk")
            ' ProfileID takes the source organization key unchanged. CleanEventHistory later
            ' removes sign-ups whose profileid has no profile row.
            dr_EventSignUps.ProfileID = dr_EventSignUpSourceRecord.Item("big_orgfk")
            dr_EventSignUps.OrgProfileID = dr_EventSignUps.ProfileID
            dr_EventSignUps.FName = mobj_ConversionGateway.IFNull(dr_EventSignUpSourceRecord.Item("con_firstname"), "").ToString.Trim
            dr_EventSignUps.LName = mobj_ConversionGateway.IFNull(dr_EventSignUpSourceRecord.Item("con_lastname"), "").ToString.Trim
            dr_EventSignUps.OrgName = dr_EventSignUpSourceRecord.Item("org_name").ToString.Trim
            ' Looks up the price ID built in AddEventPrice. A key missing from the hashtable
            ' returns Nothing, which CInt turns into 0.
            dr_EventSignUps.EventPriceID = CInt(mhst_EventPrice.Item(dr_EventSignUpSourceRecord.Item("evc_pk").ToString.Trim))
            dr_EventSignUps.Quantity = 1D
            dr_EventSignUps.Amount = mobj_ConversionGateway.IFNull(dr_EventSignUpSourceRecord.Item("itm_rate"), 0)
            dr_EventSignUps.Comments = ""
            dr_EventSignUps.SignUpDate = CDate(dr_EventSignUpSourceRecord.Item("big_date"))
            dr_EventSignUps.DateCreated = Date.Now
            dr_EventSignUps.DateChanged = Date.Now
            tbl_EventSignUps.Rows.Add(dr_EventSignUps)

            Dim dt_Attendee As New DataTable
            dt_Attendee.Clear()
            ' OLE DB uses positional ? markers, so the two parameters must be added in this order:
            ' the billing group key first, then the component key.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select bir_confk, con_firstname, con_lastname" &
                                                               " from mmbilpar inner join mmbillin on bir_bilfk = bil_pk inner join mmitm on bil_itmfk = itm_pk inner join mmevtcom on itm_parfk = evc_pk left outer join mmcon on bir_confk = con_pk" &
                                                               " where bir_bigfk = ? and itm_parfk = ?"
            ' Parameters are cleared before and after this fill because the adapter's command is
            ' shared, and later queries without markers must not carry these values.
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("bir_bigfk", dr_EventSignUpSourceRecord.Item("big_pk"))
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("itm_parfk", dr_EventSignUpSourceRecord.Item("evc_pk"))
            mobj_SourceDataAdapter.Fill(dt_Attendee)
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            For Each dr_Attendee As DataRow In dt_Attendee.Rows

                dr_AttendeeRecord = tbl_EventAttendees.NewEventAttendeesRow

                dr_AttendeeRecord.AttendeeID = int_AttendeeIDCounter
                dr_AttendeeRecord.EventSignUpID = dr_EventSignUps.EventSignUpID
                ' The participant's contact key is turned into a destination profile through
                ' mhst_IND, and the raw key is also stored in Custom5.
                dr_AttendeeRecord.ProfileID = mhst_IND.Item(dr_Attendee("bir_confk").ToString.Trim)
                dr_AttendeeRecord.EventID = dr_EventSignUps.EventID
                dr_AttendeeRecord.Attended = True
                dr_AttendeeRecord.FName = mobj_ConversionGateway.IFNull(dr_Attendee.Item("con_firstname"), "").ToString.Trim
                dr_AttendeeRecord.LName = mobj_ConversionGateway.IFNull(dr_Attendee.Item("con_lastname"), "").ToString.Trim
                dr_AttendeeRecord.OrgName = dr_EventSignUps.OrgName
                dr_AttendeeRecord.Custom5 = dr_Attendee("bir_confk").ToString.Trim
                dr_AttendeeRecord.DateChanged = Date.Now
                dr_AttendeeRecord.DateCreated = Date.Now
                dr_AttendeeRecord.ChangedBy = "wc conversion from LANROVIO"

                tbl_EventAttendees.Rows.Add(dr_AttendeeRecord)

                int_AttendeeIDCounter += 1

            Next

            int_EventSignUpIDCounter += 1

        Next

        'x-reference eventsignups to the eventlist table and profile table
        mobj_ConversionGateway.PopulateEventSignUpsTable(tbl_EventSignUps, True, True, Nothing)

        'X-reference event attendees to profile table
        mobj_ConversionGateway.PopulateEventAttendeesTable(tbl_EventAttendees, True, True, Nothing)

    End Sub


    ''' <summary>
    ''' Runs four deletes as one batch on the destination. Order matters: sign-ups without a profile
    ''' are removed first, so the second statement also removes the attendees of those sign-ups.
    ''' Prices and sign-ups without an event are removed after that.
    ''' </summary>
    Private Sub CleanEventHistory()

        Try

            Dim connection As New SqlClient.SqlConnection(mstr_DestinationConnectionString)

            connection.Open()

            Dim command1 As New SqlClient.SqlCommand

            command1.Connection = connection
            command1.CommandText = "delete from eventsignups where profileid not in(select profileid from profile)" & _
                                                      " delete from eventattendees where eventsignupid not in(select eventsignupid from eventsignups)" & _
                                                      " delete from eventprice where eventid not in(select eventid from eventlist)" & _
                                                      " delete from eventsignups where eventid not in(select eventid from eventlist)"
            command1.ExecuteNonQuery()


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub


    ''' <summary>
    ''' Loads uc1 to profileid for individual profiles. Hashtable.Add throws ArgumentException if
    ''' two rows share the same trimmed uc1, and that aborts RunConversion.
    ''' </summary>
    Sub Fill_MHST_IND()

        Dim Connection As New SqlClient.SqlConnection(mstr_DestinationConnectionString)

        Connection.Open()

        Dim SqlDataAdapter1 As New SqlClient.SqlDataAdapter

        SqlDataAdapter1.SelectCommand = New SqlClient.SqlCommand
        SqlDataAdapter1.SelectCommand.Connection = Connection

        Dim dt_Temp As New DataTable

        SqlDataAdapter1.SelectCommand.CommandText = "select uc1, profileid from profile where orgind = 0"
        SqlDataAdapter1.Fill(dt_Temp)

        For Each dr_SourceRecord As DataRow In dt_Temp.Rows

            mhst_IND.Add(dr_SourceRecord.Item("uc1").ToString.Trim, dr_SourceRecord.Item("profileid"))

        Next


    End Sub


End Class
