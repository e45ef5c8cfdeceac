' Loads event sign-up records from SQL Server and turns them into rows, totals and WC_EventSignUp
' objects for the rest of the sign-up manager. MapDataReaderToObject copies whichever columns the
' current reader row has onto a sign-up. Depending on the manager's Include flags, it then loads
' the related event, price, attendees and custom field responses through other managers that share
' this manager's ConnectionString. The invoice helpers return either a joined DataTable or a
' summed amount due. The member queries find profiles with no sign-up for an event, either as full
' profile objects or as name/email/ID triples.
#Region " Imports "

Imports WelviNo

Imports System.Data.SqlClient

#End Region

Partial Public Class WC_EventSignUpManager
    Inherits WC_DataManagerBase

#Region " Data Mapping Properties "

#End Region


#Region " Business Process Methods "

#End Region

#Region " Financial Gateway Payment Process "

#End Region

#Region " Reporting Methods "

#End Region

#Region " Miscellaneous Functions "

#End Region


#Region " Data Mapping Methods "

    ''' <summary>
    ''' Returns the sign-up with its price row and revenue item name, for building an invoice. Both
    ''' joins are left outer joins, so the sign-up row still comes back when it has no EventPriceID
    ''' or its price has no matching ItemNum; the price and item columns are then DBNull. If no
    ''' sign-up has this ID, the table is returned with columns but no rows. EventSignUps.* and
    ''' EventPrice.* both contain EventPriceID, and DataAdapter.Fill gives a repeated column name a
    ''' numeric suffix, so callers must read the name that Fill produced.
    ''' </summary>
    Public Function GetEventSignUpDataForInvoiceCreation(ByVal EventSignUpID As Integer) As DataTable

        ' Created directly rather than through InitializeDataAccessLayer, unlike the other methods
        ' here; the Finally block disposes it whether the fill succeeds or throws.
        Dim objData As New WC_Data("")
        Dim dt As New DataTable
        Dim sqlQuery As String

        Try

            sqlQuery = "Select EventSignUps.*, EventPrice.*, RevenueItems.ItemName " &
                       "From EventSignUps " &
                       "Left Outer Join EventPrice ON EventSignUps.EventPriceID  = EventPrice.EventPriceID " &
                       "Left Outer Join RevenueItems ON EventPrice.ItemNum = RevenueItems.ItemNum " &
                       "Where EventSignUps.EventSignUpID = " & EventSignUpID.ToString() & " Order By EventSignUpID Desc"

            ' The query is plain text with no parameter objects; the ID is concatenated in, and
            ' because it is an Integer, only digits and a possible minus sign can reach the SQL.
            Dim ad As SqlDataAdapter = objData.GetDataAdapter(sqlQuery, Nothing, Nothing, CommandType.Text, Nothing)
            ' Fill adds the result's columns and rows to the empty dt, which is returned after the
            ' data object is disposed.
            ad.Fill(dt)

        Catch ex As Exception
            ' Rethrows so the caller sees the failure; the Finally block still runs first, so the
            ' data object is disposed on both paths.
            Throw ex
        Finally
            objData.Dispose()
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' The total is the SQL SUM of AdjustedAmountDue over every Invoice_View row whose line item
    ''' points at this sign-up. For example, two line items of 40.00 and 60.00 give 100. The "&gt;
    ''' 0" test adds nothing for a positive ID, but for an ID of zero or less it matches no rows, so
    ''' SUM yields NULL rather than totalling line items that carry no sign-up.
    ''' </summary>
    Public Function GetEventSignUpAmountDue(ByVal EventSignUpID As Integer) As Double
        ' This retrieves the actual invoice amount due value of an event signup

        Dim Data As WC_Data = InitializeDataAccessLayer()
        Dim SqlQuery As String

        SqlQuery = "Select sum(AdjustedAmountDue) From Invoice_View " &
                   "Where " &
                        "InvoiceLineItem_EventSignUpID > 0 AND " &
                        "InvoiceLineItem_EventSignUpID = " & EventSignUpID.ToString()

        ' ExpectedType.NumberType tells the data layer to treat the scalar as a number; the result
        ' is converted to Double on return.
        Return Data.ExecuteScalarCommand(SqlQuery, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

    End Function

    ''' <summary>
    ''' Maps only the row the reader is on now, so the caller must already have called Read. Each
    ''' column is checked for before it is read, so one method serves both the EventSignUps table
    ''' and the sign-up view: a column the reader lacks leaves that property unchanged rather than
    ''' raising an error. The related-object loading at the end depends on values mapped here, so
    ''' the column mapping must stay ahead of it.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_EventSignUp)


        'EventSignUp_View

        'Properties

        If WC_Data.DataReaderHasColumn("EventSignUpID", DataReader) = True Then
            ' EventSignUpID and EventID are mapped first; the custom field, attendee and event
            ' loads below use them as their keys.
            obj.EventSignUpID = WC_Data.GetDataReaderItemValue("EventSignUpID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then
            obj.EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("FName", DataReader) = True Then
            obj.FName = WC_Data.GetDataReaderItemValue("FName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("LName", DataReader) = True Then
            obj.LName = WC_Data.GetDataReaderItemValue("LName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Phone", DataReader) = True Then
            obj.Phone = WC_Data.GetDataReaderItemValue("Phone", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Ext", DataReader) = True Then
            obj.Ext = WC_Data.GetDataReaderItemValue("Ext", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Email", DataReader) = True Then
            obj.Email = WC_Data.GetDataReaderItemValue("Email", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Address1", DataReader) = True Then
            obj.Address1 = WC_Data.GetDataReaderItemValue("Address1", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Address2", DataReader) = True Then
            obj.Address2 = WC_Data.GetDataReaderItemValue("Address2", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("City", DataReader) = True Then
            obj.City = WC_Data.GetDataReaderItemValue("City", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("State", DataReader) = True Then
            obj.State = WC_Data.GetDataReaderItemValue("State", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Zip", DataReader) = True Then
            obj.Zip = WC_Data.GetDataReaderItemValue("Zip", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ZipExt", DataReader) = True Then
            obj.ZipExt = WC_Data.GetDataReaderItemValue("ZipExt", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Comments", DataReader) = True Then
            obj.Comments = WC_Data.GetDataReaderItemValue("Comments", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("ReminderType", DataReader) = True Then
            obj.ReminderType = WC_Data.GetDataReaderItemValue("ReminderType", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Prefix", DataReader) = True Then
            obj.Prefix = WC_Data.GetDataReaderItemValue("Prefix", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Suffix", DataReader) = True Then
            obj.Suffix = WC_Data.GetDataReaderItemValue("Suffix", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Attendees", DataReader) = True Then
            obj.Attendees = WC_Data.GetDataReaderItemValue("Attendees", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("OrgProfileID", DataReader) = True Then
            obj.OrgProfileID = WC_Data.GetDataReaderItemValue("OrgProfileID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Paid", DataReader) = True Then
            obj.Paid = WC_Data.GetDataReaderItemValue("Paid", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Attended", DataReader) = True Then
            obj.Attended = WC_Data.GetDataReaderItemValue("Attended", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Comp", DataReader) = True Then
            obj.Comp = WC_Data.GetDataReaderItemValue("Comp", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("DoNotInvoice", DataReader) = True Then
            obj.DoNotInvoice = WC_Data.GetDataReaderItemValue("DoNotInvoice", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("EventPriceID", DataReader) = True Then
            obj.EventPriceID = WC_Data.GetDataReaderItemValue("EventPriceID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = WC_Data.GetDataReaderItemValue("Amount", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Quantity", DataReader) = True Then
            obj.Quantity = WC_Data.GetDataReaderItemValue("Quantity", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("OrgInd", DataReader) = True Then
            obj.OrgInd = WC_Data.GetDataReaderItemValue("OrgInd", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("OrgName", DataReader) = True Then
            obj.OrgName = WC_Data.GetDataReaderItemValue("OrgName", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_NameOnCard", DataReader) = True Then
            obj.CC_NameOnCard = WC_Data.GetDataReaderItemValue("CC_NameOnCard", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_BillingAddress", DataReader) = True Then
            obj.CC_BillingAddress = WC_Data.GetDataReaderItemValue("CC_BillingAddress", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_City", DataReader) = True Then
            obj.CC_City = WC_Data.GetDataReaderItemValue("CC_City", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_State", DataReader) = True Then
            obj.CC_State = WC_Data.GetDataReaderItemValue("CC_State", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_Zip", DataReader) = True Then
            obj.CC_Zip = WC_Data.GetDataReaderItemValue("CC_Zip", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_CardNumber", DataReader) = True Then
            obj.CC_CardNumber = WC_Data.GetDataReaderItemValue("CC_CardNumber", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_SecurityCode", DataReader) = True Then
            obj.CC_SecurityCode = WC_Data.GetDataReaderItemValue("CC_SecurityCode", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_MonthExpire", DataReader) = True Then
            obj.CC_MonthExpire = WC_Data.GetDataReaderItemValue("CC_MonthExpire", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_YearExpire", DataReader) = True Then
            obj.CC_YearExpire = WC_Data.GetDataReaderItemValue("CC_YearExpire", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CC_TypeOfCard", DataReader) = True Then
            obj.CC_TypeOfCard = WC_Data.GetDataReaderItemValue("CC_TypeOfCard", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("PaymentOption", DataReader) = True Then
            obj.PaymentOption = WC_Data.GetDataReaderItemValue("PaymentOption", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then
            obj.PaymentTypeID = WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CheckNum", DataReader) = True Then
            obj.CheckNum = WC_Data.GetDataReaderItemValue("CheckNum", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("RefNo", DataReader) = True Then
            obj.RefNo = WC_Data.GetDataReaderItemValue("RefNo", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("SignUpDate", DataReader) = True Then
            obj.SignUpDate = WC_Data.GetDataReaderItemValue("SignUpDate", DataReader)
        End If

        ' VIEW COLUMNS

        If WC_Data.DataReaderHasColumn("SurveyResponseID", DataReader) = True Then
            ' A reader over the plain table has none of these columns, so these properties keep
            ' whatever value obj already had.
            obj.SurveyResponseID = WC_Data.GetDataReaderItemValue("SurveyResponseID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("CommunicateWithProfileID", DataReader) = True Then
            obj.CommunicateWithProfileID = WC_Data.GetDataReaderItemValue("CommunicateWithProfileID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then
            obj.InvoiceNum = WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Reviewed", DataReader) = True Then
            obj.Reviewed = WC_Data.GetDataReaderItemValue("Reviewed", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("RegistrationHeaderID", DataReader) = True Then
            obj.RegistrationHeaderID = WC_Data.GetDataReaderItemValue("RegistrationHeaderID", DataReader)
        End If

        If WC_Data.DataReaderHasColumn("Country", DataReader) = True Then
            obj.Country = WC_Data.GetDataReaderItemValue("Country", DataReader)
        End If

        ' Map Event Custom Reg Field Responses
        If mbol_IncludeCustomFieldResponsesInDataMapping = True Then
            ' Uses obj.EventSignUpID as just mapped; if the reader had no EventSignUpID column,
            ' whatever ID the object already held is used for the lookup.
            Dim CustomFieldResponseManager As New WC_EventCustomRegFieldResponseManager()
            CustomFieldResponseManager.ConnectionString = Me.ConnectionString
            CustomFieldResponseManager.IncludeEventCustomRegFieldInDataMapping = True
            ' The method name implies every custom field is returned, with any response attached,
            ' not only answered ones; this list belongs to the sign-up itself, separate from the
            ' per-attendee responses mapped further down.
            obj.CustomRegFieldResponses = CustomFieldResponseManager.GetAllCustomRegFieldsAndAnyResponsesForEventSignUpID(obj.EventSignUpID)
        End If

        ' Map Event

        If mbol_IncludeEventInDataMapping = True Then
            ' Loaded before the attendees so that the copy onto each attendee below has an event
            ' to copy; if this flag is off, attendees receive whatever obj.Event already held,
            ' possibly Nothing.
            Dim EventManager As New WC_EventManager()
            EventManager.ConnectionString = Me.ConnectionString
            EventManager.IncludeURLInDataMapping = True
            obj.Event = EventManager.GetEvent(obj.EventID)
        End If

        ' Map Event Price
        If mbol_IncludeEventPriceInDataMapping = True Then
            Dim EventPriceManager As New WC_EventPriceManager()
            EventPriceManager.ConnectionString = Me.ConnectionString
            ' Credit types are a third level of nesting and are loaded only when both the price
            ' flag and this flag are set.
            If mbol_IncludeEventPriceCreditTypeInDataMapping = True Then
                EventPriceManager.IncludeEventPriceCECreditTypesInDataMapping = True
            End If
            ' The price is looked up by the EventPriceID mapped from the reader.
            obj.EventPrice = EventPriceManager.GetEventPrice(obj.EventPriceID, False, False)
        End If

        ' Map Attendees for SignUp
        If mbol_IncludeAttendeesInDataMapping = True Then
            ' The attendee list is filled for this sign-up; each nested load below then runs once
            ' per attendee, so the cost of mapping one sign-up grows with its attendee count.
            Dim AttendeeManager As New WC_EventAttendeeManager()
            AttendeeManager.ConnectionString = Me.ConnectionString
            obj.AttendeesForSignUp = AttendeeManager.GetEventAttendeesForEventSignUpID(obj.EventSignUpID)

            If mbol_IncludeCustomFieldResponsesInDataMapping = True Then
                ' A separate response manager from the one used for the sign-up-level responses,
                ' because here the available values for each field are also requested. One
                ' instance is reused for all attendees.
                Dim CustomFieldResponseManager As New WC_EventCustomRegFieldResponseManager()
                CustomFieldResponseManager.ConnectionString = Me.ConnectionString
                CustomFieldResponseManager.IncludeCustomRegFieldAvailValuesInDataMapping = True
                CustomFieldResponseManager.IncludeEventCustomRegFieldInDataMapping = True
                ' Map Custom Field Responses for Each Attendee
                For Each Attendee As WC_EventAttendee In obj.AttendeesForSignUp
                    ' Responses are fetched by the attendee's own AttendeeID, not by the sign-up
                    ' ID.
                    Attendee.CustomRegFieldResponses = CustomFieldResponseManager.GetEventCustomRegFieldResponsesForAttendeeID(Attendee.AttendeeID)
                Next
            End If

            ' Assigns obj.Event to each attendee rather than fetching the event again per
            ' attendee. This only runs inside the attendee block, so it needs
            ' mbol_IncludeAttendeesInDataMapping as well.
            If mbol_IncludeEventInAttendeeDataMapping = True Then
                For Each Attendee As WC_EventAttendee In obj.AttendeesForSignUp
                    Attendee.Event = obj.Event
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finds active members who allow email and have no EventSignUps row for the event. IDs are
    ''' read first, then full profiles are loaded in a single GetProfileList call. For an event with
    ''' no sign-ups, the NOT IN subquery is empty and every active, emailable member is returned.
    ''' </summary>
    Public Function GetMembersNotSignedUpForAnEvent(ByVal EventID As Integer) As List(Of WC_Profile)
        Dim profiles As New List(Of WC_Profile)

        Dim sql As String =
            "Select Profile.ProfileID " &
            "From Profile " &
            "Where Profile.Inactive = 0 " &
            " And Profile.Member = 1 " &
            " And Profile.NoEmail = 0" &
            " And Profile.ProfileID Not In (SELECT DISTINCT EventSignUps.ProfileID FROM EventSignUps WHERE EventSignUps.EventID = " & EventID.ToString() & ")"
        Dim Data As WC_Data = InitializeDataAccessLayer()
        Dim profileIDs As New List(Of Integer)
        Dim profileMgr As New WC_ProfileManager()
        profileMgr.ConnectionString = Me.ConnectionString
        ' Asks the profile manager for its Minimal field list scope when it builds the list.
        profileMgr.DataListMappingFieldListScope = WC_DataManagerBase.DataListObjectMappingFieldListScope.Minimal
        Try
            Data.OpenDataReader(sql, CommandType.Text, Nothing)
            While Data.DataReader.Read()
                profileIDs.Add(Data.DataReader.GetInt32(0))
            End While
            ' All IDs are collected and the reader is closed before the profile load starts, so
            ' the reader is not held open while the profile manager runs its own query.
            Data.CloseDataReader()
            profiles = profileMgr.GetProfileList(profileIDs, "")
        Catch ex As Exception
            Throw ex
        Finally
            ' Disposes the data layer on success and on failure; the rethrown exception reaches
            ' the caller only after this runs.
            Data.Dispose()
        End Try
        Return profiles
    End Function

    ''' <summary>
    ''' Same filter as GetMembersNotSignedUpForAnEvent, but the name, email and ID are read straight
    ''' from the reader into name/value/value triples, with no second profile load. GetString throws
    ''' on a database NULL, so every matching row must have a non-null ReportName and Email, or the
    ''' whole call fails.
    ''' </summary>
    Public Function GetMembersNotSignedUpForAnEventAsNameValueValueList(ByVal EventID As Integer) As List(Of WC_NameValueValue)
        Dim profiles As New List(Of WC_NameValueValue)

        Dim sql As String =
            "Select ReportName, Email, Profile.ProfileID " &
            "From Profile " &
            "Where Profile.Inactive = 0 " &
            " And Profile.Member = 1 " &
            " And Profile.NoEmail = 0" &
            " And Profile.ProfileID Not In (SELECT DISTINCT EventSignUps.ProfileID FROM EventSignUps WHERE EventSignUps.EventID = " & EventID.ToString() & ")"
        Dim Data As WC_Data = InitializeDataAccessLayer()

        Try
            Data.OpenDataReader(sql, CommandType.Text, Nothing)
            While Data.DataReader.Read()
                ' Ordinals 0, 1 and 2 follow the order of the Select list (ReportName, Email,
                ' ProfileID), so reordering that list breaks this line. The email and ID are
                ' passed as Object to match the constructor.
                Dim ProfileInfo As New WC_NameValueValue(Data.DataReader.GetString(0), CType(Data.DataReader.GetString(1), Object), CType(Data.DataReader.GetInt32(2), Object))
                profiles.Add(ProfileInfo)
            End While
            Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return profiles
    End Function

    ''' <summary>
    ''' The comma joins link pv2, the active member holding the relationship (pr.ProfileID), to pv,
    ''' the related profile (pr.RelProfileID). The relationship type is tested through
    ''' InvRelationTypeID against RelationType rows flagged as primary. DISTINCT is needed because a
    ''' profile related to several members yields one join row per relationship; for example, a
    ''' profile related to two members gives two rows but one ID. Organization profiles are excluded
    ''' by the OrgInd = 0 test.
    ''' </summary>
    Public Function GetMembersRelatedProfilesNotSignedUpForAnEvent(ByVal EventID As Integer) As List(Of WC_Profile)
        ' The query returns only non-inactive, non-noemail, related profiles with a primary relationship to an active member
        ' AND that are NOT yet a member of the event (=not an attendee nor has this event as part of one of the signups)'
        Dim profiles As New List(Of WC_Profile)

        Dim sql As String =
            "SELECT DISTINCT pv.Profile_ProfileID " &
            "FROM Profile_View pv, Profile_View pv2, ProfileRelations pr " &
            "WHERE pv.Profile_Inactive = 0 " &
                "AND pv.Profile_NoEmail = 0 " &
                "AND pv.Profile_OrgInd = 0 " &
                "AND pv2.Profile_ProfileId = pr.ProfileID " &
                "AND pv.Profile_ProfileId = pr.RelProfileID " &
                "AND pv2.Profile_Member = 1 " &
                "AND pv2.Profile_Inactive = 0 " &
                "AND pv.Profile_ProfileId NOT IN (SELECT DISTINCT ea.ProfileID FROM EventAttendees ea WHERE ea.EventID = " & EventID.ToString() & ") " &
                "AND pv.Profile_ProfileId NOT IN (SELECT DISTINCT es.ProfileID FROM EventSignUps es WHERE es.EventID = " & EventID.ToString() & ") " &
                "AND pr.InvRelationTypeID IN (SELECT RelationTypeID FROM RelationType WHERE PrimaryRelation = 1)"
        Dim Data As WC_Data = InitializeDataAccessLayer()
        Dim profileIDs As New List(Of Integer)
        Dim profileMgr As New WC_ProfileManager()
        Try

            ' Same two-step pattern as the member query above: the reader collects IDs, is closed,
            ' and GetProfileList then builds the full profiles from them.
            Data.OpenDataReader(sql, CommandType.Text, Nothing)
            While Data.DataReader.Read()
                profileIDs.Add(Data.DataReader.GetInt32(0))
            End While
            Data.CloseDataReader()
            profiles = profileMgr.GetProfileList(profileIDs, "")
        Catch ex As Exception
            Throw ex
        Finally
            Data.Dispose()
        End Try
        Return profiles
    End Function

    ''' <summary>
    ''' Reads and writes mobj_EventManagementFilter directly with no checks or copying, so the
    ''' caller and this manager share the same filter object, and Nothing can be stored.
    ''' </summary>
    Public Property EventManagementFilter() As WC_EventManagementFilter
        Get
            Return mobj_EventManagementFilter
        End Get
        Set(ByVal value As WC_EventManagementFilter)
            mobj_EventManagementFilter = value
        End Set
    End Property

#End Region

End Class
