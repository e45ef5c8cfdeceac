' Persists event sign-up rows in the EventSignUps table, cascades each write to the sign-up's
' custom registration field responses and attendees, and deletes sign-ups once their invoice line
' items allow it. Insert and Update build one SQL statement from the sign-up and run it. They then
' walk the child collections, stamping each child with the sign-up's event, profile and sign-up
' IDs before handing it to that child's own manager. Upsert chooses between Insert and Update by
' whether the sign-up already has an ID, and the two Save switches decide whether the child
' collections are written at all. DeleteSignUps asks ReasonSignUpWillNotDelete about each ID,
' removes the allowed ones with their promo codes, certification activity, attendees and
' responses, and reports blocked IDs and linked invoices by throwing an exception whose message
' lists them.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_EventSignUpManager
    Inherits WC_DataManagerBase

    Private mbol_IncludeEventInDataMapping As Boolean = False
    Private mbol_IncludeEventPriceInDataMapping As Boolean = False
    Private mbol_IncludeEventPriceCreditTypeInDataMapping As Boolean = False
    Private mbol_IncludeAttendeesInDataMapping As Boolean = False
    Private mbol_IncludeCustomFieldResponsesInDataMapping As Boolean = False
    Private mbol_IncludeEventInAttendeeDataMapping As Boolean = False
    ''' <summary>
    ''' Both save switches start True, so Insert and Update write the sign-up's custom responses and
    ''' attendees unless a caller turns them off; with either one False that child collection is
    ''' skipped entirely, and nothing already stored is removed.
    ''' </summary>
    Private mbol_SaveAttendees As Boolean = True
    Private mbol_SaveCustomRegFieldResponses As Boolean = True
    Private mbol_DoNotSendSignUpNotification As Boolean = False
    Private mobj_EventManagementFilter As WC_EventManagementFilter = New WC_EventManagementFilter

    Public Property IncludeEventInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventPriceInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventPriceInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPriceInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventPriceCreditTypeInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventPriceCreditTypeInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPriceCreditTypeInDataMapping = value
        End Set
    End Property

    Public Property IncludeAttendeesInDataMapping() As Boolean
        Get
            Return mbol_IncludeAttendeesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeAttendeesInDataMapping = value
        End Set
    End Property

    Public Property IncludeCustomFieldResponsesInDataMapping() As Boolean
        Get
            Return mbol_IncludeCustomFieldResponsesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeCustomFieldResponsesInDataMapping = value
        End Set
    End Property

    Public Property IncludeEventInAttendeeDataMapping() As Boolean
        Get
            Return mbol_IncludeEventInAttendeeDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventInAttendeeDataMapping = value
        End Set
    End Property

    Public Property SaveAttendees() As Boolean
        Get
            Return mbol_SaveAttendees
        End Get
        Set(ByVal value As Boolean)
            mbol_SaveAttendees = value
        End Set
    End Property

    Public Property SaveCustomRegFieldResponses() As Boolean
        Get
            Return mbol_SaveCustomRegFieldResponses
        End Get
        Set(ByVal value As Boolean)
            mbol_SaveCustomRegFieldResponses = value
        End Set
    End Property

    Public Property DoNotSendSignUpNotification() As Boolean
        Get
            Return mbol_DoNotSendSignUpNotification
        End Get
        Set(ByVal value As Boolean)
            mbol_DoNotSendSignUpNotification = value
        End Set
    End Property

    ''' <summary>
    ''' Writes a new sign-up row and then its children, changing obj in place: its dates are reset
    ''' to now, its EventSignUpID receives the ID returned by the insert, and every child response
    ''' and attendee is stamped with the parent's IDs.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_EventSignUp, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' Both timestamps are stored as the current time's string form and turned back into SQL
        ' date literals by GetDateSQLValueWithTime, so any DateCreated the caller set is
        ' overwritten.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString

        Try
            'Write the insert statement
            Dim strSQL As String = "Insert Into EventSignUps(EventID, ProfileID, FName, LName, Phone, Ext, Email, Address1, Address2, City, State, Zip, ZipExt, Comments, DateCreated, DateChanged, " & _
              "ReminderType, Prefix, Suffix, Attendees, OrgProfileID, Paid, Attended, Comp, DoNotInvoice, EventPriceID, Amount, Quantity, OrgInd, OrgName, Title, " & _
              "CC_NameOnCard, CC_BillingAddress, CC_City, CC_State, CC_Zip, CC_CardNumber, CC_SecurityCode, CC_MonthExpire, CC_YearExpire, CC_TypeOfCard, " & _
              "PaymentOption, PaymentTypeID, CheckNum, RefNo, SignUpDate, SurveyResponseID, CommunicateWithProfileID, Reviewed, RegistrationHeaderId, Country)" & _
              "VALUES(" & obj.EventID.ToString & ", " & obj.ProfileID.ToString & ", " & WC_Data.GetStringSQLValue(obj.FName) & ", " & _
                 WC_Data.GetStringSQLValue(obj.LName) & ", " & WC_Data.GetStringSQLValue(obj.Phone) & ", " & _
                 WC_Data.GetStringSQLValue(obj.Ext) & ", " & WC_Data.GetStringSQLValue(obj.Email) & ", " & WC_Data.GetStringSQLValue(obj.Address1) & ", " & _
                 WC_Data.GetStringSQLValue(obj.Address2) & ", " & WC_Data.GetStringSQLValue(obj.City) & ", " & WC_Data.GetStringSQLValue(obj.State) & ", " & _
                 WC_Data.GetStringSQLValue(obj.Zip) & ", " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", " & WC_Data.GetStringSQLValue(obj.Comments) & ", " & _
                 WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                 WC_Data.GetStringSQLValue(obj.ReminderType) & ", " & WC_Data.GetStringSQLValue(obj.Prefix) & ", " & WC_Data.GetStringSQLValue(obj.Suffix) & ", " & _
                 obj.Attendees.ToString & ", " & obj.OrgProfileID.ToString & ", " & _
                 WC_Data.GetBooleanSQLValue(obj.Paid) & ", " & WC_Data.GetBooleanSQLValue(obj.Attended) & ", " & WC_Data.GetBooleanSQLValue(obj.Comp) & ", " & _
                 WC_Data.GetBooleanSQLValue(obj.DoNotInvoice) & ", " & obj.EventPriceID.ToString & ", " & _
                 obj.Amount.ToString & ", " & obj.Quantity.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.OrgInd) & ", " & _
                 WC_Data.GetStringSQLValue(obj.OrgName) & ", " & WC_Data.GetStringSQLValue(obj.Title) & ", " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", " & _
                 WC_Data.GetStringSQLValue(obj.CC_BillingAddress) & ", " & WC_Data.GetStringSQLValue(obj.CC_City) & ", " & _
                 WC_Data.GetStringSQLValue(obj.CC_State) & ", " & WC_Data.GetStringSQLValue(obj.CC_Zip) & ", " & WC_Data.GetStringSQLValue(obj.CC_CardNumber) & ", " & _
                 WC_Data.GetStringSQLValue(obj.CC_SecurityCode) & ", " & obj.CC_MonthExpire.ToString & ", " & obj.CC_YearExpire.ToString & ", " & _
                 WC_Data.GetStringSQLValue(obj.CC_TypeOfCard) & ", " & obj.PaymentOption.ToString & ", " & obj.PaymentTypeID.ToString & ", " & _
                 WC_Data.GetStringSQLValue(obj.CheckNum) & ", " & WC_Data.GetStringSQLValue(obj.RefNo) & ", " & _
                 WC_Data.GetDateSQLValue(obj.SignUpDate) & ", " & obj.SurveyResponseID.ToString & ", " & obj.CommunicateWithProfileID.ToString & ", " & _
                 WC_Data.GetBooleanSQLValue(obj.Reviewed) & ", " & obj.RegistrationHeaderID.ToString & ", " & WC_Data.GetStringSQLValue(obj.Country) & ")"
            'Submit
            Dim clsData As WC_Data = New WC_Data("")
            ' When no connection is given, the command runs with Nothing for both arguments, so a
            ' TransactionObject passed without its connection is not used for this statement.
            If TransactionConnection IsNot Nothing Then
                ' The returned ID is stored on obj before the child loops run, because every
                ' response and attendee below copies obj.EventSignUpID as its sign-up key.
                obj.EventSignUpID = clsData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                obj.EventSignUpID = clsData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If

            'Add custom reg field responses if necessary
            If SaveCustomRegFieldResponses AndAlso (obj.CustomRegFieldResponses.Count > 0) Then
                ' One response manager serves the whole loop, and each response is stamped with
                ' the parent's event, profile and sign-up IDs before it is checked.
                Dim clsCustomRegFieldResponse As WC_EventCustomRegFieldResponseManager = New WC_EventCustomRegFieldResponseManager
                For Each crfr As WC_EventCustomRegFieldResponse In obj.CustomRegFieldResponses
                    'Assign the event, profile, and attendee IDs
                    crfr.EventID = obj.EventID
                    crfr.ProfileID = obj.ProfileID
                    crfr.SignUpID = obj.EventSignUpID
                    If TransactionConnection IsNot Nothing Then
                        ' Copies this manager's own TransactionConnection and TransactionObject
                        ' properties onto the response manager; the If above tests the method's
                        ' parameter, so the properties are copied only when a connection argument
                        ' was passed.
                        clsCustomRegFieldResponse.TransactionConnection = Me.TransactionConnection
                        clsCustomRegFieldResponse.TransactionObject = Me.TransactionObject
                    End If
                    ' A response that the check rejects for this sign-up and event price is
                    ' skipped without raising an error.
                    If clsCustomRegFieldResponse.EventSignupCanHaveResponse(crfr, obj.EventPriceID) Then
                        clsCustomRegFieldResponse.Insert(crfr)
                    End If
                Next
            End If

            'Add attendees if necessary
            If SaveAttendees AndAlso (obj.AttendeesForSignUp.Count > 0) Then
                ' Each attendee gets an attendee header row first, and the header's ID is copied
                ' onto the attendee before the attendee itself is inserted, so the attendee row
                ' points to its header.
                Dim clsAttendee As WC_EventAttendeeManager = New WC_EventAttendeeManager
                Dim clsAttendeeHeader As WC_EventAttendeeHeaderManager = New WC_EventAttendeeHeaderManager
                For Each att As WC_EventAttendee In obj.AttendeesForSignUp
                    'Assign the event ID and signup ID
                    att.EventID = obj.EventID
                    att.EventSignUpID = obj.EventSignUpID
                    ' create attendee header record
                    Dim aobjAttendeeHeader As WC_EventAttendeeHeader = New WC_EventAttendeeHeader()
                    aobjAttendeeHeader.Address1 = att.Address1
                    aobjAttendeeHeader.Address2 = att.Address2
                    aobjAttendeeHeader.ChangedBy = att.ChangedBy
                    aobjAttendeeHeader.City = att.City
                    ' CommunicateWithProfileID and RegistrationHeaderId come from the parent
                    ' sign-up, while the contact, name and custom fields come from the attendee.
                    aobjAttendeeHeader.CommunicateWithProfileID = obj.CommunicateWithProfileID
                    aobjAttendeeHeader.Custom1 = att.Custom1
                    aobjAttendeeHeader.Custom2 = att.Custom2
                    aobjAttendeeHeader.Custom3 = att.Custom3
                    aobjAttendeeHeader.Custom4 = att.Custom4
                    aobjAttendeeHeader.Custom5 = att.Custom5
                    ' Header dates are the current time, set separately from the sign-up's own
                    ' timestamps.
                    aobjAttendeeHeader.DateChanged = Date.Now
                    aobjAttendeeHeader.DateCreated = Date.Now
                    aobjAttendeeHeader.Email = att.Email
                    aobjAttendeeHeader.EventID = att.EventID
                    aobjAttendeeHeader.FName = att.FName
                    aobjAttendeeHeader.LName = att.LName
                    aobjAttendeeHeader.MI = att.MI
                    aobjAttendeeHeader.NameForBadge = att.NameForBadge
                    aobjAttendeeHeader.Notes = att.Notes
                    aobjAttendeeHeader.OrgName = att.OrgName
                    ' The header's organization profile is always 0 here, whatever the attendee or
                    ' sign-up carries.
                    aobjAttendeeHeader.OrgProfileID = 0
                    aobjAttendeeHeader.Phone = att.Phone
                    aobjAttendeeHeader.Prefix = att.Prefix
                    aobjAttendeeHeader.ProfileID = att.ProfileID
                    aobjAttendeeHeader.RegistrationHeaderId = obj.RegistrationHeaderID
                    aobjAttendeeHeader.State = att.State
                    aobjAttendeeHeader.Suffix = att.Suffix
                    aobjAttendeeHeader.Title = att.Title
                    aobjAttendeeHeader.Zip = att.Zip
                    aobjAttendeeHeader.ZipExt = att.ZipExt

                    ' Both branches run the same three steps in the same order; the transaction
                    ' branch first puts the given connection and transaction on the header manager
                    ' and then passes them to the attendee insert.
                    If (TransactionConnection IsNot Nothing) Then
                        clsAttendeeHeader.TransactionConnection = TransactionConnection
                        clsAttendeeHeader.TransactionObject = TransactionObject
                        clsAttendeeHeader.Insert(aobjAttendeeHeader)
                        ' Read after the header insert, so the attendee carries the ID of the
                        ' header just written.
                        att.AttendeeHeaderId = aobjAttendeeHeader.AttendeeHeaderId
                        clsAttendee.Insert(att, TransactionConnection, TransactionObject)
                    Else
                        clsAttendeeHeader.Insert(aobjAttendeeHeader)
                        att.AttendeeHeaderId = aobjAttendeeHeader.AttendeeHeaderId
                        clsAttendee.Insert(att, Nothing, Nothing)
                    End If
                    'Add attendee custom reg field responses (if necessary)
                    If (SaveCustomRegFieldResponses AndAlso (att.CustomRegFieldResponses.Count > 0)) Then
                        ' Attendee responses are handled after the attendee insert because they
                        ' take att.AttendeeID as their attendee key; a new response manager is
                        ' created for each attendee.
                        Dim clsAttendeeCustomRegFieldResponse As WC_EventCustomRegFieldResponseManager = New WC_EventCustomRegFieldResponseManager
                        For Each crfr As WC_EventCustomRegFieldResponse In att.CustomRegFieldResponses
                            'Assign the event, profile, signup, and attendee IDs
                            crfr.EventID = att.EventID
                            crfr.AttendeeID = att.AttendeeID
                            crfr.SignUpID = att.EventSignUpID
                            crfr.ProfileID = att.ProfileID
                            If TransactionConnection IsNot Nothing Then
                                clsAttendeeCustomRegFieldResponse.TransactionConnection = Me.TransactionConnection
                                clsAttendeeCustomRegFieldResponse.TransactionObject = Me.TransactionObject
                            End If
                            ' The eligibility check uses the parent sign-up's EventPriceID, not a
                            ' price taken from the attendee.
                            If clsAttendeeCustomRegFieldResponse.EventAttendeeCanHaveResponse(crfr, obj.EventPriceID) Then
                                clsAttendeeCustomRegFieldResponse.Insert(crfr)
                            End If
                        Next
                    End If
                Next
            End If

            ' Reached only when every step succeeded; any exception skips this Dispose and is
            ' rethrown by the Catch.
            clsData.Dispose()
        Catch objException As Exception
            Throw objException
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row matched by obj.EventSignUpID, then adds or updates its
    ''' children. It creates no attendee header rows, and it leaves in place any stored child that
    ''' is missing from the collections.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_EventSignUp, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' Only DateChanged is refreshed; DateCreated is written back from obj as it stands, so obj
        ' has to carry the original creation date or the stored one is replaced.
        obj.DateChanged = DateTime.Now.ToString

        Try
            'Write the update statement
            Dim strSQL As String = "Update EventSignUps Set EventID = " & obj.EventID.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", FName = " & WC_Data.GetStringSQLValue(obj.FName) & ", LName = " & WC_Data.GetStringSQLValue(obj.LName) & ", Phone = " & WC_Data.GetStringSQLValue(obj.Phone) & ", Ext = " & WC_Data.GetStringSQLValue(obj.Ext) & ", " & _
                "Email = " & WC_Data.GetStringSQLValue(obj.Email) & ", Address1 = " & WC_Data.GetStringSQLValue(obj.Address1) & ", Address2 = " & WC_Data.GetStringSQLValue(obj.Address2) & ", City = " & WC_Data.GetStringSQLValue(obj.City) & ", State = " & WC_Data.GetStringSQLValue(obj.State) & ", Zip = " & WC_Data.GetStringSQLValue(obj.Zip) & ", " & _
                "ZipExt = " & WC_Data.GetStringSQLValue(obj.ZipExt) & ", Comments = " & WC_Data.GetStringSQLValue(obj.Comments) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ReminderType = " & WC_Data.GetStringSQLValue(obj.ReminderType) & ", " & _
                "Prefix = " & WC_Data.GetStringSQLValue(obj.Prefix) & ", Suffix = " & WC_Data.GetStringSQLValue(obj.Suffix) & ", Attendees = " & obj.Attendees.ToString & ", OrgProfileID = " & obj.OrgProfileID.ToString & ", Paid = " & WC_Data.GetBooleanSQLValue(obj.Paid) & ", Attended = " & WC_Data.GetBooleanSQLValue(obj.Attended) & ", " & _
                "Comp = " & WC_Data.GetBooleanSQLValue(obj.Comp) & ", DoNotInvoice = " & WC_Data.GetBooleanSQLValue(obj.DoNotInvoice) & ", EventPriceID = " & obj.EventPriceID.ToString & ", Amount = " & obj.Amount.ToString & ", Quantity = " & obj.Quantity.ToString & ", OrgInd = " & WC_Data.GetBooleanSQLValue(obj.OrgInd) & ", OrgName = " & WC_Data.GetStringSQLValue(obj.OrgName) & ", " & _
                "Title = " & WC_Data.GetStringSQLValue(obj.Title) & ", CC_NameOnCard = " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", CC_BillingAddress = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress) & ", CC_City = " & WC_Data.GetStringSQLValue(obj.CC_City) & ", CC_State = " & WC_Data.GetStringSQLValue(obj.CC_State) & ", CC_Zip = " & WC_Data.GetStringSQLValue(obj.CC_Zip) & ", " & _
                "CC_CardNumber = " & WC_Data.GetStringSQLValue(obj.CC_CardNumber) & ", CC_SecurityCode = " & WC_Data.GetStringSQLValue(obj.CC_SecurityCode) & ", CC_MonthExpire = " & obj.CC_MonthExpire.ToString & ", CC_YearExpire = " & obj.CC_YearExpire.ToString & ", CC_TypeOfCard = " & WC_Data.GetStringSQLValue(obj.CC_TypeOfCard) & ", PaymentOption = " & obj.PaymentOption.ToString & ", PaymentTypeID = " & obj.PaymentTypeID.ToString & ", " & _
                "CheckNum = " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", RefNo = " & WC_Data.GetStringSQLValue(obj.RefNo) & ", SignUpDate = " & WC_Data.GetDateSQLValue(obj.SignUpDate) & ", SurveyResponseID = " & obj.SurveyResponseID.ToString & ", CommunicateWithProfileID = " & obj.CommunicateWithProfileID.ToString & ", " & _
                "Reviewed = " & WC_Data.GetBooleanSQLValue(obj.Reviewed) & ", RegistrationHeaderID = " & obj.RegistrationHeaderID.ToString & ", Country = " & WC_Data.GetStringSQLValue(obj.Country) & " Where EventSignUpID = " & obj.EventSignUpID.ToString

            'Submit
            Dim clsData As WC_Data = New WC_Data("")
            ' As in Insert, a TransactionObject passed without a connection is not used for the
            ' update.
            If TransactionConnection IsNot Nothing Then
                clsData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                clsData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If

            'Add/update custom reg field responses if necessary
            If SaveCustomRegFieldResponses AndAlso (obj.CustomRegFieldResponses.Count > 0) Then
                Dim clsCustomRegFieldResponse As WC_EventCustomRegFieldResponseManager = New WC_EventCustomRegFieldResponseManager
                For Each crfr As WC_EventCustomRegFieldResponse In obj.CustomRegFieldResponses
                    'Assign the event, profile, and attendee IDs
                    crfr.EventID = obj.EventID
                    crfr.ProfileID = obj.ProfileID
                    crfr.SignUpID = obj.EventSignUpID
                    If TransactionConnection IsNot Nothing Then
                        clsCustomRegFieldResponse.TransactionConnection = Me.TransactionConnection
                        clsCustomRegFieldResponse.TransactionObject = Me.TransactionObject
                    End If
                    'Determine if we need to insert or update
                    If crfr.ResponseID > 0 Then
                        clsCustomRegFieldResponse.Update(crfr)
                    Else
                        If clsCustomRegFieldResponse.EventSignupCanHaveResponse(crfr, obj.EventPriceID) Then clsCustomRegFieldResponse.Insert(crfr)
                    End If
                Next
            End If

            'Add attendees if necessary
            If SaveAttendees AndAlso (obj.AttendeesForSignUp.Count > 0) Then
                Dim clsAttendee As WC_EventAttendeeManager = New WC_EventAttendeeManager
                For Each att As WC_EventAttendee In obj.AttendeesForSignUp
                    'Assign the event ID and signup ID
                    att.EventID = obj.EventID
                    att.EventSignUpID = obj.EventSignUpID
                    'Insert or update?
                    If att.AttendeeID > 0 Then
                        If TransactionConnection IsNot Nothing Then
                            clsAttendee.Update(att, TransactionConnection, TransactionObject)
                        Else
                            clsAttendee.Update(att, Nothing, Nothing)
                        End If

                    Else
                        If TransactionConnection IsNot Nothing Then
                            clsAttendee.Insert(att, TransactionConnection, TransactionObject)

                        Else
                            clsAttendee.Insert(att, Nothing, Nothing)
                        End If
                    End If
                    'Add/update attendee custom reg field responses (if necessary)
                    If SaveCustomRegFieldResponses AndAlso (att.CustomRegFieldResponses.Count > 0) Then
                        Dim clsAttendeeCustomRegFieldResponse As WC_EventCustomRegFieldResponseManager = New WC_EventCustomRegFieldResponseManager
                        For Each crfr As WC_EventCustomRegFieldResponse In att.CustomRegFieldResponses
                            'Assign the event, profile, signup, and attendee IDs
                            crfr.EventID = att.EventID
                            ' For an attendee inserted just above, this reads AttendeeID after
                            ' that insert, so new responses link to the new attendee row.
                            crfr.AttendeeID = att.AttendeeID
                            crfr.SignUpID = att.EventSignUpID
                            crfr.ProfileID = att.ProfileID
                            If TransactionConnection IsNot Nothing Then
                                clsAttendeeCustomRegFieldResponse.TransactionConnection = Me.TransactionConnection
                                clsAttendeeCustomRegFieldResponse.TransactionObject = Me.TransactionObject
                            End If
                            'Determine if we need to insert or update
                            If crfr.ResponseID > 0 Then
                                clsAttendeeCustomRegFieldResponse.Update(crfr)
                            Else
                                If clsAttendeeCustomRegFieldResponse.EventAttendeeCanHaveResponse(crfr, obj.EventPriceID) Then clsAttendeeCustomRegFieldResponse.Insert(crfr)
                            End If
                        Next
                    End If
                Next
            End If
            clsData.Dispose()
        Catch objException As Exception
            Throw objException
        End Try
    End Sub

    ''' <summary>
    ''' Chooses by EventSignUpID alone: above 0 updates the existing row, and 0 or negative inserts
    ''' a new one. A sign-up copied with its ID still set will therefore overwrite the original row.
    ''' </summary>
    Public Sub Upsert(ByVal obj As WC_EventSignUp, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        If obj.EventSignUpID > 0 Then
            Me.Update(obj, TransactionConnection, TransactionObject)
        Else
            Me.Insert(obj, TransactionConnection, TransactionObject)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the single ID in a one-element list and calls DeleteSignUps, so one sign-up goes
    ''' through the same checks and the same message-carrying exception.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_EventSignUp, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            DeleteSignUps(WC_ListHelper.ConvertIntegerToListOfInteger(obj.EventSignUpID), TransactionConnection, TransactionObject)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the sign-ups that pass ReasonSignUpWillNotDelete and leaves the rest. The outcome is
    ''' reported by throwing rather than by a return value, and the exception is raised after the
    ''' delete command has run, so catching it does not mean nothing was deleted.
    ''' </summary>
    Public Sub DeleteSignUps(ByVal SignUpIDs As List(Of Integer), Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim lstSignUpIDsThatCanDelete As List(Of Integer) = New List(Of Integer)
            Dim lstSignUpIDsThatWillNotDelete As List(Of Integer) = New List(Of Integer)
            Dim clsData As WC_Data = Me.InitializeDataAccessLayer
            Dim strSQL As String
            Dim objInvMgr As New WC_InvoiceLineItemManager
            Dim lstInvoiceNumsWithSignUpsBeingDeleted As New List(Of Integer)
            Dim lstErrorMessages As New List(Of String)
            Dim lstSuccessMessages As New List(Of String)
            ' An empty list skips every query and delete; no message is built and the method
            ' returns normally.
            If SignUpIDs.Count > 0 Then
                For Each intSignUpID As Integer In SignUpIDs
                    'Do not let signups with a posted payment, an uninvoiced payment, or uninvoiced signups be deleted.

                    Dim strReason As String = ReasonSignUpWillNotDelete(intSignUpID)
                    If Not String.IsNullOrWhiteSpace(strReason) Then
                        lstSignUpIDsThatWillNotDelete.Add(intSignUpID)
                        lstErrorMessages.Add(strReason)
                    Else
                        lstSignUpIDsThatCanDelete.Add(intSignUpID)
                        'Get the invoice numbers linked to this sign up 
                        Dim lstInvoices As List(Of WC_Invoice) = GetInvoicesForEventSignUps(New List(Of Integer) From {intSignUpID})
                        For Each inv As WC_Invoice In lstInvoices
                            If inv.InvoiceNum > 0 AndAlso Not lstInvoiceNumsWithSignUpsBeingDeleted.Contains(inv.InvoiceNum) Then
                                lstInvoiceNumsWithSignUpsBeingDeleted.Add(inv.InvoiceNum)
                            End If
                        Next
                    End If
                Next
            End If
            If lstSignUpIDsThatCanDelete.Count > 0 Then
                Dim objPromoCodeMgr As WC_EventSignUpEventPricePromoCodeManager = New WC_EventSignUpEventPricePromoCodeManager()
                ' The promo code lookup runs before the transaction properties are set on the
                ' promo manager; only the DeleteByPromoCode calls after that see them.
                Dim spcList As List(Of WC_EventSignUpEventPricePromoCode) = objPromoCodeMgr.GetEventSignUpEventPricePromoCodeBySignUpIDs(lstSignUpIDsThatCanDelete)
                objPromoCodeMgr.TransactionConnection = TransactionConnection
                objPromoCodeMgr.TransactionObject = TransactionObject
                spcList.ForEach(Sub(x) objPromoCodeMgr.DeleteByPromoCode(x.EventID, x.ProfileID, x.PromoCode))

                ' Certification activity is found through EventAttendees by sign-up ID, so this
                ' statement has to run before the attendee rows are deleted; after that, its
                ' subquery would match nothing.
                Dim strSQLDeleteCertificationActivity As String = "DELETE CertificationActivity WHERE EventAttendeeID In ( Select AttendeeID From EventAttendees Where EventSignUpID In ( " & _
                    WC_ListHelper.ConvertListOfIntegerToCSV(lstSignUpIDsThatCanDelete) & "))"
                ' One batch removes the sign-ups, their attendees' certification activity, the
                ' attendees and the custom field responses, in that order, each filtered by the
                ' same list of allowed IDs.
                strSQL = "Delete From EventSignUps Where EventSignUpID In ( " & _
                    WC_ListHelper.ConvertListOfIntegerToCSV(lstSignUpIDsThatCanDelete) & "); " & strSQLDeleteCertificationActivity & " ; " & _
                    "Delete From EventAttendees Where EventSignUpID In ( " & _
                    WC_ListHelper.ConvertListOfIntegerToCSV(lstSignUpIDsThatCanDelete) & "); " & _
                     "Delete From EventCustomRegFieldResponses Where SignUpID In ( " & _
                    WC_ListHelper.ConvertListOfIntegerToCSV(lstSignUpIDsThatCanDelete) & ")"
                If TransactionConnection IsNot Nothing Then
                    clsData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)

                Else
                    clsData.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
                End If
            End If

            clsData.Dispose()
            ' The message lines are joined with vbCrLf in this order: a heading that depends on
            ' whether anything was deleted, one reason for each blocked ID, then the invoice
            ' section. For example, with 10 blocked and 11 deleted and linked to invoice 500, the
            ' lines are the partial-success heading, the reason for 10, the "Additionally" line,
            ' then "#500".
            If lstErrorMessages.Count > 0 Then
                If lstSignUpIDsThatCanDelete.Count > 0 Then
                    lstErrorMessages.Insert(0, "Event Sign Up(s) were successfully deleted, but the following Event Sign Ups were Not:")
                Else
                    lstErrorMessages.Insert(0, "The following Event Sign Ups were not deleted:")
                End If
            End If
            ' Linked invoices alone still lead to an exception, even when every requested sign-up
            ' was deleted, so the caller receives the refund and adjustment reminder through that
            ' exception.
            If lstInvoiceNumsWithSignUpsBeingDeleted.Count > 0 Then
                If lstErrorMessages.Count > 0 Then
                    lstErrorMessages.Add(vbCrLf & "Additionally the sign ups you deleted were linked to the following Invoices:")
                Else
                    lstErrorMessages.Add("The sign ups you deleted were linked to invoices. Please remember to issue any necessary refunds from the credit processing screen or make adjustments to the invoice and payment records of the following Invoices:")
                End If
                ' Each invoice number gets a leading # and its own line; for example, 500 and 501
                ' become "#500", a new line, then "#501".
                lstErrorMessages.Add("#" & String.Join(vbCrLf & "#", lstInvoiceNumsWithSignUpsBeingDeleted))
            End If
            If lstErrorMessages.Count > 0 Then
                Throw New Exception(String.Join(vbCrLf, lstErrorMessages))
            End If
        Catch objException As Exception
            Throw objException
        End Try
    End Sub

    ''' <summary>
    ''' Gives as True or False what ReasonSignUpWillNotDelete gives as text. It returns False as
    ''' soon as one unposted line item for the sign-up still has an amount due above zero after
    ''' rounding to cents. Posted line items never block, and a sign-up with no line items returns
    ''' True.
    ''' </summary>
    Public Function CanDeleteSignup(intSignUpID As Integer) As Boolean
        Dim dt As New DataTable
        Dim clsData As WC_Data = InitializeDataAccessLayer()
        Dim strSQL As String = "Select LineItemID From InvoiceLineItem Where EventSignUpID = @eventsignupid"
        Dim Params As List(Of SqlParameter) = New List(Of SqlParameter)
        Params.Add(New SqlParameter("@eventsignupid", intSignUpID))
        ' Queries through this manager's TransactionObject and TransactionConnection properties.
        clsData.GetDataAdapter(strSQL, Me.TransactionObject, Me.TransactionConnection, CommandType.Text, Params).Fill(dt)
        clsData.Dispose()
        Dim objInvMgr As New WC_InvoiceLineItemManager
        Dim res As Boolean = True
        For Each dr As DataRow In dt.Rows
            Dim intLineItemID As Integer = dr("LineItemID")
            'Allow deletion only if the associated invoice has a balance of zero
            'unposted payments line items no longer need to be an exception
            If Not WC_InvoiceLineItemManager.InvoiceLineItemIsPosted(intLineItemID, Me.TransactionConnection, Me.TransactionObject) Then
                'Determine the amount due for the invoice line item
                Dim dblLineItemAmountDue As Double = objInvMgr.GetAdjustedAmountDue(intLineItemID)
                ' Rounding to two places keeps tiny leftovers from blocking: 0.004 rounds to 0 and
                ' allows deletion, while 0.01 stays above 0 and blocks it. A negative amount due
                ' also allows it.
                If System.Math.Round(dblLineItemAmountDue, 2) > 0 Then
                    res = False
                    Exit For
                End If
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Returns an empty string when the sign-up may be deleted, otherwise a message about the first
    ''' line item that blocks it; DeleteSignUps treats any non-blank result as a block. The blocking
    ''' rules are the same as in CanDeleteSignup.
    ''' </summary>
    Public Function ReasonSignUpWillNotDelete(intSignUpID As Integer) As String
        Dim dt As New DataTable
        Dim clsData As WC_Data = InitializeDataAccessLayer()
        'Do not let signups with a posted payment, an uninvoiced payment, or uninvoiced signups be deleted.
        Dim strSQL As String = "Select LineItemID, InvoiceNum From InvoiceLineItem Where EventSignUpID = @eventsignupid"
        Dim Params As List(Of SqlParameter) = New List(Of SqlParameter)
        Params.Add(New SqlParameter("@eventsignupid", intSignUpID))
        ' Reads with this manager's own transaction properties, not the connection and transaction
        ' passed to DeleteSignUps.
        clsData.GetDataAdapter(strSQL, Me.TransactionObject, Me.TransactionConnection, CommandType.Text, Params).Fill(dt)
        clsData.Dispose()
        Dim objInvMgr As New WC_InvoiceLineItemManager
        Dim strRes As String = ""
        For Each dr As DataRow In dt.Rows
            Dim intLineItemID As Integer = dr("LineItemID")
            Dim intInvoiceNum As Integer = dr("InvoiceNum")
            'Allow deletion only if the associated invoice has a balance of zero
            'unposted payments line items no longer need to be an exception
            If Not WC_InvoiceLineItemManager.InvoiceLineItemIsPosted(intLineItemID, Me.TransactionConnection, Me.TransactionObject) Then
                'Determine the amount due for the invoice line item
                Dim dblLineItemAmountDue As Double = objInvMgr.GetAdjustedAmountDue(intLineItemID)
                'Round to account for any minute difference resulting from division
                If System.Math.Round(dblLineItemAmountDue, 2) > 0 Then
                    ' The invoice number chooses the message: above 0 names the invoice and asks
                    ' for its balance to be cleared, while 0 or less means the line item is on no
                    ' invoice, so only deleting the line item is suggested.
                    If intInvoiceNum > 0 Then
                        strRes = String.Format("Event sign up #{0} you have attempted to delete is linked to Invoice #{1}.  This invoice has an outstanding balance.  Please delete the invoice line item or adjust the invoice and payment records to zero before deleting the sign up record.", intSignUpID, intInvoiceNum)
                    Else
                        strRes = String.Format("Event Sign Up #{0} has an associated invoice line item.  Please delete the invoice line item before deleting the sign up record.", intSignUpID)
                    End If
                    ' Only the first blocking line item is reported, so a sign-up with several
                    ' unpaid line items still yields one message.
                    Exit For
                End If
            End If
        Next
        Return strRes
    End Function

End Class
