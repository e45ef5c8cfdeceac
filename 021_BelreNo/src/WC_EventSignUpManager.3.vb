' Builds event sign-up notification email HTML for real sign-ups and for a sample preview, and
' lists who should receive it. It also reads invoice totals, line items and invoices for sets of
' sign-up IDs, creates a profile from a sign-up, prices custom registration field responses and
' splits them into invoice line items. Most loaders first collect sign-up IDs with a light query,
' close that reader, and then pass the IDs to GetEventSignUpsList, which does the full row
' mapping. Lookups used during a save check TransactionConnection so they run inside the caller's
' transaction when one is open.
Imports Quartz
Imports WelviNo
Imports WelviNo.WC_DataStructureBase

Partial Public Class WC_EventSignUpManager
    Inherits WC_DataManagerBase

#Region "Email / Notifications Related"
    ''' <summary>
    ''' Loads the sign-ups by ID and renders them through
    ''' GetEventSignUpNotificationEmailHTMLFromSignUps. ProposedConfirmationMessage is passed
    ''' through unchanged and defaults to empty.
    ''' </summary>
    Public Function GetEventSignUpNotificationEmailHTML(EventSignUpIDs As List(Of Integer), Optional ProposedConfirmationMessage As String = "") As String
        ' These flags are set on this manager instance before the load below. This method does not
        ' reset them, so later loads through the same instance still see them as True.
        IncludeAttendeesInDataMapping = True
        IncludeCustomFieldResponsesInDataMapping = True

        IncludeEventInDataMapping = True
        IncludeEventPriceInDataMapping = True
        IncludeEventPriceCreditTypeInDataMapping = True

        Dim EventSignUps As List(Of WC_EventSignUp) = Me.GetEventSignUpsList(EventSignUpIDs)

        Dim NotificationEmailHTML As String = Me.GetEventSignUpNotificationEmailHTMLFromSignUps(EventSignUps, ProposedConfirmationMessage)

        Return NotificationEmailHTML
    End Function

    ''' <summary>
    ''' Renders the notification for an event that may have no registrations yet. It builds one
    ''' sample sign-up per event price item, using placeholder personal details and the
    ''' association's own postal address. If the event has no price items, the list passed on is
    ''' empty.
    ''' </summary>
    Public Function GetEventSignUpNotificationEmailPreview(EventID As Integer, Optional ProposedConfirmationMessage As String = "") As String
        ' IncludeEventItemsInDataMapping is set so that EventItems is filled. The loop below
        ' depends on EventItems for its sample sign-ups and their prices.
        Dim Event_WithPrices As WC_Event = New WC_EventManager() With {.ConnectionString = Me.ConnectionString, .IncludeEventItemsInDataMapping = True}.GetEventWithEventItemsSponsorsPromoCodesSignUpNotificationsRegFieldsAndAttendees(EventID)
        Dim AssociationInfo As WC_AssociationInfo = New WC_AssociationInfoManager() With {.ConnectionString = Me.ConnectionString}.GetAssociationInfo()

        Dim fakeSignUps As New List(Of WC_EventSignUp)

        ' The counter starts at the item count and drops by one per item, so the sample IDs are
        ' distinct and sit just below Int32.MaxValue. For example, with 3 price items the IDs are
        ' MaxValue-3, MaxValue-2 and MaxValue-1.
        Dim fakeSignUpIDCounter As Integer = Event_WithPrices.EventItems.Count
        For Each eventPriceItem As WC_EventPrice In Event_WithPrices.EventItems
            Dim fakeSignUp As New WC_EventSignUp()
            fakeSignUp.EventSignUpID = Int32.MaxValue - fakeSignUpIDCounter
            fakeSignUp.EventID = EventID
            fakeSignUp.EventPriceID = eventPriceItem.EventPriceID
            fakeSignUp.EventPrice = eventPriceItem
            fakeSignUp.FName = "John"
            fakeSignUp.LName = "Smith"
            fakeSignUp.Address1 = AssociationInfo.Address1
            fakeSignUp.Address2 = AssociationInfo.Address2
            fakeSignUp.City = AssociationInfo.City
            fakeSignUp.State = AssociationInfo.State
            fakeSignUp.Zip = AssociationInfo.Zip
            fakeSignUp.ZipExt = AssociationInfo.ZipExt
            fakeSignUp.Email = "jsmith@gmail.com"
            fakeSignUp.Phone = "555-5555"
            fakeSignUp.Quantity = 1
            ' Quantity is 1, so the sample amount is exactly one unit price.
            fakeSignUp.Amount = eventPriceItem.UnitPrice
            ' Each sample sign-up gets one attendee with the same name and address. This gives the
            ' template attendee data to render, but the attendee has no email.
            Dim fakeAttendee As New WC_EventAttendee()
            fakeAttendee.FName = "John"
            fakeAttendee.LName = "Smith"
            fakeAttendee.Address1 = AssociationInfo.Address1
            fakeAttendee.Address2 = AssociationInfo.Address2
            fakeAttendee.City = AssociationInfo.City
            fakeAttendee.State = AssociationInfo.State
            fakeAttendee.Zip = AssociationInfo.Zip
            fakeAttendee.ZipExt = AssociationInfo.ZipExt
            fakeSignUp.AttendeesForSignUp.Add(fakeAttendee)
            fakeSignUps.Add(fakeSignUp)
            fakeSignUpIDCounter -= 1
        Next

        Dim NotificationEmailHTML As String = Me.GetEventSignUpNotificationEmailHTMLFromSignUps(fakeSignUps, ProposedConfirmationMessage)

        Return NotificationEmailHTML
    End Function

    ''' <summary>
    ''' Only EventSignUpID is taken from each passed object, and the records are then reloaded from
    ''' the database by the ID overload. Unsaved edits on the passed objects therefore do not appear
    ''' in the HTML.
    ''' </summary>
    Public Function GetEventSignUpNotificationEmailHTML(EventSignUps As List(Of WC_EventSignUp), Optional ProposedConfirmationMessage As String = "") As String
        Dim EventSignUpIDs As List(Of Integer) = New List(Of Integer)()

        For Each signUp As WC_EventSignUp In EventSignUps
            EventSignUpIDs.Add(signUp.EventSignUpID)
        Next

        Dim NotificationEmailHTML As String = Me.GetEventSignUpNotificationEmailHTML(EventSignUpIDs, ProposedConfirmationMessage)

        Return NotificationEmailHTML
    End Function

    ''' <summary>
    ''' Returns the recipients in this order: the registrant, the event's assigned user, then each
    ''' notification address configured for the event. Duplicate addresses are not removed.
    ''' </summary>
    Public Function GetEmailAddressesToSendEventSignUpNotificationTo(EventSignUpID As Integer) As List(Of WC_EmailRecipient)
        Dim EmailAddresses As List(Of WC_EmailRecipient) = New List(Of WC_EmailRecipient)()

        ' A fresh manager is used, so mapping flags set on this instance do not carry over to this
        ' load.
        Dim EventSignUpManager As WC_EventSignUpManager = New WC_EventSignUpManager()
        EventSignUpManager.ConnectionString = Me.ConnectionString

        Dim EventManager As WC_EventManager = New WC_EventManager()
        EventManager.ConnectionString = Me.ConnectionString

        Dim UserManager As WC_UserManager = New WC_UserManager()
        UserManager.ConnectionString = Me.ConnectionString

        Dim SignUpNotificationManager As WC_EventSignUpNotificationManager = New WC_EventSignUpNotificationManager()
        SignUpNotificationManager.ConnectionString = Me.ConnectionString

        ' GetEventSignUp returns a blank sign-up instead of Nothing when the ID is not positive or
        ' not found.
        Dim EventSignUp As WC_EventSignUp = EventSignUpManager.GetEventSignUp(EventSignUpID)
        Dim EventItem As WC_Event = EventManager.GetEvent(EventSignUp.EventID)
        Dim EventAssignedUser As WC_User = UserManager.GetUser(EventItem.AssignedTo)

        Dim registrantAddress As WC_EmailRecipient = New WC_EmailRecipient(EventSignUp.Email)
        EmailAddresses.Add(registrantAddress)

        Dim eventAssignedUserAddress As WC_EmailRecipient = New WC_EmailRecipient(EventAssignedUser.Email)
        EmailAddresses.Add(eventAssignedUserAddress)

        For Each notification As WC_EventSignUpNotification In SignUpNotificationManager.GetEventSignUpNotificationsForEventID(EventItem.EventId)
            Dim Notificationaddress As WC_EmailRecipient = New WC_EmailRecipient(notification.Email)
            EmailAddresses.Add(Notificationaddress)
        Next

        Return EmailAddresses
    End Function
#End Region

#Region "Payment and Invoice Information"
    ''' <summary>
    ''' Sums AdjustedLineItemAmount from Invoice_View for these sign-ups, counting only rows whose
    ''' revenue item has TaxType 1.
    ''' </summary>
    Public Function GetInvoicedTaxAmountForEventSignUps(EventSignUpIDs As List(Of Integer)) As Double
        Dim TaxAmount As Double = 0

        Try
            ' An empty list returns 0 without querying, since an empty "in ()" list is not valid
            ' SQL.
            If EventSignUpIDs.Count > 0 Then
                Dim InvoiceTaxSQL As String = "select sum(AdjustedLineItemAmount) from Invoice_View" & " " &
                                   "Where InvoicelineItem_EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs, False) & ")" & " " &
                                   "and RevenueItems_TaxType = 1"

                Dim data As WC_Data = New WC_Data("")

                TaxAmount = data.ExecuteScalarCommand(InvoiceTaxSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

                data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return TaxAmount
    End Function

    ''' <summary>
    ''' Sums AdjustedPaymentAmount across every Invoice_View row tied to these sign-ups, with no
    ''' tax-type filter. An empty list returns 0.
    ''' </summary>
    Public Function GetAmountPaidForEventSignUps(EventSignUpIDs As List(Of Integer)) As Double
        Dim PaymentAmount As Double = 0

        Try
            If EventSignUpIDs.Count > 0 Then
                Dim InvoiceAmountPaidSQL As String = "select sum(AdjustedPaymentAmount) from Invoice_View" & " " &
                                   "Where InvoicelineItem_EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs, False) & ")" & " "

                Dim data As WC_Data = New WC_Data("")

                PaymentAmount = data.ExecuteScalarCommand(InvoiceAmountPaidSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

                data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return PaymentAmount
    End Function

    ''' <summary>
    ''' Uses the same row selection as the paid total, but sums AdjustedAmountDue. The result is
    ''' returned in the variable named PaymentAmount.
    ''' </summary>
    Public Function GetAmountDueForEventSignUps(EventSignUpIDs As List(Of Integer)) As Double
        Dim PaymentAmount As Double = 0

        Try
            If EventSignUpIDs.Count > 0 Then
                Dim InvoiceAmountPaidSQL As String = "select sum(AdjustedAmountDue) from Invoice_View" & " " &
                                   "Where InvoicelineItem_EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs, False) & ")" & " "

                Dim data As WC_Data = New WC_Data("")

                PaymentAmount = data.ExecuteScalarCommand(InvoiceAmountPaidSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

                data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return PaymentAmount
    End Function

    ''' <summary>
    ''' Reads the invoice number of every line item linked to these sign-ups, then loads those
    ''' invoices through WC_InvoiceManager.
    ''' </summary>
    Public Function GetInvoicesForEventSignUps(EventSignUpIDs As List(Of Integer)) As List(Of WC_Invoice)
        Dim Invoices As List(Of WC_Invoice) = New List(Of WC_Invoice)()

        Try
            If EventSignUpIDs.Count > 0 Then
                Dim InvoiceList As List(Of Integer) = New List(Of Integer)()
                ' A sign-up with several line items on one invoice adds that invoice number more
                ' than once. The number list is not de-duplicated before GetInvoiceList.
                Dim InvoicesSQL As String = "select InvoicelineItem.InvoiceNum From InvoicelineItem Where EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs, False) & ")"

                Dim data As WC_Data = New WC_Data("")
                data.OpenDataReader(InvoicesSQL, CommandType.Text, Nothing)

                While (data.DataReader.Read())
                    InvoiceList.Add(data.DataReader.GetInt32(0))
                End While

                ' The reader is closed and disposed before the invoice manager runs its own
                ' queries.
                data.CloseDataReader()
                data.Dispose()

                Dim invoiceManager As WC_InvoiceManager = New WC_InvoiceManager("") With {.ConnectionString = Me.ConnectionString}
                Invoices = invoiceManager.GetInvoiceList(InvoiceList)
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return Invoices
    End Function
#End Region

#Region "Profile Related functions"
    ''' <summary>
    ''' Turns the sign-up's contact data into a new profile and links the sign-up to it. A non-blank
    ''' OrgName produces an organization profile with blank first and last names. Otherwise it
    ''' produces an individual profile with trimmed names. The sign-up's Phone goes to WorkPhone.
    ''' </summary>
    Public Function CreateProfileFromEventSignUpID(EventSignUpID As Integer) As Integer
        Dim ProfileID As Integer = 0

        Dim EventSignUp As WC_EventSignUp = Me.GetEventSignUp(EventSignUpID)
        Dim profileManager As WC_ProfileManager = New WC_ProfileManager()
        profileManager.ConnectionString = Me.ConnectionString

        Dim profile As WC_Profile = New WC_Profile()
        profile.Address1 = EventSignUp.Address1
        profile.Address2 = EventSignUp.Address2
        profile.City = EventSignUp.City
        profile.Email = EventSignUp.Email
        profile.Ext = EventSignUp.Ext
        profile.FirstName = ""
        profile.LastName = ""
        profile.OrgName = ""

        If (String.IsNullOrWhiteSpace(EventSignUp.OrgName)) Then
            profile.OrgInd = False
            profile.FirstName = If(String.IsNullOrWhiteSpace(EventSignUp.FName), "", EventSignUp.FName.Trim())
            profile.LastName = If(String.IsNullOrWhiteSpace(EventSignUp.LName), "", EventSignUp.LName.Trim())
        Else
            profile.OrgInd = True
            profile.OrgName = If(String.IsNullOrWhiteSpace(EventSignUp.OrgName), "", EventSignUp.OrgName.Trim())
        End If

        profile.WorkPhone = EventSignUp.Phone
        profile.Prefix = EventSignUp.Prefix
        profile.State = EventSignUp.State
        profile.Suffix = EventSignUp.Suffix
        profile.Zip = EventSignUp.Zip
        profile.ZipExt = EventSignUp.ZipExt
        Dim newProfiles As List(Of Integer) = profileManager.CreateNewRelatedProfilesFromProfileWithOrgAndIndData(profile)

        ' With one returned ID, that ID is used. With two or more, the second is used. For
        ' example, {101, 102} gives 102. With none, ProfileID stays 0.
        If newProfiles.Count > 0 Then
            If (newProfiles.Count = 1) Then
                ProfileID = newProfiles(0)
            Else
                ProfileID = newProfiles(1)
            End If
        End If

        ' This runs even when no profile ID came back, so the sign-up's ProfileID is then written
        ' as 0.
        UpdateEventSignUpProfileID(EventSignUpID, ProfileID, False)

        Return ProfileID
    End Function
#End Region

#Region "Event Sign up item Split Line item Related Functions"
    ''' <summary>
    ''' Adds up the price of the option chosen in each custom registration field response, covering
    ''' both the sign-up's own responses and every attendee's responses. For example, a 10.00 option
    ''' on the sign-up plus a 5.00 option for each of two attendees gives 20.00. Unlike the split
    ''' below, zero and negative option amounts are included in the sum.
    ''' </summary>
    Private Function GetCustomRegFieldResponseTotalFromEventSignUp(EventSignUp As WC_EventSignUp) As Double
        Dim ResponseSum As Double = 0

        For Each Response As WC_EventCustomRegFieldResponse In EventSignUp.CustomRegFieldResponses
            Dim IncludeInInvoiceCreation As Boolean = False

            Dim CustomRegField As WC_EventCustomRegField = New WC_EventCustomRegField()
            Dim CustomRegFieldManager As WC_EventCustomRegFieldManager = New WC_EventCustomRegFieldManager()
            CustomRegField = CustomRegFieldManager.GetEventCustomRegField(Response.EventCustomRegFieldID)

            ' A field counts when it is tied to the sign-up's price, or when its EventPriceID is
            ' 0, which means it applies to every price.
            If CustomRegField.EventPriceID = EventSignUp.EventPriceID OrElse CustomRegField.EventPriceID = 0 Then
                IncludeInInvoiceCreation = True
            End If

            If IncludeInInvoiceCreation Then
                Dim CustomRegFieldAvailValueManager As WC_EventCustomRegFieldAvailValueManager = New WC_EventCustomRegFieldAvailValueManager()
                Dim CustomRegFieldAvailValues As List(Of WC_EventCustomRegFieldAvailValue) = New List(Of WC_EventCustomRegFieldAvailValue)()
                CustomRegFieldAvailValues = CustomRegFieldAvailValueManager.GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(Response.EventCustomRegFieldID)
                For Each availValue As WC_EventCustomRegFieldAvailValue In CustomRegFieldAvailValues
                    ' The response stores the chosen option's ID. Only the first matching option
                    ' is added.
                    If availValue.ID = Response.EventCustomRegFieldAvailValuesID Then
                        ResponseSum += availValue.Amount
                        Exit For
                    End If
                Next
            End If
        Next

        ' Attendee fields are checked against the sign-up's EventPriceID, not against anything on
        ' the attendee.
        For Each Attendee As WC_EventAttendee In EventSignUp.AttendeesForSignUp
            For Each Response As WC_EventCustomRegFieldResponse In Attendee.CustomRegFieldResponses
                Dim IncludeInInvoiceCreation As Boolean = False

                Dim CustomRegField As WC_EventCustomRegField = New WC_EventCustomRegField()
                Dim CustomRegFieldManager As WC_EventCustomRegFieldManager = New WC_EventCustomRegFieldManager()
                CustomRegField = CustomRegFieldManager.GetEventCustomRegField(Response.EventCustomRegFieldID)

                ' Same rule as above: the field must match the sign-up's price or have
                ' EventPriceID 0.
                If CustomRegField.EventPriceID = EventSignUp.EventPriceID OrElse CustomRegField.EventPriceID = 0 Then
                    IncludeInInvoiceCreation = True
                End If

                If IncludeInInvoiceCreation Then
                    Dim CustomRegFieldAvailValueManager As WC_EventCustomRegFieldAvailValueManager = New WC_EventCustomRegFieldAvailValueManager()
                    Dim CustomRegFieldAvailValues As List(Of WC_EventCustomRegFieldAvailValue) = New List(Of WC_EventCustomRegFieldAvailValue)()
                    CustomRegFieldAvailValues = CustomRegFieldAvailValueManager.GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(Response.EventCustomRegFieldID)
                    For Each availValue As WC_EventCustomRegFieldAvailValue In CustomRegFieldAvailValues
                        If availValue.ID = Response.EventCustomRegFieldAvailValuesID Then
                            ResponseSum += availValue.Amount
                            Exit For
                        End If
                    Next
                End If
            Next
        Next

        Return ResponseSum
    End Function

    ''' <summary>
    ''' Uses the same field and option matching as the total above, but returns one invoice line
    ''' item for each response whose chosen option has a positive amount. Each item is built from
    ''' InvoiceLineItem. For example, option "Lunch" of field "Meal" priced 12.50 yields Descr
    ''' "Meal: Lunch", with Amount and UnitPrice of 12.50.
    ''' </summary>
    Private Function SplitCustomRegFieldInvoiceLineItems(EventSignUp As WC_EventSignUp, InvoiceLineItem As WC_InvoiceLineItem) As List(Of WC_InvoiceLineItem)
        Dim LineItems As List(Of WC_InvoiceLineItem) = New List(Of WC_InvoiceLineItem)()

        For Each Response As WC_EventCustomRegFieldResponse In EventSignUp.CustomRegFieldResponses
            Dim IncludeInInvoiceCreation As Boolean = False

            Dim CustomRegField As WC_EventCustomRegField = New WC_EventCustomRegField()
            Dim CustomRegFieldManager As WC_EventCustomRegFieldManager = New WC_EventCustomRegFieldManager()
            CustomRegField = CustomRegFieldManager.GetEventCustomRegField(Response.EventCustomRegFieldID)

            If CustomRegField.EventPriceID = EventSignUp.EventPriceID OrElse CustomRegField.EventPriceID = 0 Then
                IncludeInInvoiceCreation = True
            End If

            If IncludeInInvoiceCreation Then
                Dim CustomRegFieldAvailValueManager As WC_EventCustomRegFieldAvailValueManager = New WC_EventCustomRegFieldAvailValueManager()
                Dim CustomRegFieldAvailValues As List(Of WC_EventCustomRegFieldAvailValue) = New List(Of WC_EventCustomRegFieldAvailValue)()
                CustomRegFieldAvailValues = CustomRegFieldAvailValueManager.GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(Response.EventCustomRegFieldID)
                For Each availValue As WC_EventCustomRegFieldAvailValue In CustomRegFieldAvailValues
                    If availValue.ID = Response.EventCustomRegFieldAvailValuesID AndAlso availValue.Amount > 0 Then
                        Dim lineItemToAdd As WC_InvoiceLineItem = New WC_InvoiceLineItem()
                        ' The line item starts from CloneObject of the template. Its Adjustments
                        ' are then replaced with an empty list, so no template adjustments are
                        ' carried onto the custom field charge.
                        lineItemToAdd = CType(CloneObject(InvoiceLineItem), WC_InvoiceLineItem)
                        lineItemToAdd.Adjustments = New List(Of WC_Adjustment)()
                        lineItemToAdd.Amount = availValue.Amount
                        lineItemToAdd.UnitPrice = availValue.Amount
                        lineItemToAdd.Descr = CustomRegField.FieldName & ": " & availValue.DisplayValue
                        LineItems.Add(lineItemToAdd)
                        Exit For
                    End If
                Next
            End If
        Next

        ' Attendee responses follow the same rule and again compare against the sign-up's
        ' EventPriceID.
        For Each Attendee As WC_EventAttendee In EventSignUp.AttendeesForSignUp
            For Each Response As WC_EventCustomRegFieldResponse In Attendee.CustomRegFieldResponses
                Dim IncludeInInvoiceCreation As Boolean = False

                Dim CustomRegField As WC_EventCustomRegField = New WC_EventCustomRegField()
                Dim CustomRegFieldManager As WC_EventCustomRegFieldManager = New WC_EventCustomRegFieldManager()
                CustomRegField = CustomRegFieldManager.GetEventCustomRegField(Response.EventCustomRegFieldID)

                If CustomRegField.EventPriceID = EventSignUp.EventPriceID OrElse CustomRegField.EventPriceID = 0 Then
                    IncludeInInvoiceCreation = True
                End If

                If IncludeInInvoiceCreation Then
                    Dim CustomRegFieldAvailValueManager As WC_EventCustomRegFieldAvailValueManager = New WC_EventCustomRegFieldAvailValueManager()
                    Dim CustomRegFieldAvailValues As List(Of WC_EventCustomRegFieldAvailValue) = New List(Of WC_EventCustomRegFieldAvailValue)()
                    CustomRegFieldAvailValues = CustomRegFieldAvailValueManager.GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(Response.EventCustomRegFieldID)
                    For Each availValue As WC_EventCustomRegFieldAvailValue In CustomRegFieldAvailValues
                        If availValue.ID = Response.EventCustomRegFieldAvailValuesID AndAlso availValue.Amount > 0 Then
                            Dim lineItemToAdd As WC_InvoiceLineItem = New WC_InvoiceLineItem()
                            lineItemToAdd = CType(CloneObject(InvoiceLineItem), WC_InvoiceLineItem)
                            lineItemToAdd.Adjustments = New List(Of WC_Adjustment)()
                            lineItemToAdd.Amount = availValue.Amount
                            lineItemToAdd.UnitPrice = availValue.Amount
                            lineItemToAdd.Descr = CustomRegField.FieldName & ": " & availValue.DisplayValue
                            LineItems.Add(lineItemToAdd)
                            Exit For
                        End If
                    Next
                End If
            Next
        Next

        Return LineItems
    End Function

    ''' <summary>
    ''' Counts sign-ups in the event whose Email equals the given value exactly as the database
    ''' compares strings.
    ''' </summary>
    Public Function SignUpEmailExists(EventID As Integer, Email As String) As Boolean
        Dim Exists As Boolean = False
        Dim ReturnCount As Integer = 0
        Dim SQL As String = "Select Count(*) From EventSignUps Where EventID = " & EventID.ToString() & " And Email = " & WC_Data.GetStringSQLValue(Email)

        Dim data As New WC_Data("")

        ' When this manager holds a transaction, the count runs on that connection and
        ' transaction, so it also sees rows written earlier in the same transaction.
        If (Not Me.TransactionConnection Is Nothing) Then
            ReturnCount = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Me.TransactionConnection, Me.TransactionObject)
        Else
            ReturnCount = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        End If

        data.Dispose()

        If ReturnCount > 0 Then
            Exists = True
        End If

        Return Exists
    End Function

    ''' <summary>
    ''' Looks up an attendee of the sign-up by last name, first name and email, inside the current
    ''' transaction if one is open.
    ''' </summary>
    Public Function GetAttendeeIDInSignUpForNameAndEmail(SignUpID As Integer, FirstName As String, LastName As String, Email As String) As Integer
        Dim AttendeeID As Integer = 0

        Try
            ' There is no Order By, so when several attendees share the same name and email, Top 1
            ' picks whichever row the database returns first.
            Dim SQL As String = "Select top 1 AttendeeID From EventAttendees Where EventSignUpID = " & SignUpID.ToString() & " And LName = " & WC_Data.GetStringSQLValue(LastName) & "  And FName = " & WC_Data.GetStringSQLValue(FirstName) & " And Email = " & WC_Data.GetStringSQLValue(Email)
            Dim data As New WC_Data("")

            If (Not Me.TransactionConnection Is Nothing) Then
                AttendeeID = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Me.TransactionConnection, Me.TransactionObject)
            Else
                AttendeeID = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return AttendeeID
    End Function

    ''' <summary>
    ''' Finds a sign-up in the event by last name, first name and email, using the open transaction
    ''' if any. With several matches, Top 1 has no ordering, as above.
    ''' </summary>
    Public Function GetEventSignUpIDInEventForNameAndEmail(EventID As Integer, FirstName As String, LastName As String, Email As String) As Integer
        Dim EventSignUpID As Integer = 0

        Try
            Dim SQL As String = "Select top 1 EventSignUpID From EventSignUps Where EventID = " & EventID.ToString() & " And LName = " & WC_Data.GetStringSQLValue(LastName) & "  And FName = " & WC_Data.GetStringSQLValue(FirstName) & " And Email = " & WC_Data.GetStringSQLValue(Email)
            Dim data As New WC_Data("")

            If (Not Me.TransactionConnection Is Nothing) Then
                EventSignUpID = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Me.TransactionConnection, Me.TransactionObject)
            Else
                EventSignUpID = data.ExecuteScalarCommand(SQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return EventSignUpID
    End Function
#End Region

    ''' <summary>
    ''' Sets each line item's payment amount to its Amount plus the sum of its adjustment amounts,
    ''' rounded to 2 decimals. For example, 100 with adjustments -10 and -5.333 gives 84.67. Every
    ''' line item must have a non-null PaymentObjectToUseWhenCreatingInvoicePayments.
    ''' </summary>
    Private Sub CorrectPaymentAmountsForCustomFieldLineItems(ByRef Invoice As WC_Invoice)
        For Each LineItem As TeltaTia.WC_InvoiceLineItem In Invoice.InvoiceLineItems
            Dim adjustmentAmountSum As Double = 0.0
            ' Missing adjustments count as 0.
            If LineItem.Adjustments IsNot Nothing Then
                adjustmentAmountSum = LineItem.Adjustments.Sum(Function(x) x.AdjustmentAmount)
            End If
            ' Math.Round with two digits uses .NET's default round-half-to-even rule.
            LineItem.PaymentObjectToUseWhenCreatingInvoicePayments.Amount = Math.Round(LineItem.Amount + adjustmentAmountSum, 2)
        Next
    End Sub

    ''' <summary>
    ''' Main loader that the other lookups in this file feed into. An empty ID list returns an empty
    ''' list without querying. The query has no Order By, so results are not guaranteed to follow
    ''' the order of the ID list. The WC_Data object is disposed in Finally, even when an error
    ''' occurs.
    ''' </summary>
    Public Function GetEventSignUpsList(EventSignUpIDs As List(Of Integer)) As List(Of WC_EventSignUp)
        Dim EventSignUps As New List(Of WC_EventSignUp)()

        Dim data As New WC_Data("")

        Try
            If EventSignUpIDs.Count > 0 Then
                'get a list of EventSignUps together with the invoice number of each signup (0 if none)
                Dim SQL As String = "Select *, ISNULL((Select Top 1 InvoiceLineItem.InvoiceNum From InvoiceLineItem Where InvoiceLineItem.EventSignUpID = EventSignUps.EventSignUpID), 0) as InvoiceNum From EventSignUps Where EventSignUpID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventSignUpIDs, False) & ")"

                data.OpenDataReader(SQL, CommandType.Text, Nothing)

                While data.DataReader.Read()
                    Dim eventSignUp As New WC_EventSignUp()
                    MapDataReaderToObject(data.DataReader, eventSignUp)
                    ' This records the freshly mapped values as the object's original property
                    ' values, before the object is returned to callers who may change it.
                    eventSignUp.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    EventSignUps.Add(eventSignUp)
                End While

                data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return EventSignUps
    End Function

    ''' <summary>
    ''' Reads the event's sign-up IDs and closes that reader, then loads the full records through
    ''' GetEventSignUpsList. An event with no sign-ups gives an empty list.
    ''' </summary>
    Public Function GetEventSignUpsFromEventID(EventID As Integer) As List(Of WC_EventSignUp)
        Dim EventSignUps As New List(Of WC_EventSignUp)()

        Dim data As New WC_Data("")

        Try
            Dim EventSignUpIDs As New List(Of Integer)

            Dim sql As String = "Select EventSignUps.EventSignUpID From EventSignUps Where EventID = " & EventID.ToString()

            data.OpenDataReader(sql, CommandType.Text, Nothing)

            While data.DataReader.Read()
                EventSignUpIDs.Add(data.DataReader.GetInt32(0))
            End While

            data.CloseDataReader()

            EventSignUps = Me.GetEventSignUpsList(EventSignUpIDs)
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return EventSignUps
    End Function

    ''' <summary>
    ''' Works the same way as the event lookup, but selects by ProfileID.
    ''' </summary>
    Public Function GetEventSignUpsFromProfileID(ProfileID As Integer) As List(Of WC_EventSignUp)
        Dim EventSignUps As New List(Of WC_EventSignUp)()

        Dim data As New WC_Data("")

        Try
            Dim EventSignUpIDs As New List(Of Integer)

            Dim sql As String = "Select EventSignUps.EventSignUpID From EventSignUps Where ProfileID = " & ProfileID.ToString()

            data.OpenDataReader(sql, CommandType.Text, Nothing)

            While data.DataReader.Read()
                EventSignUpIDs.Add(data.DataReader.GetInt32(0))
            End While

            data.CloseDataReader()

            EventSignUps = Me.GetEventSignUpsList(EventSignUpIDs)
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return EventSignUps
    End Function

    ''' <summary>
    ''' Matches only events whose EventDate is strictly later than the current local date, so an
    ''' event happening today is left out.
    ''' </summary>
    Public Function GetUpcomingEventSignUpsFromProfileID(ProfileID As Integer) As List(Of WC_EventSignUp)
        Dim EventSignUps As New List(Of WC_EventSignUp)()

        Dim data As New WC_Data("")

        Try
            Dim EventSignUpIDs As New List(Of Integer)

            Dim sql As String = "Select EventSignUps.EventSignUpID From EventSignUps Inner Join EventList On EventSignUps.EventID = EventList.EventID Where EventList.EventDate > " & WC_Data.GetDateSQLValue(Date.Today) & " And EventSignUps.ProfileID = " & ProfileID.ToString()

            data.OpenDataReader(sql, CommandType.Text, Nothing)

            While data.DataReader.Read()
                EventSignUpIDs.Add(data.DataReader.GetInt32(0))
            End While

            data.CloseDataReader()

            EventSignUps = Me.GetEventSignUpsList(EventSignUpIDs)
        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try

        Return EventSignUps
    End Function

    ''' <summary>
    ''' Never returns Nothing. If the ID is zero or negative, or no row matches, it returns a new
    ''' blank WC_EventSignUp. Otherwise it returns the first record loaded through
    ''' GetEventSignUpsList.
    ''' </summary>
    Public Function GetEventSignUp(EventSignUpID As Integer) As WC_EventSignUp
        Dim EventSignUp As New WC_EventSignUp()

        If (EventSignUpID > 0) Then
            Dim EventSignUps As New List(Of WC_EventSignUp)()

            Dim data As New WC_Data("")

            Try
                Dim EventSignUpIDs As New List(Of Integer)
                EventSignUpIDs.Add(EventSignUpID)

                EventSignUps = Me.GetEventSignUpsList(EventSignUpIDs)

                If EventSignUps.Count > 0 Then
                    EventSignUp = EventSignUps(0)
                End If
            Catch ex As Exception
                Throw ex
            Finally
                data.Dispose()
            End Try
        End If

        Return EventSignUp
    End Function

End Class
