' Keeps one event record as ready-to-insert SQL text and writes, deletes, copies and announces
' events in the EventList table and the tables tied to it. Each string setter wraps its value in
' single quotes and doubles any quote inside it, so InsertEvent can join the stored fields
' straight into an INSERT statement, while integer fields go in through ToString. DeleteEvent uses
' the component's own SqlConnection1/SqlCommand1 pair; InsertEvent, SetEventVariables,
' SendEventSignUpNotification and CopyEvent each work through an IG_Data object instead. CopyEvent
' reads a stored row into a fresh IG_Event, calls InsertEvent on it and then copies the price rows
' to the new ID. The last two methods share mary_EventIDs and
' mint_EventIDToSetAsCurrentRecordInDataSet, so callers queue IDs with the _Add method first and
' then call the Show method to load them into a frmEventsMain window.
Imports BelreNo

''' <summary>
''' Inherits Component so a designer container can own an instance and dispose it along with the
''' container.
''' </summary>
Public Class IG_Event
    Inherits ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Bound to SqlConnection1 in InitializeComponent; in this class only DeleteEvent sets its
    ''' CommandText and runs it.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Gets its connection string from WC_ApplicationManager.ApplicationInstance when the component
    ''' is built; DeleteEvent opens and closes it around each statement.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' String fields start as two single quotes, the quoted literal for empty text, so a field the
    ''' caller never sets still fills its slot in the VALUES list of InsertEvent.
    ''' </summary>
    Private mstr_EventType As String = "''"
    Private mstr_Descr As String = "''"
    ''' <summary>
    ''' Not part of the INSERT column list: InsertEvent fills it from the value that
    ''' ExecuteInsertCommand returns, and DeleteEvent refuses to run while it is still 0.
    ''' </summary>
    Private mint_EventID As Integer
    Private mstr_PhoneNumber As String = "''"
    Private mstr_Email As String = "''"
    Private mstr_Location As String = "''"
    Private mstr_EventName As String = "''"
    ''' <summary>
    ''' The creation and change stamps get their values when the object is built, formatted with
    ''' whatever culture the thread has at that moment. Field initializers run before
    ''' InitializeComponent switches the thread to en-US, so the very first instance on a thread can
    ''' format differently from later ones.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_StartDate As String = "''"
    Private mstr_EndDate As String = "''"
    Private mstr_EventTime As String = "''"
    ''' <summary>
    ''' Integer fields default to 0 and are written as bare numbers, with no quotes, by InsertEvent.
    ''' </summary>
    Private mint_MaxAttendees As Integer = 0
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    ''' <summary>
    ''' Flag fields are plain integers. CopyEvent always stores 1 or 0 in them, but the setters
    ''' accept any integer.
    ''' </summary>
    Private mint_OrgEvent As Integer = 0
    Private mint_IsPublic As Integer = 0
    Private mint_MembersOnly As Integer = 0
    Private mint_Internal As Integer = 0
    Private mint_Closed As Integer = 0
    Private mstr_EndTime As String = "''"
    Private mint_ProfileID As Integer = 0
    Private mint_AssignedTo As Integer = 0
    Private mint_DisableRegistration As Integer = 0
    Private mstr_SendQuestionsToEmail As String = "''"
    Private mstr_SpecialRegistrationURL As String = "''"
    Private mint_FreeEvent As Integer = 0
    Private mint_AcceptMasterCard As Integer = 0
    Private mint_AcceptAmex As Integer = 0
    Private mint_AcceptVisa As Integer = 0
    Private mint_AcceptDiscover As Integer = 0
    Private mint_AcceptBillSignUp As Integer = 0
    Private mint_AcceptPayAtDoor As Integer = 0
    Private mstr_RelatedWebsite As String = "''"
    Private mstr_MapLink As String = "''"
    Private mstr_WeatherLink As String = "''"
    Private mstr_ConfirmationMessage As String = "''"
    Private mint_EntityID As Integer = 0
    ''' <summary>
    ''' After a successful insert, a value of 3 triggers WC_EventManager.UpdateEventToVersion3 for
    ''' the new event.
    ''' </summary>
    Private mint_Version As Integer = 0
    ''' <summary>
    ''' Event IDs queued by AddMultipleEventsToEventMainForm_Add and by the Show method itself.
    ''' Nothing in this class clears the list, so it keeps growing for as long as the instance
    ''' lives.
    ''' </summary>
    Private mary_EventIDs As ArrayList = New ArrayList
    ''' <summary>
    ''' 0 means no row should be made current; any other value is matched against the EventID column
    ''' when the events form is loaded.
    ''' </summary>
    Private mint_EventIDToSetAsCurrentRecordInDataSet As Integer = 0

    ''' <summary>
    ''' Adding the instance to the container means the container disposes it when the container
    ''' itself is disposed.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Builds the SQL objects and sets the thread culture through InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed parts are released only on an explicit Dispose, not on a finalizer pass; the
        ' base Component cleanup runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim myAppSettings As Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString


    End Sub

    ''' <summary>
    ''' Getters return the stored, quoted form, not the value that was set. For example, setting
    ''' EventType to O'Brien makes the getter return 'O''Brien', quotes included. Reading a property
    ''' and setting it again would therefore quote it a second time.
    ''' </summary>
    Public Property EventType() As String
        Get
            Return mstr_EventType
        End Get
        Set(ByVal Value As String)
            mstr_EventType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EventDescription() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Plain integer with no quoting. InsertEvent overwrites it with the new row's ID.
    ''' </summary>
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
        End Set
    End Property
    ''' <summary>
    ''' Written into the INSERT as a bare number; the setter does no range check, so negative values
    ''' pass through unchanged.
    ''' </summary>
    Public Property MaxAttendees() As Integer
        Get
            Return mint_MaxAttendees
        End Get
        Set(ByVal Value As Integer)
            mint_MaxAttendees = Value
        End Set
    End Property
    ''' <summary>
    ''' Dates and times are kept as text, so whatever format the caller supplies ends up inside the
    ''' quotes unchanged. CopyEvent passes the reader's ToString output here.
    ''' </summary>
    Public Property EventStartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal Value As String)
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EventEndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property StartTime() As String
        Get
            Return mstr_EventTime
        End Get
        Set(ByVal Value As String)
            mstr_EventTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Must hold a name before insert. InsertEvent checks this field by trimming it and returns a
    ''' message string instead of throwing when the result is empty.
    ''' </summary>
    Public Property EventName() As String
        Get
            Return mstr_EventName
        End Get
        Set(ByVal Value As String)
            mstr_EventName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Location() As String
        Get
            Return mstr_Location
        End Get
        Set(ByVal Value As String)
            mstr_Location = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PhoneNumber() As String
        Get
            Return mstr_PhoneNumber
        End Get
        Set(ByVal Value As String)
            mstr_PhoneNumber = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' A value set here replaces the timestamp that was taken when the object was built. CopyEvent
    ''' sets both stamps from one shared string, so the two always match on a copy.
    ''' </summary>
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Flag properties store whatever integer they receive. InsertEvent writes each one with
    ''' ToString, so, for example, 2 reaches the OrgEvent column as 2.
    ''' </summary>
    Public Property OrgEvent() As Integer
        Get
            Return mint_OrgEvent
        End Get
        Set(ByVal Value As Integer)
            mint_OrgEvent = Value
        End Set
    End Property
    Public Property IsPublic() As Integer
        Get
            Return mint_IsPublic
        End Get
        Set(ByVal Value As Integer)
            mint_IsPublic = Value
        End Set
    End Property

    Public Property MembersOnly() As Integer
        Get
            Return mint_MembersOnly
        End Get
        Set(ByVal Value As Integer)
            mint_MembersOnly = Value
        End Set
    End Property
    Public Property Internal() As Integer
        Get
            Return mint_Internal
        End Get
        Set(ByVal Value As Integer)
            mint_Internal = Value
        End Set
    End Property
    Public Property Closed() As Integer
        Get
            Return mint_Closed
        End Get
        Set(ByVal Value As Integer)
            mint_Closed = Value
        End Set
    End Property
    Public Property EndTime() As String
        Get
            Return mstr_EndTime
        End Get
        Set(ByVal Value As String)
            mstr_EndTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedTo = Value
        End Set
    End Property
    ''' <summary>
    ''' Backs mint_DisableRegistration, which InsertEvent writes into the DisableRegistration
    ''' column.
    ''' </summary>
    Public Property DisableRegistartion() As Integer
        Get
            Return mint_DisableRegistration
        End Get
        Set(ByVal Value As Integer)
            mint_DisableRegistration = Value
        End Set
    End Property
    ''' <summary>
    ''' SendEventSignUpNotification does not read this field; it reads the column again from
    ''' EventList through SetEventVariables.
    ''' </summary>
    Public Property SendQuestionsToEmail() As String
        Get
            Return mstr_SendQuestionsToEmail
        End Get
        Set(ByVal Value As String)
            mstr_SendQuestionsToEmail = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SpecialRegistrationURL() As String
        Get
            Return mstr_SpecialRegistrationURL
        End Get
        Set(ByVal Value As String)
            mstr_SpecialRegistrationURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property FreeEvent() As Integer
        Get
            Return mint_FreeEvent
        End Get
        Set(ByVal Value As Integer)
            mint_FreeEvent = Value
        End Set
    End Property
    ''' <summary>
    ''' The payment flags are read back by CopyEvent through CBool and stored as 1 or 0.
    ''' </summary>
    Public Property AcceptAmex() As Integer
        Get
            Return mint_AcceptAmex
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptAmex = Value
        End Set
    End Property
    Public Property AcceptMastercard() As Integer
        Get
            Return mint_AcceptMasterCard
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptMasterCard = Value
        End Set
    End Property
    Public Property AcceptVisa() As Integer
        Get
            Return mint_AcceptVisa
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptVisa = Value
        End Set
    End Property
    Public Property AcceptDiscover() As Integer
        Get
            Return mint_AcceptDiscover
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptDiscover = Value
        End Set
    End Property
    Public Property AcceptBillSignUp() As Integer
        Get
            Return mint_AcceptBillSignUp
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptBillSignUp = Value
        End Set
    End Property
    Public Property AcceptPayAtDoor() As Integer
        Get
            Return mint_AcceptPayAtDoor
        End Get
        Set(ByVal Value As Integer)
            mint_AcceptPayAtDoor = Value
        End Set
    End Property
    Public Property RelatedWebsite() As String
        Get
            Return mstr_RelatedWebsite
        End Get
        Set(ByVal Value As String)
            mstr_RelatedWebsite = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MapLink() As String
        Get
            Return mstr_MapLink
        End Get
        Set(ByVal Value As String)
            mstr_MapLink = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property WeatherLink() As String
        Get
            Return mstr_WeatherLink
        End Get
        Set(ByVal Value As String)
            mstr_WeatherLink = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other string setters, this one calls String.Replace on the value itself. Passing
    ''' Nothing therefore raises a NullReferenceException here instead of storing an empty quoted
    ''' string.
    ''' </summary>
    Public Property ConfirmationMessage() As String
        Get
            Return mstr_ConfirmationMessage
        End Get
        Set(ByVal Value As String)
            mstr_ConfirmationMessage = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Written unquoted. CopyEvent carries the source row's EntityID over to the copy.
    ''' </summary>
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal Value As Integer)
            mint_EntityID = Value
        End Set
    End Property
    ''' <summary>
    ''' CopyEvent never sets this, so a copied event keeps 0 and skips the version-3 step in
    ''' InsertEvent.
    ''' </summary>
    Public Property Version() As Integer
        Get
            Return mint_Version
        End Get
        Set(ByVal Value As Integer)
            mint_Version = Value
        End Set
    End Property
    ''' <summary>
    ''' The INSERT is matched by position: the Nth entry in the column list receives the Nth value.
    ''' Any column added or moved must be changed in both lists at the same place. The function
    ''' returns "Event Saved" on success, returns a text message when the name check fails, and
    ''' rethrows any database error.
    ''' </summary>
    Public Function InsertEvent() As String

        ' A failed name check is reported through the return value and no exception is thrown, so
        ' callers must inspect the returned text.
        If Trim(mstr_EventName) = "" Then Return "Event Name may not be blank"

        Dim lstr_SQLString As String
        lstr_SQLString = "INSERT INTO EVENTLIST(EventType, EventDate, EventEndDate, EventTime, Descr, DateCreated, " & _
                        "DateChanged, Phone, Email, Location, EventName, MaxAttendees, Address1, Address2, City, " & _
                        "State, Zip, ZipExt, OrgEvent, IsPublic, MembersOnly, Internal, EndTime, ProfileID, Closed, " & _
                        "AssignedTo, DisableRegistration, SendQuestionsToEmail, SpecialRegistrationURL, FreeEvent, " & _
                        "AcceptAmex, AcceptMastercard, AcceptVisa, AcceptDiscover, AcceptBillSignUp, AcceptPayAtDoor, " & _
                        "RelatedWebsite, MapLink, WeatherLink, ConfirmationMessage, EntityID, Version" & _
                        ")" & _
                        "VALUES(" & mstr_EventType & ", " & _
                        mstr_StartDate & ", " & _
                        mstr_EndDate & ", " & _
                        mstr_EventTime & ", " & _
                        mstr_Descr & ", " & _
                        mstr_DateCreated & ", " & _
                        mstr_DateChanged & ", " & _
                        mstr_PhoneNumber & ", " & _
                        mstr_Email & ", " & _
                        mstr_Location & ", " & _
                        mstr_EventName & ", " & _
                        mint_MaxAttendees.ToString & ", " & _
                        mstr_Address1 & ", " & _
                        mstr_Address2 & ", " & _
                        mstr_City & ", " & _
                        mstr_State & ", " & _
                        mstr_Zip & ", " & _
                        mstr_ZipExt & ", " & _
                        mint_OrgEvent.ToString & ", " & _
                        mint_IsPublic.ToString & ", " & _
                        mint_MembersOnly.ToString & ", " & _
                        mint_Internal.ToString & ", " & _
                        mstr_EndTime & ", " & _
                        mint_ProfileID.ToString & ", " & _
                        mint_Closed.ToString & ", " & _
                        mint_AssignedTo.ToString & ", " & _
                        mint_DisableRegistration & ", " & _
                        mstr_SendQuestionsToEmail & ", " & _
                        mstr_SpecialRegistrationURL & ", " & _
                         mint_FreeEvent.ToString & ", " & _
                        mint_AcceptAmex.ToString & ", " & _
                        mint_AcceptMasterCard.ToString & ", " & _
                        mint_AcceptVisa.ToString & ", " & _
                        mint_AcceptDiscover.ToString & ", " & _
                        mint_AcceptBillSignUp.ToString & ", " & _
                        mint_AcceptPayAtDoor.ToString & ", " & _
                           mstr_RelatedWebsite & ", " & _
                        mstr_MapLink & ", " & _
                        mstr_WeatherLink & ", " & _
                        mstr_ConfirmationMessage & ", " & _
                        mint_EntityID.ToString & ", " & _
                        mint_Version.ToString & _
                        ")"

        ' A separate IG_Data object runs the statement; this is not the component's own
        ' SqlCommand1.
        Dim lobj_IG_Data As New IG_Data("")

        Try

            ' The return value of ExecuteInsertCommand becomes the EventID. CopyEvent and the
            ' version-3 step both depend on it.
            mint_EventID = lobj_IG_Data.ExecuteInsertCommand(lstr_SQLString, Nothing, Nothing)

            ' The data object is disposed before the version step, which uses its own
            ' WC_EventManager.
            lobj_IG_Data.Dispose()

            ' This step has to come after the insert because it needs the EventID that the insert
            ' just produced.
            If mint_Version = 3 Then
                Dim lobj_WC_EventManager As New WC_EventManager()
                lobj_WC_EventManager.UpdateEventToVersion3(mint_EventID)
            End If

            Return "Event Saved"

        Catch ex As Exception
            ' Every error is passed on to the caller; no partial-save message is returned.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Removes an event and its price, sponsor, sign-up and attendee rows, but only when the count
    ''' check finds no sign-up rows. It throws when EventID is 0 or when sign-ups exist, and returns
    ''' "Event Deleted" on success.
    ''' </summary>
    Public Function DeleteEvent() As String
        ' Receives the COUNT(*) result; ExecuteScalar returns an Object, which is converted to
        ' Integer on assignment.
        Dim TotalCount As Integer = 0

        ' 0 is the field's default, so this check stops a delete on an object whose EventID was
        ' never set or filled in by an insert.
        If mint_EventID = 0 Then Throw New Exception("EventID Property Must Be set")

        Try

            'MAKE SURE THE EVENT DOESN'T HAVE ANY CONTACTS BEFORE WE DELETE IT
            SqlCommand1.CommandText = "Select Count(*) from EventSignUps Where EventID = " & mint_EventID.ToString

            ' The connection is opened only for this one scalar query.
            SqlConnection1.Open()

            TotalCount = SqlCommand1.ExecuteScalar

            ' Closed before the check below, so throwing from that check does not leave the
            ' connection open.
            SqlConnection1.Close()

            If TotalCount > 0 Then Throw New Exception("You cannot delete an event that has event sign up records.")


            SqlCommand1.CommandText = "Select Count(*) from EventSignUps Where EventID = " & mint_EventID.ToString

            SqlConnection1.Open()

            TotalCount = SqlCommand1.ExecuteScalar

            SqlConnection1.Close()

            If TotalCount > 0 Then Throw New Exception("You cannot delete an event that has event sign up holding tank records.")

            ' Each statement starts with a space so that, joined together, they read "... EventID
            ' = 12 DELETE FROM EVENTSIGNUPS ..." and run as one batch in a single ExecuteNonQuery.
            Dim str_DeleteEventList As String = " DELETE FROM EVENTLIST WHERE EventID = " & mint_EventID.ToString
            Dim str_DeleteEventSignUps As String = " DELETE FROM EVENTSIGNUPS WHERE EventID = " & mint_EventID.ToString
            Dim str_DeleteEventSponsors As String = " DELETE FROM EVENTSPONSORS WHERE EventID = " & mint_EventID.ToString
            Dim str_DeleteEventPrice As String = " DELETE FROM EVENTPRICE WHERE EVentID = " & mint_EventID.ToString
            Dim str_DeleteEventAttendees As String = " DELETE FROM EVENTATTENDEES WHERE EventID = " & mint_EventID.ToString

            ' EventList comes first in the batch, followed by the child tables, all on the same
            ' connection and in one command.
            SqlCommand1.CommandText = str_DeleteEventList & str_DeleteEventSignUps & str_DeleteEventSponsors & str_DeleteEventPrice & str_DeleteEventAttendees


            ' Closes the connection first in case an earlier step left it open, because opening a
            ' connection that is already open throws.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()

            ' The row counts are not checked, so an EventID with no matching rows still returns
            ' "Event Deleted".
            SqlCommand1.ExecuteNonQuery()

            Return "Event Deleted"


        Catch ex As Exception
            Throw ex
        Finally

            ' Runs on success, on a refusal and on any database error, so the connection never
            ' stays open after this method.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try

    End Function
    ''' <summary>
    ''' Builds one HTML notice that lists the price line of each given sign-up, then mails it to the
    ''' event's admin address and to the attendee. When the event has a questions address, it also
    ''' mails QuestionsIfAny there. The event fields come from the database through
    ''' SetEventVariables, not from this object's properties.
    ''' </summary>
    Public Sub SendEventSignUpNotification(ByVal EventID As Integer, ByVal OrganizationName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal QuestionsIfAny As String, ByVal EventSignUpIDs As ArrayList)

        Try

            ' An empty list is rejected here. A list that is Nothing fails on the Count call
            ' instead.
            If EventSignUpIDs.Count = 0 Then Throw New Exception("1 or more EventSignUpIDs must be passed to the SendEventSignUpNotification routine.")

            Dim lobj_IG_Data As New IG_Data("")

            ' These locals have the same names as the class fields and hide them, so the method
            ' neither reads nor changes this object's own event data.
            Dim mstr_EventName As String = ""
            Dim mstr_ConfirmationMessage As String = ""
            Dim mstr_AdminEmail As String = ""
            Dim mstr_SendQuestionsToEmail As String = ""
            'GET THE EVENT VARIABLES
            SetEventVariables(EventID, mstr_EventName, mstr_ConfirmationMessage, mstr_AdminEmail, mstr_SendQuestionsToEmail)

            Dim lint_ProfilePersonID As Integer = 0

            Dim str_Body As String

            Dim lstr_DearString As String = ""
            Dim lstr_AttendeeName As String = ""

            ' The greeting puts the organisation first when one is given. For example, "Acme",
            ' "Ann" and "Lee" give "Acme - Ann Lee", while a blank organisation gives "Ann Lee".
            If OrganizationName.Trim <> "" Then lstr_DearString = OrganizationName.Trim

            If lstr_DearString <> "" Then
                lstr_DearString = lstr_DearString & " - " & FirstName & " " & LastName
                lstr_AttendeeName = lstr_DearString
            Else
                lstr_DearString = FirstName & " " & LastName
                lstr_AttendeeName = FirstName & " " & LastName
            End If

            ' Each price line found below is added to this sentence with "<br />" in between.
            str_Body = "The following registration for " & lstr_DearString & " has been received:"

            Dim str_EventTitle As String = mstr_EventName

            ' One query runs for each sign-up ID. Because of the inner join, a sign-up with no
            ' matching EventPrice row adds no line to the body.
            For Each lint_ID As Integer In EventSignUpIDs

                lobj_IG_Data.OpenDataReader("Select EventSignUps.ProfileID, EventPrice.Descr, EventSignUps.Quantity, EventSignUps.Amount From EventSignUps Inner Join EventPrice on EventSignUps.EventPriceID = EventPrice.EventPriceID Where EventSignUpID = " & lint_ID.ToString)

                While lobj_IG_Data.DataReader.Read
                    ' Each line reads like "Adult - (2) $40.00". The "c" format uses the thread's
                    ' currency, and InitializeComponent sets the thread culture to en-US when this
                    ' object is built.
                    str_Body = str_Body & "<br />" & lobj_IG_Data.DataReader.Item("Descr").ToString & " - (" & lobj_IG_Data.DataReader.Item("Quantity").ToString & ") " & Format(lobj_IG_Data.DataReader.Item("Amount"), "c")
                    lint_ProfilePersonID = lobj_IG_Data.DataReader.Item("ProfileID")

                End While

                ' The reader is closed after each ID so that the same IG_Data object can open the
                ' next query.
                lobj_IG_Data.CloseDataReader()

            Next

            Dim str_CompleteHTML As String = ""

            ' A non-blank confirmation message serves as a template. [[EVENTNAME]] is replaced by
            ' the event title, and [[EVENTITEMS]] by the registration body. If a token is missing,
            ' that text is added at the end after two line breaks instead. For example, "Thanks
            ' for [[EVENTNAME]]" on an event called Gala becomes "Thanks for Gala<br /><br />"
            ' followed by the body.
            If mstr_ConfirmationMessage.Trim <> "" Then

                If mstr_ConfirmationMessage.Contains("[[EVENTNAME]]") = True Then
                    mstr_ConfirmationMessage = mstr_ConfirmationMessage.Replace("[[EVENTNAME]]", str_EventTitle)
                Else
                    mstr_ConfirmationMessage = mstr_ConfirmationMessage & "<br /><br />" & str_EventTitle
                End If

                If mstr_ConfirmationMessage.Contains("[[EVENTITEMS]]") = True Then
                    mstr_ConfirmationMessage = mstr_ConfirmationMessage.Replace("[[EVENTITEMS]]", str_Body)
                Else
                    mstr_ConfirmationMessage = mstr_ConfirmationMessage & "<br /><br />" & str_Body
                End If

                str_CompleteHTML = mstr_ConfirmationMessage

            Else
                ' With no template, the notice is simply the title, two line breaks and the body.
                str_CompleteHTML = str_EventTitle & "<br /><br />" & str_Body
            End If

            ' The subject uses the event name that SetEventVariables returned, which may be the
            ' organisation's name when the event's own name is blank.
            Dim str_Subject As String = mstr_EventName & " - Event Sign Up Notification"

            ' The admin copy passes the admin address in all four leading address slots. The
            ' attendee copy puts the attendee address in the first two slots and the admin address
            ' in the next two. The question mail goes only when a questions address exists: it
            ' puts the attendee address in the third and fourth slots, uses a "Question From - "
            ' subject and sends QuestionsIfAny with the HTML flag set to False.
            Dim mobj_IG_Email As New IG_Email

            'SEND TO ADMIN
            mobj_IG_Email.SendEmail(mstr_AdminEmail, mstr_AdminEmail, mstr_AdminEmail, mstr_AdminEmail, str_Subject, str_CompleteHTML, True, "", "", "", "")
            'SEND TO ATTENDEE
            mobj_IG_Email.SendEmail(Email, Email, mstr_AdminEmail, mstr_AdminEmail, str_Subject, str_CompleteHTML, True, "", "", "", "")
            'SEND QUESTIONS TO EMAIL IF APPROPRIATE
            If mstr_SendQuestionsToEmail <> "" Then mobj_IG_Email.SendEmail(mstr_SendQuestionsToEmail, mstr_SendQuestionsToEmail, Email, Email, "Question From - " & str_Subject, QuestionsIfAny, False, "", "", "", "")

            ' This is reached only when every send succeeds; an exception skips it.
            lobj_IG_Data.Dispose()


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills the four ByRef outputs from the first EventList row with the given ID and trims each
    ''' value. If no row matches, the outputs keep whatever values the caller passed in.
    ''' </summary>
    Public Sub SetEventVariables(ByVal EventID As Integer, ByRef EventName As String, ByRef ConfirmationMessage As String, ByRef AdminEmail As String, ByRef SendQuestionsToEmail As String)

        Dim lobj_IG_Data As IG_Data

        Try

            lobj_IG_Data = New IG_Data("")

            ' The column order here, name, email, message and questions address, is what the
            ' GetString indexes below depend on.
            lobj_IG_Data.OpenDataReader("Select Top 1 EventName, Email, ConfirmationMessage, SendQuestionsToEmail From EventList Where EventID = " & EventID.ToString)

            While lobj_IG_Data.DataReader.Read

                EventName = lobj_IG_Data.DataReader.GetString(0).Trim
                AdminEmail = lobj_IG_Data.DataReader.GetString(1).Trim
                ConfirmationMessage = lobj_IG_Data.DataReader.GetString(2).Trim
                SendQuestionsToEmail = lobj_IG_Data.DataReader.GetString(3).Trim

            End While

            lobj_IG_Data.CloseDataReader()

            ' Falls back to the association record only while the name or the admin email is still
            ' blank. Values that are already filled are kept as they are.
            If EventName.Trim = "" Or AdminEmail = "" Then

                lobj_IG_Data.OpenDataReader("Select Top 1 OrgName From AssociationInfo")

                While lobj_IG_Data.DataReader.Read

                    If EventName.Trim = "" Then EventName = lobj_IG_Data.DataReader.GetString(0).Trim
                    If AdminEmail = "" Then AdminEmail = lobj_IG_Data.DataReader.GetString(1).Trim

                End While

                lobj_IG_Data.CloseDataReader()

            End If

            ' Reached only when no exception was thrown; errors are rethrown to the caller.
            lobj_IG_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Duplicates an event and its price rows and returns the new EventID. The result stays 0 when
    ''' no EventList row has the given ID. The copy starts open and keeps the source's flags, links
    ''' and message.
    ''' </summary>
    Public Function CopyEvent(ByVal EventID As Integer) As Integer

        Dim li_NewEventID As Integer = 0

        Try

            Dim lobj_IG_Data As New IG_Data("")

            ' One timestamp string is shared by the new event and all of its copied prices, so
            ' their creation and change stamps match.
            Dim lstr_Now As String = Date.Now.ToString

            lobj_IG_Data.OpenDataReader("Select TOP 1 * From EventList Where EVentID = " & EventID.ToString)

            While lobj_IG_Data.DataReader.Read
                ' The raw column text goes through the new object's setters, which quote it again
                ' the same way user input is quoted.
                Dim lobj_IG_Event As New IG_Event
                lobj_IG_Event.DateChanged = lstr_Now
                lobj_IG_Event.DateCreated = lstr_Now
                lobj_IG_Event.Email = lobj_IG_Data.DataReader.Item("Email").ToString
                lobj_IG_Event.EventStartDate = lobj_IG_Data.DataReader.Item("EventDate").ToString
                lobj_IG_Event.EventEndDate = lobj_IG_Data.DataReader.Item("EventEndDate").ToString
                lobj_IG_Event.EventDescription = lobj_IG_Data.DataReader.Item("Descr").ToString
                lobj_IG_Event.EventName = lobj_IG_Data.DataReader.Item("EventName").ToString
                lobj_IG_Event.StartTime = lobj_IG_Data.DataReader.Item("EventTime").ToString
                lobj_IG_Event.EndTime = lobj_IG_Data.DataReader.Item("EndTime").ToString
                lobj_IG_Event.EventType = lobj_IG_Data.DataReader.Item("EventType").ToString
                lobj_IG_Event.Location = lobj_IG_Data.DataReader.Item("Location").ToString
                lobj_IG_Event.MaxAttendees = lobj_IG_Data.DataReader.Item("MaxAttendees")
                lobj_IG_Event.PhoneNumber = lobj_IG_Data.DataReader.Item("Phone").ToString
                lobj_IG_Event.Address1 = lobj_IG_Data.DataReader.Item("Address1").ToString
                lobj_IG_Event.Address2 = lobj_IG_Data.DataReader.Item("Address2").ToString
                lobj_IG_Event.City = lobj_IG_Data.DataReader.Item("City").ToString
                lobj_IG_Event.State = lobj_IG_Data.DataReader.Item("State").ToString
                lobj_IG_Event.Zip = lobj_IG_Data.DataReader.Item("Zip").ToString
                lobj_IG_Event.ZipExt = lobj_IG_Data.DataReader.Item("ZipExt").ToString
                ' CBool turns the stored flag into True or False, which is then saved as 1 or 0.
                ' For example, a bit value of True becomes 1.
                If CBool(lobj_IG_Data.DataReader.Item("OrgEvent")) = True Then lobj_IG_Event.OrgEvent = 1 Else lobj_IG_Event.OrgEvent = 0
                If CBool(lobj_IG_Data.DataReader.Item("IsPublic")) = True Then lobj_IG_Event.IsPublic = 1 Else lobj_IG_Event.IsPublic = 0
                If CBool(lobj_IG_Data.DataReader.Item("MembersOnly")) = True Then lobj_IG_Event.MembersOnly = 1 Else lobj_IG_Event.MembersOnly = 0
                If CBool(lobj_IG_Data.DataReader.Item("Internal")) = True Then lobj_IG_Event.Internal = 1 Else lobj_IG_Event.Internal = 0
                lobj_IG_Event.ProfileID = lobj_IG_Data.DataReader.Item("ProfileID")
                ' Forced to 0 so the copy is created open, whatever the source's Closed value was.
                lobj_IG_Event.Closed = 0
                lobj_IG_Event.AssignedTo = lobj_IG_Data.DataReader.Item("AssignedTo")
                lobj_IG_Event.DisableRegistartion = lobj_IG_Data.DataReader.Item("DisableRegistration")
                lobj_IG_Event.SendQuestionsToEmail = lobj_IG_Data.DataReader.Item("SendQuestionsToEmail").ToString
                lobj_IG_Event.SpecialRegistrationURL = lobj_IG_Data.DataReader.Item("SpecialRegistrationURL").ToString
                If CBool(lobj_IG_Data.DataReader.Item("FreeEvent")) = True Then lobj_IG_Event.FreeEvent = 1 Else lobj_IG_Event.FreeEvent = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptAmex")) = True Then lobj_IG_Event.AcceptAmex = 1 Else lobj_IG_Event.AcceptAmex = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptMasterCard")) = True Then lobj_IG_Event.AcceptMastercard = 1 Else lobj_IG_Event.AcceptMastercard = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptVisa")) = True Then lobj_IG_Event.AcceptVisa = 1 Else lobj_IG_Event.AcceptVisa = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptDiscover")) = True Then lobj_IG_Event.AcceptDiscover = 1 Else lobj_IG_Event.AcceptDiscover = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptBillSignUp")) = True Then lobj_IG_Event.AcceptBillSignUp = 1 Else lobj_IG_Event.AcceptBillSignUp = 0
                If CBool(lobj_IG_Data.DataReader.Item("AcceptPayAtDoor")) = True Then lobj_IG_Event.AcceptPayAtDoor = 1 Else lobj_IG_Event.AcceptPayAtDoor = 0
                lobj_IG_Event.RelatedWebsite = lobj_IG_Data.DataReader.Item("RelatedWebsite").ToString
                lobj_IG_Event.MapLink = lobj_IG_Data.DataReader.Item("MapLink").ToString
                lobj_IG_Event.WeatherLink = lobj_IG_Data.DataReader.Item("WeatherLink").ToString
                lobj_IG_Event.ConfirmationMessage = lobj_IG_Data.DataReader.Item("ConfirmationMessage").ToString
                lobj_IG_Event.EntityID = lobj_IG_Data.DataReader.Item("EntityID")
                ' The returned message is ignored; only the EventID that InsertEvent stores on the
                ' new object is used.
                lobj_IG_Event.InsertEvent()

                li_NewEventID = lobj_IG_Event.EventID

                ' Stops after the first row, so at most one copy is inserted for each call.
                Exit While
            End While

            ' The reader must be closed before the same IG_Data object opens the price query.
            lobj_IG_Data.CloseDataReader()

            ' Every price row of the source event is copied and pointed at li_NewEventID.
            lobj_IG_Data.OpenDataReader("Select * From EventPrice Where EventID = " & EventID.ToString)

            While lobj_IG_Data.DataReader.Read
                Dim lobj_IG_ep As New IG_EventPrice
                lobj_IG_ep.EventID = li_NewEventID
                lobj_IG_ep.ItemNum = lobj_IG_Data.DataReader.Item("ItemNum")
                lobj_IG_ep.UnitPrice = lobj_IG_Data.DataReader.Item("UnitPrice")
                lobj_IG_ep.BasePrice = lobj_IG_Data.DataReader.Item("BasePrice")
                lobj_IG_ep.FlatFee = lobj_IG_Data.DataReader.Item("FlatFee")
                ' The copied prices get new timestamps and do not keep the source row's stamps.
                lobj_IG_ep.DateCreated = lstr_Now
                lobj_IG_ep.DateChanged = lstr_Now
                lobj_IG_ep.Descr = lobj_IG_Data.DataReader.Item("Descr").ToString
                lobj_IG_ep.AttendeesForItem = lobj_IG_Data.DataReader.Item("AttendeesForItem")
                lobj_IG_ep.MaxItemsAvail = lobj_IG_Data.DataReader.Item("MaxItemsAvail")
                If CBool(lobj_IG_Data.DataReader.Item("Taxable")) = True Then lobj_IG_ep.Taxable = 1 Else lobj_IG_ep.Taxable = 0
                If CBool(lobj_IG_Data.DataReader.Item("IsPublic")) = True Then lobj_IG_ep.IsPublic = 1 Else lobj_IG_ep.IsPublic = 0
                If CBool(lobj_IG_Data.DataReader.Item("IsSponsorShip")) = True Then lobj_IG_ep.IsSponsorship = 1 Else lobj_IG_ep.IsSponsorship = 0
                lobj_IG_ep.InvoiceDateDue = lobj_IG_Data.DataReader.Item("InvoiceDateDue").ToString
                If CBool(lobj_IG_Data.DataReader.Item("MembersOnly")) = True Then lobj_IG_ep.MembersOnly = 1 Else lobj_IG_ep.MembersOnly = 0
                ' Each IG_EventPrice writes its own row. A failure partway through leaves the new
                ' event and the prices copied so far in place.
                lobj_IG_ep.InsertEventPrice()

                lobj_IG_ep = Nothing
            End While


            lobj_IG_Data.CloseDataReader()


            ' Disposed only on the normal path; an exception goes straight to the rethrow.
            lobj_IG_Data.Dispose()
        Catch ex As Exception


            Throw ex
        End Try

        Return li_NewEventID

    End Function


    ''' <summary>
    ''' Adds the given ID to mary_EventIDs for a later call to AddMultipleEventsToEventMainFormShow.
    ''' The same ID can be added twice. When the flag is set, the ID is also remembered as the row
    ''' to make current, and a later flagged call replaces it.
    ''' </summary>
    Public Sub AddMultipleEventsToEventMainForm_Add(ByVal ProfileID As Integer, Optional ByVal SetAsCurrentRecordInDataSet As Boolean = False)

        Try

            mary_EventIDs.Add(ProfileID)

            If SetAsCurrentRecordInDataSet = True Then mint_EventIDToSetAsCurrentRecordInDataSet = ProfileID

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Loads every queued event into frmEventsMain. If that form is already open, it reloads the
    ''' form with the rows it already shows plus the queued ones, moves to the chosen row, refreshes
    ''' the child records and brings the form's tab forward. If the form is not open, it creates a
    ''' maximised MDI child with the queued IDs and shows it.
    ''' </summary>
    Public Sub AddMultipleEventsToEventMainFormShow()

        Try
            Dim lbln_FormOpen As Boolean = False

            For Each lobj_Form As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                If lobj_Form.Name = "frmEventsMain" Then

                    lbln_FormOpen = True
                    Dim lstr_EventIDString As String = ""
                    Dim lfrm_EventsMain As frmEventsMain = DirectCast(lobj_Form, frmEventsMain)
                    ' The form's current EventIDs are added to the list so that the reload keeps
                    ' the events the user already had, alongside the newly queued ones.
                    If lfrm_EventsMain.DsEvents1.Tables(0).Rows.Count > 0 Then
                        For Each lrow As DataRow In lfrm_EventsMain.DsEvents1.Tables(0).Rows
                            mary_EventIDs.Add(CInt(lrow.Item("EventID")))
                            lfrm_EventsMain.AddEventID(lrow.Item("EventID"))
                        Next
                    End If


                    ' Builds the IN list from the IDs. For example, IDs 5 and 9 give "(5, 9)". A
                    ' repeated ID still matches its row only once in an IN list.
                    For Each lint_ID As Integer In mary_EventIDs
                        If lstr_EventIDString = "" Then lstr_EventIDString = "(" & lint_ID.ToString Else lstr_EventIDString = lstr_EventIDString & ", " & lint_ID.ToString
                    Next
                    lstr_EventIDString = lstr_EventIDString & ")"


                    Dim fstr_SQLString As String = "Select * From EventList Where EventID in " & lstr_EventIDString
                    ' The open form runs the query itself and replaces the contents of DsEvents1.
                    lfrm_EventsMain.GetEvents(fstr_SQLString)

                    ' Once the reload is done, this finds the index of the row whose EventID
                    ' matches and moves the EventList binding position to it, which makes that
                    ' event current in the form.
                    If mint_EventIDToSetAsCurrentRecordInDataSet <> 0 Then
                        For li_Count As Integer = 0 To lfrm_EventsMain.DsEvents1.Tables(0).Rows.Count - 1
                            If CInt(lfrm_EventsMain.DsEvents1.Tables(0).Rows(li_Count).Item("EventID")) = mint_EventIDToSetAsCurrentRecordInDataSet Then
                                If lfrm_EventsMain.BindingContext(lfrm_EventsMain.DsEvents1, "EventList") IsNot Nothing Then

                                    lfrm_EventsMain.BindingContext(lfrm_EventsMain.DsEvents1, "EventList").Position = li_Count

                                End If
                            End If
                        Next
                    End If


                    ' Child records are loaded after the position is set, so they match the
                    ' current row.
                    lfrm_EventsMain.GetEventChildRecords()

                    WC_WindowsFormApplication.GetWPFApplicationHelperObject.SetSelectedWorkspaceTab(lobj_Form)

                    ' Returning here keeps the code below from opening a second window.
                    Exit Sub
                End If
            Next
            ' Reached with the flag still False only when no open form was named frmEventsMain.
            If lbln_FormOpen = False Then

                Dim lfrm_EventsMain As New frmEventsMain
                ' The new window becomes a child of the form named frmMain.
                lfrm_EventsMain.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                lfrm_EventsMain.WindowState = FormWindowState.Maximized

                Dim lstr_EventIDString As String = ""

                For Each lint_ID As Integer In mary_EventIDs
                    If lstr_EventIDString = "" Then lstr_EventIDString = "(" & lint_ID.ToString Else lstr_EventIDString = lstr_EventIDString & ", " & lint_ID.ToString
                    ' The IDs are registered with the new form and joined into the same IN-list
                    ' form used for an open window.
                    lfrm_EventsMain.AddEventID(lint_ID)
                Next
                lstr_EventIDString = lstr_EventIDString & ")"

                ' Unlike the open-form path, which calls GetEvents, this path only hands the query
                ' to the new form, which runs it itself before or during ShowInSelvaTix.
                lfrm_EventsMain.AddSQLString("Select * From EventList Where EventID in " & lstr_EventIDString)

                lfrm_EventsMain.ShowInSelvaTix()


            End If


        Catch ex As Exception
            Throw ex
        End Try


    End Sub
End Class
