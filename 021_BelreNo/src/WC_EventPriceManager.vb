' Persists event price records and rebuilds them from the database. Save opens one connection and
' one transaction for a batch, then sends each object to Insert, Update or Delete according to its
' collection state. Those methods build the SQL text by hand and also write the object's aff code
' restriction and CE credit type collections through their own managers. The read methods pass
' every row to MapDataReaderToObject, where the five Include...InDataMapping flags on this
' instance decide which extra lookups run for that row, so the flags must be set before a read.
' GetUnitPrice works separately from storage and picks member, non-member or single pricing for a
' buyer profile.
Imports WelviNo

''' <summary>
''' The inclusion flags below are instance state, so a flag turned on for one read stays on for
''' every later read made through the same manager.
''' </summary>
Public Class WC_EventPriceManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' When True, MapDataReaderToObject loads the parent event through WC_EventManager for every
    ''' mapped row, which costs one extra lookup per row. Defaults to False.
    ''' </summary>
    Private mbol_IncludeEventInDataMapping As Boolean = False
    Property IncludeEventInDataMapping As Boolean
        Get
            Return mbol_IncludeEventInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, mapping fills AffCodeRestrictions for each row. GetEventPrice turns this on when
    ''' IncludeAffCodes is True, and nothing in this class turns it back off.
    ''' </summary>
    Private mbol_IncludeEventPriceAffCodeRestrictionsInDataMapping As Boolean = False
    Property IncludeEventPriceAffCodeRestrictionsInDataMapping As Boolean
        Get
            Return mbol_IncludeEventPriceAffCodeRestrictionsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPriceAffCodeRestrictionsInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, mapping fills CECreditTypes for each row. MapDataReaderToObject reads this
    ''' backing field directly instead of the property. GetEventPrice turns it on when IncludeCEUs
    ''' is True.
    ''' </summary>
    Private mbol_IncludeEventPriceCECreditTypesInDataMapping As Boolean = False
    Property IncludeEventPriceCECreditTypesInDataMapping As Boolean
        Get
            Return mbol_IncludeEventPriceCECreditTypesInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPriceCECreditTypesInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, mapping runs one aggregate query per row to set SoldOut, ItemsRemaining and
    ''' SoldCount from EventSignUps quantities.
    ''' </summary>
    Private mbol_IncludeItemsSoldDataInDataMapping As Boolean = False
    Property IncludeItemsSoldDataInDataMapping As Boolean
        Get
            Return mbol_IncludeItemsSoldDataInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeItemsSoldDataInDataMapping = value
        End Set
    End Property

    ''' <summary>
    ''' When True, mapping loads the custom registration fields for each row through
    ''' WC_EventCustomRegFieldManager.
    ''' </summary>
    Private mbol_IncludeCustomFieldDataInDataMapping As Boolean = False
    Property IncludeCustomFieldDataInDataMapping As Boolean
        Get
            Return mbol_IncludeCustomFieldDataInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeCustomFieldDataInDataMapping = value
        End Set
    End Property


    ''' <summary>
    ''' Stamps both audit dates with the current time, inserts the row, and stores the returned key
    ''' on obj. It then writes any child aff code and credit type records. Save calls it with a
    ''' shared connection and transaction, and it can also be called on its own without them.
    ''' </summary>
    Overloads Sub Insert(ByVal obj As WC_EventPrice, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' DateCreated and DateChanged receive the string form of DateTime.Now.
        ' GetDateSQLValueWithTime then turns them into SQL values that keep the time part.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString

        Try
            ' Every value is concatenated into the command text. Strings go through
            ' GetStringSQLValue with a length argument of 254 for Descr and the two messages and
            ' 10 for the times. Booleans go through GetBooleanSQLValue, and numbers use ToString.
            ' The column list and the VALUES list must stay in the same order, so add any new
            ' column to both at the same position.
            Dim SQLCommand As String = "Insert Into EventPrice(EventID, DateCreated, DateChanged, ItemNum, UnitPrice, " & _
              "BasePrice, FlatFee, Descr, AttendeesForItem, Taxable, IsPublic, IsSponsorShip, MaxItemsAvail, InvoiceDateDue, SurveyID, " & _
              "AttachSurveyTo, MembersOnly, RestrictForAffiliations, Expires, StartDate, EndDate, ShowAsTeaserifRestricted, TeaserMessage, " & _
              "RestrictedMessage, MemberPrice, NonMemberPrice, HasMemberPricing, AllowRelateProfileMemberPrice, DisplayOrder, PaymentTypeID, " &
              "StartTime, EndTime, " &
              "AcceptBillMeLaterPaymentMethod, AcceptPayAtDoorPaymentMethod, AcceptCreditCardPaymentMethod, AcceptPurchaseOrderPaymentMethod, EnablePaymentMethodOverride)" &
               "VALUES(" & obj.EventID.ToString & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & obj.ItemNum.ToString & ", " & obj.UnitPrice.ToString & ", " & obj.BasePrice.ToString & ", " _
               & obj.FlatFee.ToString & ", " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", " & obj.AttendeesForItem.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", " & WC_Data.GetBooleanSQLValue(obj.IsSponsorShip) & ", " & obj.MaxItemsAvail.ToString & ", " _
               & WC_Data.GetDateSQLValue(obj.InvoiceDateDue) & ", " & obj.SurveyID.ToString & ", " & obj.AttachSurveyTo.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", " & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", " & WC_Data.GetDateSQLValue(obj.StartDate) & ", " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " & WC_Data.GetBooleanSQLValue(obj.ShowAsTeaserifRestricted) & ", " & WC_Data.GetStringSQLValue(obj.TeaserMessage, 254) & ", " _
               & WC_Data.GetStringSQLValue(obj.RestrictedMessage, 254) & ", " & obj.MemberPrice.ToString & ", " & obj.NonMemberPrice.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.HasMemberPricing) & ", " & WC_Data.GetBooleanSQLValue(obj.AllowRelateProfileMemberPrice) & ", " & obj.DisplayOrder.ToString & ", " & obj.PaymentTypeID.ToString & ", " &
               WC_Data.GetStringSQLValue(obj.StartTime, 10) & ", " & WC_Data.GetStringSQLValue(obj.EndTime, 10) & ", " &
               WC_Data.GetBooleanSQLValue(obj.AcceptBillMeLaterPaymentMethod) & ", " & WC_Data.GetBooleanSQLValue(obj.AcceptPayAtDoorPaymentMethod) & ", " & WC_Data.GetBooleanSQLValue(obj.AcceptCreditCardPaymentMethod) & ", " & WC_Data.GetBooleanSQLValue(obj.AcceptPurchaseOrderPaymentMethod) & ", " & WC_Data.GetBooleanSQLValue(obj.EnablePaymentMethodOverride) & ")"


            Dim objWC_Data As WC_Data = InitializeDataAccessLayer()
            ' A supplied connection makes the insert run inside the caller's transaction, for
            ' example Save's batch. Otherwise the data layer receives Nothing for both.
            If TransactionConnection IsNot Nothing Then
                ' ExecuteInsertCommand's result becomes the object's EventPriceID, so after this
                ' call obj counts as persisted in Save's check against 0.
                obj.EventPriceID = objWC_Data.ExecuteInsertCommand(SQLCommand, TransactionConnection, TransactionObject)
            Else
                obj.EventPriceID = objWC_Data.ExecuteInsertCommand(SQLCommand, Nothing, Nothing)
            End If
            objWC_Data.Dispose()

            'If this event price has aff code restrictions, save them now
            If obj.AffCodeRestrictions.Count > 0 Then
                Dim objEventPriceAffCodeManager As New WC_EventPriceAffCodeManager
                For Each objEventPriceAffCode As WC_EventPriceAffCode In obj.AffCodeRestrictions
                    objEventPriceAffCode.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Next
                objEventPriceAffCodeManager.Save(obj.AffCodeRestrictions)
            End If

            'If this event price has credit type, save them now
            If obj.CECreditTypes.Count > 0 Then
                ' The credit types get the same treatment as the restrictions, so each one is
                ' marked Added before its manager saves them.
                For Each objEventPriceCreditType As WC_EventPriceCreditType In obj.CECreditTypes
                    objEventPriceCreditType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                Next
                Dim objEventPriceCreditTypeManager As New WC_EventPriceCreditTypeManager
                objEventPriceCreditTypeManager.Save(obj.CECreditTypes)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only DateChanged, so DateCreated is written back exactly as the object holds it.
    ''' The row is chosen by obj.EventPriceID, so obj must already have been stored.
    ''' </summary>
    Overloads Sub Update(ByVal obj As WC_EventPrice, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = DateTime.Now.ToString

        Try
            ' The SET list mirrors Insert's column list. Add any new column to both methods and to
            ' MapDataReaderToObject so it round-trips.
            Dim SQLCommand As String = "Update EventPrice Set EventID = " & obj.EventID.ToString & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ItemNum = " & obj.ItemNum.ToString & ", UnitPrice = " & obj.UnitPrice.ToString _
               & ", BasePrice = " & obj.BasePrice.ToString & ", FlatFee = " & obj.FlatFee.ToString & ", Descr = " & WC_Data.GetStringSQLValue(obj.Descr, 254) & ", AttendeesForItem = " & obj.AttendeesForItem.ToString & ", " _
               & "Taxable = " & WC_Data.GetBooleanSQLValue(obj.Taxable) & ", IsPublic = " & WC_Data.GetBooleanSQLValue(obj.IsPublic) & ", IsSponsorShip = " & WC_Data.GetBooleanSQLValue(obj.IsSponsorShip) & ", MaxItemsAvail = " & obj.MaxItemsAvail.ToString & ", InvoiceDateDue = " & WC_Data.GetDateSQLValue(obj.InvoiceDateDue) & ", " _
               & "SurveyID = " & obj.SurveyID.ToString & ", AttachSurveyTo = " & obj.AttachSurveyTo.ToString & ", MembersOnly = " & WC_Data.GetBooleanSQLValue(obj.MembersOnly) & ", RestrictForAffiliations = " & WC_Data.GetBooleanSQLValue(obj.RestrictForAffiliations) & ", Expires = " & WC_Data.GetBooleanSQLValue(obj.Expires) & ", StartDate = " & WC_Data.GetDateSQLValue(obj.StartDate) & ", EndDate = " & WC_Data.GetDateSQLValue(obj.EndDate) & ", " _
               & "ShowAsTeaserifRestricted = " & WC_Data.GetBooleanSQLValue(obj.ShowAsTeaserifRestricted) & ", TeaserMessage = " & WC_Data.GetStringSQLValue(obj.TeaserMessage, 254) & ", RestrictedMessage = " & WC_Data.GetStringSQLValue(obj.RestrictedMessage, 254) & ", MemberPrice = " & obj.MemberPrice.ToString & ", NonMemberPrice = " & obj.NonMemberPrice.ToString & ", HasMemberPricing = " & WC_Data.GetBooleanSQLValue(obj.HasMemberPricing) & ", AllowRelateProfileMemberPrice = " & WC_Data.GetBooleanSQLValue(obj.AllowRelateProfileMemberPrice) & ", DisplayOrder = " & obj.DisplayOrder.ToString & ", PaymentTypeID = " & obj.PaymentTypeID.ToString &
               ", StartTime = " & WC_Data.GetStringSQLValue(obj.StartTime, 10) & ", EndTime = " & WC_Data.GetStringSQLValue(obj.EndTime, 10) & "," &
               "AcceptBillMeLaterPaymentMethod = " & WC_Data.GetBooleanSQLValue(obj.AcceptBillMeLaterPaymentMethod) & ", AcceptPayAtDoorPaymentMethod = " & WC_Data.GetBooleanSQLValue(obj.AcceptPayAtDoorPaymentMethod) & ", AcceptCreditCardPaymentMethod = " & WC_Data.GetBooleanSQLValue(obj.AcceptCreditCardPaymentMethod) & ", AcceptPurchaseOrderPaymentMethod = " & WC_Data.GetBooleanSQLValue(obj.AcceptPurchaseOrderPaymentMethod) & ", EnablePaymentMethodOverride = " & WC_Data.GetBooleanSQLValue(obj.EnablePaymentMethodOverride) &
               " Where EventPriceID = " & obj.EventPriceID.ToString

            Dim objWC_Data As WC_Data = InitializeDataAccessLayer()
            ' Runs inside the caller's transaction when a connection is passed, the same way as
            ' Insert.
            If TransactionConnection IsNot Nothing Then
                objWC_Data.ExecuteUpdateCommand(SQLCommand, TransactionConnection, TransactionObject)
            Else
                objWC_Data.ExecuteUpdateCommand(SQLCommand, Nothing, Nothing)
            End If
            objWC_Data.Dispose()

            'If this event price has aff code restrictions, save them now
            If obj.AffCodeRestrictions.Count > 0 Then
                Dim objEventPriceAffCodeManager As New WC_EventPriceAffCodeManager
                objEventPriceAffCodeManager.Save(obj.AffCodeRestrictions)
            End If

            'If this event price has credit type, save them now
            If obj.CECreditTypes.Count > 0 Then
                Dim objEventPriceCreditTypeManager As New WC_EventPriceCreditTypeManager
                objEventPriceCreditTypeManager.Save(obj.CECreditTypes)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks for sign-ups first, then removes promo codes, then the EventPrice row, and last the
    ''' child restrictions and credit types held in obj. An exception from any step ends the method,
    ''' and Save's rollback decides what is undone.
    ''' </summary>
    Overloads Sub Delete(ByVal obj As WC_EventPrice, Optional TransactionConnection As SqlClient.SqlConnection = Nothing, Optional TransactionObject As SqlClient.SqlTransaction = Nothing)

        Try
            Dim objWC_Data As WC_Data = InitializeDataAccessLayer()
            ' The connection and transaction are stored on the manager so that
            ' CanDeleteEventPrice, and later calls such as DeleteEventPricesNotSpecifiedForEvent,
            ' run inside the same transaction.
            Me.TransactionConnection = TransactionConnection
            Me.TransactionObject = TransactionObject

            Dim ConnectionSQLString As String = "Select (Select Count(*) From EventSignUps Where EventPriceID = " & obj.EventPriceID.ToString & ") + (Select  Count(*) from EventSignUpsHT Where EventPriceID = " & obj.EventPriceID.ToString & ")"
            Dim SQLCommand As String = "Delete From EventPrice Where EventPriceID = " & obj.EventPriceID.ToString
            ' Any existing sign-up or pending record for this price stops the delete before
            ' anything is removed, and the exception message names the item's Descr.
            If CanDeleteEventPrice(obj.EventPriceID) = False Then
                Throw New Exception("The event item " & obj.Descr & " has either an associated event sign up or pending registration and cannot be deleted.")
            End If

            'delete the event_PromoCode
            Dim objEventPricePromoCodeManager As New WC_EventPricePromoCodeManager
            ' The promo codes are read before the caller's transaction is handed to their manager.
            ' Each one is then deleted on that connection and transaction, ahead of the EventPrice
            ' row.
            Dim EventPricePromoCodeToDelete = objEventPricePromoCodeManager.GetEventPricePromoCodeByEventPriceID(obj.EventPriceID)
            objEventPricePromoCodeManager.TransactionConnection = TransactionConnection
            objEventPricePromoCodeManager.TransactionObject = TransactionObject
            EventPricePromoCodeToDelete.ForEach(Sub(objEPPC)
                                                    objEventPricePromoCodeManager.Delete(objEPPC)
                                                End Sub)

            ' The EventPrice row is deleted with the connection and transaction stored on the
            ' manager above.
            objWC_Data.ExecuteDeleteCommand(SQLCommand, Me.TransactionConnection, Me.TransactionObject)
            objWC_Data.Dispose()

            'if this event price has aff code restrictions, delete them now
            If obj.AffCodeRestrictions.Count > 0 Then
                For Each objEventPriceAffCode As WC_EventPriceAffCode In obj.AffCodeRestrictions
                    objEventPriceAffCode.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                Next
                Dim objEventPriceAffCodeManager As New WC_EventPriceAffCodeManager
                objEventPriceAffCodeManager.Save(obj.AffCodeRestrictions)
            End If

            'If this event price has credit type, delete them now
            If obj.CECreditTypes.Count > 0 Then
                ' Credit types get the same Removed marking before their manager saves them.
                For Each objEventPriceCreditType As WC_EventPriceCreditType In obj.CECreditTypes
                    objEventPriceCreditType.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Removed
                Next
                Dim objEventPriceCreditTypeManager As New WC_EventPriceCreditTypeManager
                objEventPriceCreditTypeManager.Save(obj.CECreditTypes)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every price of the event whose ID is missing from EventPriceIDsToRetain. For
    ''' example, with stored prices 5, 6 and 7 and a keep list of 5 and 7, only 6 is reloaded and
    ''' deleted. A price that has sign-ups throws out of the loop, so later IDs are never visited.
    ''' The deletes use whatever transaction fields the manager currently holds.
    ''' </summary>
    Sub DeleteEventPricesNotSpecifiedForEvent(ByVal EventID As Integer, ByVal EventPriceIDsToRetain As List(Of Integer))
        For Each EventPriceID As Integer In GetEventPriceIDsFromEventID(EventID)
            If EventPriceIDsToRetain.Contains(EventPriceID) = False Then
                Dim objEventPrice As WC_EventPrice = GetEventPrice(EventPriceID)
                Me.Delete(objEventPrice, Me.TransactionConnection, Me.TransactionObject)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the matching counts from EventSignUps and EventSignUpsHT. The result stays True only
    ''' when that total is 0. For example, 2 sign-ups plus 1 pending record give 3, so the result is
    ''' False.
    ''' </summary>
    Function CanDeleteEventPrice(ByVal EventPriceID As Integer) As Boolean
        CanDeleteEventPrice = True
        Dim objWC_Data As WC_Data = InitializeDataAccessLayer()
        Dim RecordCount As Integer = 0

        Dim ConnectionSQLString As String = "Select (Select Count(*) From EventSignUps Where EventPriceID = " & EventPriceID.ToString & ") + (Select  Count(*) from EventSignUpsHT Where EventPriceID = " & EventPriceID.ToString & ")"
        ' Runs on the manager's stored connection when Delete has set one, so the check sees
        ' uncommitted work in the same transaction.
        If TransactionConnection IsNot Nothing Then
            RecordCount = objWC_Data.ExecuteScalarCommand(ConnectionSQLString, WC_Data.ExpectedType.NumberType, Me.TransactionConnection, Me.TransactionObject)
        Else
            RecordCount = objWC_Data.ExecuteScalarCommand(ConnectionSQLString, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
        End If

        If RecordCount > 0 Then
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the whole list in a single ReadUncommitted transaction on a connection this method
    ''' opens and disposes. Objects whose state is Unchanged fall through the Select and are
    ''' skipped.
    ''' </summary>
    Overloads Sub Save(ByVal objCollection As List(Of WC_EventPrice))
        Dim objWC_Data As New WC_Data("")
        objWC_Data.Connection.Open()

        ' All Insert, Update and Delete calls below receive this connection and transaction, so
        ' either the batch commits together or it is rolled back by the catch.
        Dim objWC_SQLTransaction As SqlClient.SqlTransaction = objWC_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WC_EventPrice In objCollection
                'check if this object is actually marked as new
                If obj.EventPriceID = 0 Then obj.ObjectCollectionState = WC_EventPrice.WC_ObjectCollectionState.Added

                ' Any object whose EventPriceID is 0 has already been forced to Added by the line
                ' above. A new object marked Modified or Removed is therefore inserted rather than
                ' updated or deleted.
                Select Case obj.ObjectCollectionState
                    Case WC_EventPrice.WC_ObjectCollectionState.Added
                        Insert(obj, objWC_Data.Connection, objWC_SQLTransaction)
                    Case WC_EventPrice.WC_ObjectCollectionState.Modified
                        Update(obj, objWC_Data.Connection, objWC_SQLTransaction)
                    Case WC_EventPrice.WC_ObjectCollectionState.Removed
                        Delete(obj, objWC_Data.Connection, objWC_SQLTransaction)
                End Select
            Next
            ' The commit happens only after every object has been processed. The first exception
            ' skips it and reaches the rollback.
            objWC_SQLTransaction.Commit()

            'mark all objects as UNCHANGED so repeated calls will ignore these objects.
            'UNCHANGED objects cannot be deleted.
            For Each obj As WC_EventPrice In objCollection
                ' States are reset only after a successful commit. After a rollback the objects
                ' keep their states, so calling Save again retries them.
                obj.ObjectCollectionState = WC_EventPrice.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            'rollback changes made in this save session to prevent
            'an inconsistent save operation
            WC_SQLTransaction.RollBackTransaction(objWC_SQLTransaction, ex)
        Finally
            ' Runs after both commit and rollback, so the connection opened above is always
            ' released.
            objWC_Data.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Gives every price of the event that does not expire a date window and saves the batch.
    ''' StartDate becomes today, and EndDate becomes one day after the event's end date, so an event
    ''' ending on day D gets EndDate D+1. Expires itself stays False, so calling this again moves
    ''' StartDate to the new current day.
    ''' </summary>
    Sub ConvertEventItemsToVersion2(ByVal EventID As Integer)
        'Convert any Event that was created prior to Version 2 to the new version 2 structure
        Dim objEvent As New WC_Event
        Dim objEventManager As New WC_EventManager
        Dim objEvents As New List(Of WC_EventPrice)

        ' The event is loaded only to supply EventEndDate for the window.
        objEvent = objEventManager.GetEvent(EventID)
        objEvents = GetEventPriceListFromEventID(EventID)

        For Each objEventPrice As WC_EventPrice In objEvents
            If objEventPrice.Expires = False Then
                objEventPrice.StartDate = Date.Today
                objEventPrice.EndDate = DateAdd(DateInterval.Day, 1, objEvent.EventEndDate)

                ' Only the prices changed here are marked Modified. The others keep the state they
                ' were read with when Save runs.
                objEventPrice.ObjectCollectionState = WC_EventPrice.WC_ObjectCollectionState.Modified
            End If
        Next

        Save(objEvents)
    End Sub

    ''' <summary>
    ''' An empty ID list returns an empty list without querying. The left outer join keeps prices
    ''' whose event row is missing and reports them with EventName '' and both event dates as
    ''' 1/1/1900.
    ''' </summary>
    Function GetEventPriceList(ByVal EventPriceIDs As List(Of Integer)) As List(Of WC_EventPrice)
        'Get the list of EventPrice objects based on the list of EventPriceIDs
        Dim objCollection As New List(Of WC_EventPrice)
        Dim objWC_Data As WC_Data = InitializeDataAccessLayer()

        Try
            If EventPriceIDs.Count > 0 Then
                'Added event name, date and enddate to the select
                Dim SQLCommand As String = "Select EventPrice.*, ISNULL(EventList.EventName, '') as EventName, ISNULL(EventList.EventDate, '1/1/1900') as EventDate, ISNULL(EventList.EventEndDate, '1/1/1900') as EventEndDate From EventPrice Left Outer Join EventList on EventPrice.EventID = EventList.EventID Where EventPriceID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventPriceIDs, False) & ")"
                objWC_Data.OpenDataReader(SQLCommand, CommandType.Text, Nothing)
                Do While objWC_Data.DataReader.Read = True
                    Dim objEventPrice As New WC_EventPrice
                    Call MapDataReaderToObject(objWC_Data.DataReader, objEventPrice)
                    ' The original-value snapshot is taken after mapping, so it includes any
                    ' children or sold data the inclusion flags loaded.
                    objEventPrice.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(objEventPrice)
                Loop
                objWC_Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Setting IncludeCEUs or IncludeAffCodes to True switches the matching instance flag on for
    ''' this and all later reads, and passing False does not switch it off. When no row matches, the
    ''' method returns a fresh WC_EventPrice rather than Nothing.
    ''' </summary>
    Function GetEventPrice(ByVal EventPriceID As Integer, Optional ByVal IncludeCEUs As Boolean = False, Optional ByVal IncludeAffCodes As Boolean = False) As WC_EventPrice
        'if includeCEUs includes the customers CEUnit restriction
        'if include affcodes includes the customers affcodes
        If IncludeCEUs = True Then
            IncludeEventPriceCECreditTypesInDataMapping = True
        End If
        If IncludeAffCodes = True Then
            IncludeEventPriceAffCodeRestrictionsInDataMapping = True
        End If

        'Get a single instance of the EventPrice object based on the EventPriceID
        Dim objEventPrice As New WC_EventPrice
        Dim objEventPriceList As New List(Of WC_EventPrice)
        Dim objWC_Data As WC_Data = InitializeDataAccessLayer()

        Try
            Dim EventPriceIDs As New List(Of Integer)
            EventPriceIDs.Add(EventPriceID)

            ' Reuses GetEventPriceList with a one-item ID list, so the mapping and the flags
            ' behave exactly as they do for batch reads.
            objEventPriceList = GetEventPriceList(EventPriceIDs)

            If objEventPriceList.Count > 0 Then
                objEventPrice = objEventPriceList.Item(0)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objEventPrice
    End Function

    ''' <summary>
    ''' An empty list returns an empty list without querying. Unlike GetEventPriceList, this uses an
    ''' inner join, so a price whose event row is missing is left out. Both tables are read with
    ''' nolock hints.
    ''' </summary>
    Function GetEventPriceListFromEventIDs(ByVal EventIDs As List(Of Integer)) As List(Of WC_EventPrice)
        'Get the list of EventPrice objects based on the list of EventIDs
        Dim objCollection As New List(Of WC_EventPrice)
        Dim objWC_Data As WC_Data = InitializeDataAccessLayer()

        Try
            If EventIDs.Count > 0 Then
                Dim SQLCommand As String = "Select EventPrice.*, EventList.EventName, EventList.EventDate, EventList.EventEndDate" &
                          " From EventPrice with(nolock)" &
                   " Inner Join EventList with(nolock)" &
                     " on EventPrice.EventID = EventList.EventID" &
                  " Where EventPrice.EventID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventIDs, False) & ")"

                objWC_Data.OpenDataReader(SQLCommand, CommandType.Text, Nothing)

                Do While objWC_Data.DataReader.Read = True
                    Dim objEventPrice As New WC_EventPrice
                    Call MapDataReaderToObject(objWC_Data.DataReader, objEventPrice)
                    objEventPrice.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objCollection.Add(objEventPrice)
                Loop

                objWC_Data.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Wraps the single EventID in a list and delegates to GetEventPriceListFromEventIDs.
    ''' </summary>
    Function GetEventPriceListFromEventID(ByVal EventID As Integer) As List(Of WC_EventPrice)
        'Get all of the EventPrice objects associated with EventIDs
        GetEventPriceListFromEventID = New List(Of WC_EventPrice)
        Dim objWC_Data As New WC_Data("")

        Try
            Dim EventIDs As New List(Of Integer)
            EventIDs.Add(EventID)
            GetEventPriceListFromEventID = GetEventPriceListFromEventIDs(EventIDs)
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns only the keys, without mapping, so none of the inclusion flags trigger extra lookups
    ''' here. An empty input returns an empty list.
    ''' </summary>
    Function GetEventPriceIDsFromEventIDs(ByVal EventIDs As List(Of Integer)) As List(Of Integer)
        'Get all of the EventPrice IDs associated with EventIDs
        Dim objCollection As New List(Of Integer)
        Dim objWC_Data As WC_Data = InitializeDataAccessLayer()

        Try
            If EventIDs.Count > 0 Then
                Dim SQLCommand As String = "Select EventPrice.EventPriceID from EventPrice" & _
                  " Where EventPrice.EventID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(EventIDs, False) & ")"

                objWC_Data.OpenDataReader(SQLCommand, CommandType.Text, Nothing)

                Do While objWC_Data.DataReader.Read = True
                    ' Column 0 is EventPriceID, read as a 32-bit integer.
                    objCollection.Add(objWC_Data.DataReader.GetInt32(0))
                Loop

                objWC_Data.CloseDataReader()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objCollection
    End Function

    ''' <summary>
    ''' Single-event form, used by DeleteEventPricesNotSpecifiedForEvent to list the current prices.
    ''' </summary>
    Function GetEventPriceIDsFromEventID(ByVal EventID As Integer) As List(Of Integer)
        Return GetEventPriceIDsFromEventIDs(WC_ListHelper.ConvertIntegerToListOfInteger(EventID))
    End Function


    ''' <summary>
    ''' Get the collection of additional custom items that can be invoiced for the events sign up
    ''' </summary>
    ''' <param name="EventSignUpID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetInvoiceLineItemsForEventSignUpCustomFields(ByVal EventSignUpID As Integer, ByVal DefaultRevenueItemID As Integer) As List(Of WC_InvoiceLineItem)
        ' Nonpositive sign-up IDs return an empty list without opening a connection.
        GetInvoiceLineItemsForEventSignUpCustomFields = New List(Of WC_InvoiceLineItem)

        If EventSignUpID <= 0 Then
            Exit Function
        End If

        Dim objWC_Data As New WC_Data("")

        Try
            ' The XML literal only holds the query text, which ends at "SignUpID =". The sign-up
            ' ID is appended when the reader opens.
            Dim SQLCommand As String = <xml>
select  
EventCustomRegField.FieldName,
EventCustomRegFieldAvailValues.Descr,
EventCustomRegFieldAvailValues.Amount

from EventCustomRegFieldResponses 
Join EventCustomRegFieldAvailValues 
on EventCustomRegFieldResponses.EventCustomRegFieldAvailValuesID = EventCustomRegFieldAvailValues.id
Join EventCustomRegField
on EventCustomRegField.ID = EventCustomRegFieldResponses.EventCustomRegFieldID 
WHERE EventCustomRegFieldResponses.SignUpID = 
                                       </xml>

            objWC_Data.OpenDataReader(SQLCommand & EventSignUpID.ToString, CommandType.Text, Nothing)
            Do While objWC_Data.DataReader.Read = True
                Dim Amount As Double = 0
                ' TryParse leaves Amount at 0 when the value is missing or not numeric, so such
                ' responses, and any response with an amount of 0 or less, create no line item.
                Double.TryParse(objWC_Data.DataReader.Item("Amount").ToString, Amount)

                If Amount > 0 Then
                    Dim objInvoiceLineItem As New WC_InvoiceLineItem
                    With objInvoiceLineItem
                        .Quantity = 1
                        .UnitPrice = Amount
                        ' Every custom-field line item is billed to the supplied
                        ' DefaultRevenueItemID.
                        .ItemNum = DefaultRevenueItemID

                        ' The description joins the trimmed field name and the trimmed chosen
                        ' value. For example, field Meal with value Vegetarian and an amount of 25
                        ' gives quantity 1, unit price 25 and Descr "Meal: Vegetarian". When both
                        ' parts are blank only ": " remains, and the generic text is used instead.
                        Dim Descr As String = objWC_Data.DataReader.Item("FieldName").ToString.Trim & ": " & objWC_Data.DataReader.Item("Descr").ToString.Trim
                        If Descr <> ": " Then
                            .Descr = Descr
                        Else
                            .Descr = "Event Additional Custom Item"
                        End If

                        .Amount = Amount

                        .EventSignUpID = EventSignUpID
                    End With

                    GetInvoiceLineItemsForEventSignUpCustomFields.Add(objInvoiceLineItem)
                End If
            Loop
            objWC_Data.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns a list of name value pair options to populate the survey control's
    ''' survey attachment options dropdown list with.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetAttachSurveyToOptions() As List(Of WC_NameValue)
        ' The list holds three label and value pairs, numbered 0 to 2, in this display order.
        Dim objAttachSurveyToOptions As New List(Of WC_NameValue)

        objAttachSurveyToOptions.Add(New WC_NameValue("None", 0)) 'None
        objAttachSurveyToOptions.Add(New WC_NameValue("Event Sign Up Record", 1)) 'Event SignUp
        objAttachSurveyToOptions.Add(New WC_NameValue("Attendee Record", 2)) 'Attendee

        Return objAttachSurveyToOptions
    End Function


    ''' <summary>
    ''' Gets the Unit Price to use with the event price based on the passed in buyer's profile
    ''' and if the pricing should be forced to Member Pricing.
    ''' </summary>
    ''' <param name="EventPrice"></param>
    ''' <param name="BuyerProfile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetUnitPrice(ByVal EventPrice As WC_EventPrice, Optional ByVal BuyerProfile As WC_Profile = Nothing, Optional ByVal ForceMemberPricing As Boolean = False) As Double
        ' With no event price the result is 0. With no profile the buyer counts as a non-member
        ' unless ForceMemberPricing is set.
        If EventPrice Is Nothing Then Return 0

        Dim unitPrice As Double = 0
        Dim IsMember As Boolean = If(BuyerProfile Is Nothing = False AndAlso BuyerProfile.Member = True, True, False)
        Dim RelatedToMember As Boolean = IsMember

        'If the profile is not a member, see if the profile is related to a member.
        If RelatedToMember = False AndAlso BuyerProfile Is Nothing = False Then
            Dim objWebPortalProfileManager As New WC_WebPortalProfileManager
            RelatedToMember = objWebPortalProfileManager.GetWebPortalProfileFromProfileID(BuyerProfile.ProfileId).IsMemberOrRelatedToMember
        End If

        ' This flag is False only when pricing is not forced, the buyer is not a member, and
        ' either the item disallows related-profile pricing or the profile is not related to a
        ' member. For example, a related non-member buying an item with
        ' AllowRelateProfileMemberPrice True qualifies for MemberPrice.
        Dim IsMemberOrRelatedToMember As Boolean = If(ForceMemberPricing = False AndAlso IsMember = False AndAlso (EventPrice.AllowRelateProfileMemberPrice = False OrElse RelatedToMember = False), False, True)

        ' Members-only items charge MemberPrice to a qualifying buyer or to any authenticated user
        ' with a number above 0. Everyone else gets a price of 0, which is unitPrice's initial
        ' value.
        If EventPrice.MembersOnly = True Then
            '---------------------------------------
            '   MEMBERS ONLY STAND-ALONE ITEM
            '---------------------------------------
            If IsMemberOrRelatedToMember = True OrElse WC_LogonManager.GetAuthenticatedUserNum(False, False, True) > 0 Then
                unitPrice = EventPrice.MemberPrice
            End If
        ElseIf EventPrice.HasMemberPricing = True Then
            '---------------------------------------
            '   NOT MEMBERS ONLY, BUT HAS MEMBER PRICING
            '---------------------------------------
            If IsMemberOrRelatedToMember = True Then
                ' Items with member pricing choose between the two prices using the combined flag.
                ' Items with neither setting use UnitPrice whatever the buyer's membership.
                unitPrice = EventPrice.MemberPrice
            Else
                unitPrice = EventPrice.NonMemberPrice
            End If
        Else
            '---------------------------------------
            '   STANDARD SINGLE PRICED ITEM
            '---------------------------------------
            unitPrice = EventPrice.UnitPrice
        End If

        Return unitPrice
    End Function


    ''' <summary>
    ''' Each property is set only when the reader has a column of that name, so queries that select
    ''' fewer columns or add joined ones share this method. Properties without a column keep the
    ''' object's defaults. The optional lookups at the end run once per row, after the columns are
    ''' mapped.
    ''' </summary>
    Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_EventPrice)
        'Map the values returned in the DataReader to the passed in object
        If WC_Data.DataReaderHasColumn("EventPriceID", DataReader) = True Then obj.EventPriceID = WC_Data.GetDataReaderItemValue("EventPriceID", DataReader)
        If WC_Data.DataReaderHasColumn("EventID", DataReader) = True Then obj.EventID = WC_Data.GetDataReaderItemValue("EventID", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("ItemNum", DataReader) = True Then obj.ItemNum = WC_Data.GetDataReaderItemValue("ItemNum", DataReader)
        If WC_Data.DataReaderHasColumn("UnitPrice", DataReader) = True Then obj.UnitPrice = WC_Data.GetDataReaderItemValue("UnitPrice", DataReader)
        If WC_Data.DataReaderHasColumn("MemberPrice", DataReader) = True Then obj.MemberPrice = WC_Data.GetDataReaderItemValue("MemberPrice", DataReader)
        If WC_Data.DataReaderHasColumn("NonMemberPrice", DataReader) = True Then obj.NonMemberPrice = WC_Data.GetDataReaderItemValue("NonMemberPrice", DataReader)
        If WC_Data.DataReaderHasColumn("BasePrice", DataReader) = True Then obj.BasePrice = WC_Data.GetDataReaderItemValue("BasePrice", DataReader)
        If WC_Data.DataReaderHasColumn("FlatFee", DataReader) = True Then obj.FlatFee = WC_Data.GetDataReaderItemValue("FlatFee", DataReader)
        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader)
        If WC_Data.DataReaderHasColumn("AttendeesForItem", DataReader) = True Then obj.AttendeesForItem = WC_Data.GetDataReaderItemValue("AttendeesForItem", DataReader)
        If WC_Data.DataReaderHasColumn("Taxable", DataReader) = True Then obj.Taxable = WC_Data.GetDataReaderItemValue("Taxable", DataReader)
        If WC_Data.DataReaderHasColumn("IsPublic", DataReader) = True Then obj.IsPublic = WC_Data.GetDataReaderItemValue("IsPublic", DataReader)
        If WC_Data.DataReaderHasColumn("IsSponsorShip", DataReader) = True Then obj.IsSponsorShip = WC_Data.GetDataReaderItemValue("IsSponsorShip", DataReader)
        If WC_Data.DataReaderHasColumn("MaxItemsAvail", DataReader) = True Then obj.MaxItemsAvail = WC_Data.GetDataReaderItemValue("MaxItemsAvail", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceDateDue", DataReader) = True Then obj.InvoiceDateDue = WC_Data.GetDataReaderItemValue("InvoiceDateDue", DataReader)
        If WC_Data.DataReaderHasColumn("SurveyID", DataReader) = True Then obj.SurveyID = WC_Data.GetDataReaderItemValue("SurveyID", DataReader)
        If WC_Data.DataReaderHasColumn("AttachSurveyTo", DataReader) = True Then obj.AttachSurveyTo = WC_Data.GetDataReaderItemValue("AttachSurveyTo", DataReader)
        If WC_Data.DataReaderHasColumn("MembersOnly", DataReader) = True Then obj.MembersOnly = WC_Data.GetDataReaderItemValue("MembersOnly", DataReader)
        If WC_Data.DataReaderHasColumn("RestrictForAffiliations", DataReader) = True Then obj.RestrictForAffiliations = WC_Data.GetDataReaderItemValue("RestrictForAffiliations", DataReader)
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then obj.Expires = WC_Data.GetDataReaderItemValue("Expires", DataReader)
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = WC_Data.GetDataReaderItemValue("StartDate", DataReader)
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = WC_Data.GetDataReaderItemValue("EndDate", DataReader)
        If WC_Data.DataReaderHasColumn("ShowAsTeaserifRestricted", DataReader) = True Then obj.ShowAsTeaserifRestricted = WC_Data.GetDataReaderItemValue("ShowAsTeaserifRestricted", DataReader)
        If WC_Data.DataReaderHasColumn("TeaserMessage", DataReader) = True Then obj.TeaserMessage = WC_Data.GetDataReaderItemValue("TeaserMessage", DataReader)
        If WC_Data.DataReaderHasColumn("RestrictedMessage", DataReader) = True Then obj.RestrictedMessage = WC_Data.GetDataReaderItemValue("RestrictedMessage", DataReader)
        If WC_Data.DataReaderHasColumn("AllowRelateProfileMemberPrice", DataReader) = True Then obj.AllowRelateProfileMemberPrice = WC_Data.GetDataReaderItemValue("AllowRelateProfileMemberPrice", DataReader)

        ' EventName, EventDate and EventEndDate come only from the list queries' joins to
        ' EventList. EventDate is stored in EventStartDate.
        If WC_Data.DataReaderHasColumn("EventName", DataReader) = True Then obj.EventName = WC_Data.GetDataReaderItemValue("EventName", DataReader)
        If WC_Data.DataReaderHasColumn("StartTime", DataReader) = True Then obj.StartTime = WC_Data.GetDataReaderItemValue("StartTime", DataReader)
        If WC_Data.DataReaderHasColumn("EndTime", DataReader) = True Then obj.EndTime = WC_Data.GetDataReaderItemValue("EndTime", DataReader)

        If WC_Data.DataReaderHasColumn("EventDate", DataReader) = True Then obj.EventStartDate = WC_Data.GetDataReaderItemValue("EventDate", DataReader)
        If WC_Data.DataReaderHasColumn("EventEndDate", DataReader) = True Then obj.EventEndDate = WC_Data.GetDataReaderItemValue("EventEndDate", DataReader)

        If WC_Data.DataReaderHasColumn("DisplayOrder", DataReader) = True Then obj.DisplayOrder = WC_Data.GetDataReaderItemValue("DisplayOrder", DataReader)
        If WC_Data.DataReaderHasColumn("HasMemberPricing", DataReader) = True Then obj.HasMemberPricing = WC_Data.GetDataReaderItemValue("HasMemberPricing", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader)

        If WC_Data.DataReaderHasColumn("AcceptBillMeLaterPaymentMethod", DataReader) = True Then obj.AcceptBillMeLaterPaymentMethod = WC_Data.GetDataReaderItemValue("AcceptBillMeLaterPaymentMethod", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptPayAtDoorPaymentMethod", DataReader) = True Then obj.AcceptPayAtDoorPaymentMethod = WC_Data.GetDataReaderItemValue("AcceptPayAtDoorPaymentMethod", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptCreditCardPaymentMethod", DataReader) = True Then obj.AcceptCreditCardPaymentMethod = WC_Data.GetDataReaderItemValue("AcceptCreditCardPaymentMethod", DataReader)
        If WC_Data.DataReaderHasColumn("AcceptPurchaseOrderPaymentMethod", DataReader) = True Then obj.AcceptPurchaseOrderPaymentMethod = WC_Data.GetDataReaderItemValue("AcceptPurchaseOrderPaymentMethod", DataReader)
        If WC_Data.DataReaderHasColumn("EnablePaymentMethodOverride", DataReader) = True Then obj.EnablePaymentMethodOverride = WC_Data.GetDataReaderItemValue("EnablePaymentMethodOverride", DataReader)

        'Determine if we should get the Aff Code Restrictions for this event price
        If IncludeEventPriceAffCodeRestrictionsInDataMapping = True Then
            Dim objEventPriceAffCodeManager As New WC_EventPriceAffCodeManager
            objEventPriceAffCodeManager.ConnectionString = Me.ConnectionString
            obj.AffCodeRestrictions = objEventPriceAffCodeManager.GetEventPriceAffCodesListFromEventPriceID(obj.EventPriceID)
        End If

        'Determine if we should get the Credit Types for this event price
        If mbol_IncludeEventPriceCECreditTypesInDataMapping = True Then
            Dim objEventPriceCreditTypeManager As New WC_EventPriceCreditTypeManager
            objEventPriceCreditTypeManager.ConnectionString = Me.ConnectionString
            obj.CECreditTypes = objEventPriceCreditTypeManager.GetEventPriceCreditTypeListFromEventPriceID(obj.EventPriceID)
        End If

        ' Works out availability from the summed EventSignUps quantities for this price. For
        ' example, MaxItemsAvail 10 with 4 sold gives SoldOut False, ItemsRemaining 6 and
        ' SoldCount 4. When MaxItemsAvail is 0 or less, SoldOut is always False, and
        ' ItemsRemaining can go negative, for example -3 with 3 sold.
        If IncludeItemsSoldDataInDataMapping = True Then
            Dim SQLCommand As String = "Select " &
                "SoldOut = " &
                "CASE " &
                    vbTab & "WHEN " & obj.MaxItemsAvail.ToString & " <= 0 THEN cast(0 as bit)" &
                    vbTab & "WHEN (" & obj.MaxItemsAvail.ToString & " - ISNULL((Select Sum(Quantity) From EventSignUps Where EventSignUps.EventPriceID = " & obj.EventPriceID.ToString & "), 0)) <= 0 THEN cast(1 as bit) " &
                    "ELSE cast(0 as bit) END, " &
                    "ItemsRemaining = " & obj.MaxItemsAvail.ToString & " - ISNULL((Select Sum(Quantity) From EventSignUps Where EventSIgnUps.EventPriceID = " & obj.EventPriceID.ToString & "), 0), " &
                    "SoldCount = ISNULL((Select Sum(Quantity) From EventSIgnUps Where EventSignUps.EventPriceID = " & obj.EventPriceID.ToString & "), 0)"

            Dim objWC_Data As WC_Data = InitializeDataAccessLayer()
            objWC_Data.OpenDataReader(SQLCommand, CommandType.Text, Nothing)
            Do While objWC_Data.DataReader.Read = True
                ' The columns are read by position: 0 is the bit SoldOut, and 1 and 2 are read as
                ' doubles for ItemsRemaining and SoldCount.
                obj.SoldOut = objWC_Data.DataReader.GetBoolean(0)
                obj.ItemsRemaining = objWC_Data.DataReader.GetDouble(1)
                obj.SoldCount = objWC_Data.DataReader.GetDouble(2)
            Loop
            objWC_Data.CloseDataReader()
        End If

        If mbol_IncludeCustomFieldDataInDataMapping = True Then
            Dim objEventCustomRegFieldManager As New WC_EventCustomRegFieldManager
            objEventCustomRegFieldManager.ConnectionString = Me.ConnectionString
            obj.CustomRegistrationFields = objEventCustomRegFieldManager.GetEventCustomRegFieldsForEventPriceID(obj.EventPriceID)
        End If

        ' Loads the full event for each row through its own manager on the same connection string,
        ' which adds one lookup per mapped price.
        If IncludeEventInDataMapping = True Then
            Dim objEventManager As New WC_EventManager
            objEventManager.ConnectionString = ConnectionString
            obj.Event = objEventManager.GetEvent(obj.EventID)
        End If

    End Sub

End Class
