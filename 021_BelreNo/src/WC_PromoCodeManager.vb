' Reads, writes and evaluates promo codes stored in the PromoCode table, and hands the link tables
' for events, event prices, sign-up usage and adjustment types to sibling manager classes. Writes
' run through WC_Data commands and join the TransactionConnection/TransactionObject pair when one
' is set, which Save does for a whole batch. Lookups by event, event price or code all end in
' GetPromoCodeList, whose MapDataReaderToObject step can pull extra related data when the
' Include…InDataMapping flags are on. Usability checks on use count, start, end and event price
' gate the discount calculations, whose amounts become negative adjustments in
' CreateAdjustmentForPromoCodeAndSignUp. The export methods build a usage report query, write it
' to a CSV file and can email a download link asynchronously.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_PromoCodeManager
    Inherits WC_DataManagerBase

#Region "Public Properties"
    ' Example use case: load include UseCount for an entire event level export
    Private mbol_IncludeEventUseCountInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, MapDataReaderToObject runs one extra use-count query for each mapped row and
    ''' stores the result in UseCount.
    ''' </summary>
    Public Property IncludeEventUseCountInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventUseCountInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventUseCountInDataMapping = value
        End Set
    End Property

    ' Example use case: load include associations for an entire event level export
    Private mbol_IncludeEventPriceIDAssociationsInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, each mapped promo code gets AssociatedEventPriceIDs filled from its event price
    ''' links, and CanEventPriceIDUsePromoCode then reuses a non-empty list instead of querying.
    ''' CalculateDiscountForEventSignUpsAndCode switches this on and leaves it on for the rest of
    ''' this instance's life.
    ''' </summary>
    Public Property IncludeEventPriceIDAssociationsInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventPriceIDAssociationsInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventPriceIDAssociationsInDataMapping = value
        End Set
    End Property

    Private mbol_IncludeAdjustementTypeInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, mapping loads the linked adjustment type for each row. Otherwise
    ''' CreateAdjustmentForPromoCodeAndSignUp loads it on demand when AdjustmentType is Nothing.
    ''' </summary>
    Public Property IncludeAdjustementTypeInDataMapping() As Boolean
        Get
            Return mbol_IncludeAdjustementTypeInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeAdjustementTypeInDataMapping = value
        End Set
    End Property

    ' Example use case: load include associations for an entire event level export
    Private mbol_IncludeEventDiscountAggregateInDataMapping As Boolean = False
    ''' <summary>
    ''' When True, mapping fills TotalAppliedDiscountAmount with the sum of the applied discounts
    ''' recorded for the promo code, at the cost of one more query per row.
    ''' </summary>
    Public Property IncludeEventDiscountAggregateInDataMapping() As Boolean
        Get
            Return mbol_IncludeEventDiscountAggregateInDataMapping
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeEventDiscountAggregateInDataMapping = value
        End Set
    End Property
#End Region
#Region "Public Methods to Create, Update, Delete Objects"
    ''' <summary>
    ''' Adds one PromoCode row and writes the new key from ExecuteInsertCommand's result back into
    ''' obj.PromoCodeID. This is how items saved through Save end up carrying their database IDs.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_PromoCode)
        Try
            Dim SQL As String
            SQL = "Insert Into PromoCode(Name, Code, DiscountType, Discount, MaxUses, StartsNow, Expires, StartDate, StartTime, EndDate, EndTime)VALUES(@Name, @Code, @DiscountType, @Discount, @MaxUses, @StartsNow, @Expires, @StartDate, @StartTime, @EndDate, @EndTime)"

            Dim objData As WC_Data = InitializeDataAccessLayer()

            objData.AddParameterToSQLCommand("@Name", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Code", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@DiscountType", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@Discount", SqlDbType.Decimal)
            objData.AddParameterToSQLCommand("@MaxUses", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@StartsNow", SqlDbType.Bit)
            objData.AddParameterToSQLCommand("@Expires", SqlDbType.Bit)
            objData.AddParameterToSQLCommand("@StartDate", SqlDbType.DateTime)
            objData.AddParameterToSQLCommand("@StartTime", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@EndDate", SqlDbType.DateTime)
            objData.AddParameterToSQLCommand("@EndTime", SqlDbType.NVarChar)

            ' Name and Code are cut to their first 254 characters before binding, so a longer
            ' value is stored truncated. Update applies the same limit.
            objData.SetSQLCommandParameterValue("@Name", Left(obj.Name, 254))
            objData.SetSQLCommandParameterValue("@Code", Left(obj.Code, 254))
            objData.SetSQLCommandParameterValue("@DiscountType", obj.DiscountType)
            objData.SetSQLCommandParameterValue("@Discount", obj.Discount)
            objData.SetSQLCommandParameterValue("@MaxUses", obj.MaxUses)
            objData.SetSQLCommandParameterValue("@StartsNow", obj.StartsNow)
            objData.SetSQLCommandParameterValue("@Expires", obj.Expires)
            objData.SetSQLCommandParameterValue("@StartDate", obj.StartDate)
            objData.SetSQLCommandParameterValue("@StartTime", obj.StartTime)
            objData.SetSQLCommandParameterValue("@EndDate", obj.EndDate)
            objData.SetSQLCommandParameterValue("@EndTime", obj.EndTime)

            ' Inside a batch started by Save, the command joins the shared connection and
            ' transaction. Otherwise Nothing is passed for both and the command runs without a
            ' caller-owned transaction.
            If Not TransactionConnection Is Nothing Then
                obj.PromoCodeID = objData.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            Else
                obj.PromoCodeID = objData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            End If

            'Close open objects
            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every editable column of the row whose PromoCodeID matches obj. The result of
    ''' ExecuteUpdateCommand is not checked, so an ID that matches no row passes without notice.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_PromoCode)
        Try
            Dim SQL As String
            SQL = "Update PromoCode Set Name = @Name, CODE = @Code, DiscountType = @DiscountType, Discount = @Discount, MaxUses = @MaxUses, StartsNow = @StartsNow, Expires = @Expires, StartDate = @StartDate, StartTime = @StartTime, EndDate = @EndDate, EndTime = @EndTime Where PromoCodeID = @PromoCodeID"

            Dim objData As WC_Data = InitializeDataAccessLayer()

            objData.AddParameterToSQLCommand("@PromoCodeID", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@Name", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@Code", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@DiscountType", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@Discount", SqlDbType.Decimal)
            objData.AddParameterToSQLCommand("@MaxUses", SqlDbType.Int)
            objData.AddParameterToSQLCommand("@StartsNow", SqlDbType.Bit)
            objData.AddParameterToSQLCommand("@Expires", SqlDbType.Bit)
            objData.AddParameterToSQLCommand("@StartDate", SqlDbType.DateTime)
            objData.AddParameterToSQLCommand("@StartTime", SqlDbType.NVarChar)
            objData.AddParameterToSQLCommand("@EndDate", SqlDbType.DateTime)
            objData.AddParameterToSQLCommand("@EndTime", SqlDbType.NVarChar)

            objData.SetSQLCommandParameterValue("@PromoCodeID", obj.PromoCodeID)
            objData.SetSQLCommandParameterValue("@Name", Left(obj.Name, 254))
            objData.SetSQLCommandParameterValue("@Code", Left(obj.Code, 254))
            objData.SetSQLCommandParameterValue("@DiscountType", obj.DiscountType)
            objData.SetSQLCommandParameterValue("@Discount", obj.Discount)
            objData.SetSQLCommandParameterValue("@MaxUses", obj.MaxUses)
            objData.SetSQLCommandParameterValue("@StartsNow", obj.StartsNow)
            objData.SetSQLCommandParameterValue("@Expires", obj.Expires)
            objData.SetSQLCommandParameterValue("@StartDate", obj.StartDate)
            objData.SetSQLCommandParameterValue("@StartTime", obj.StartTime)
            objData.SetSQLCommandParameterValue("@EndDate", obj.EndDate)
            objData.SetSQLCommandParameterValue("@EndTime", obj.EndTime)

            ' Uses the same transaction choice as Insert, so an update made during Save commits or
            ' rolls back with the rest of the batch.
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            End If

            objData.Dispose()
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes a promo code together with its link rows. It first deletes every EventPromoCode row
    ''' and every AdjustmentTypePromoCode row for this PromoCodeID, then the PromoCode row itself.
    ''' The event links are found by promo code, not by event, so the code disappears from every
    ''' event it was attached to.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_PromoCode)
        Dim objData As WC_Data = InitializeDataAccessLayer()
        Try
            Dim objEventPromoCodeManager As New WC_EventPromoCodeManager
            ' The links are read before the child managers receive this instance's transaction, so
            ' the lookups run outside it and only the deletes share it.
            Dim objEvent2PromoCodes As List(Of WC_EventPromoCode) = objEventPromoCodeManager.GetEventPromoCodesByPromoCodeID(obj.PromoCodeID)

            ' Handing over the connection and transaction puts the link deletions in the same
            ' batch as the final PromoCode delete when Save is driving.
            objEventPromoCodeManager.TransactionConnection = Me.TransactionConnection
            objEventPromoCodeManager.TransactionObject = Me.TransactionObject

            objEvent2PromoCodes.ForEach(
                Sub(objEvent2PromoCode As WC_EventPromoCode)
                    objEventPromoCodeManager.Delete(objEvent2PromoCode)
                End Sub
            )
            Dim objAdjustmentTypePromoCodeManager As New WC_AdjustmentTypePromoCodeManager
            Dim objAdjustmentTypePromoCodes As List(Of WC_AdjustmentTypePromoCode) = objAdjustmentTypePromoCodeManager.GetAdjustmentTypePromoCodesByPromoCodeID(obj.PromoCodeID)

            objAdjustmentTypePromoCodeManager.TransactionConnection = Me.TransactionConnection
            objAdjustmentTypePromoCodeManager.TransactionObject = Me.TransactionObject

            objAdjustmentTypePromoCodes.ForEach(
                Sub(objAdjustmentTypePromoCode As WC_AdjustmentTypePromoCode)
                    objAdjustmentTypePromoCodeManager.Delete(objAdjustmentTypePromoCode)
                End Sub
            )

            ' The parent row goes last, after its link rows are gone, so no link rows are left
            ' pointing at a deleted promo code.
            Dim SQL As String
            SQL = "Delete From PromoCode Where PromoCodeID = @PromoCodeID"
            objData.AddParameterToSQLCommand("@PromoCodeID", SqlDbType.Int)
            objData.SetSQLCommandParameterValue("@PromoCodeID", obj.PromoCodeID)
            If Not TransactionConnection Is Nothing Then
                objData.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            Else
                objData.ExecuteDeleteCommand(SQL, Nothing, Nothing)
            End If
            objData.Dispose()

        Catch ex As Exception
            Throw (ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies a list of promo codes in one ReadUncommitted transaction. Each item is inserted,
    ''' updated or deleted according to its ObjectCollectionState, and items in any other state
    ''' match no case and are left alone. On any failure, WC_SQLTransaction.RollBackTransaction
    ''' receives the transaction and the exception, and the item states are not reset.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_PromoCode))
        Dim objData As WC_Data = InitializeDataAccessLayer()
        objData.Connection.Open()
        Dim objTransaction As SqlClient.SqlTransaction = objData.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            ' Setting these instance properties is what makes Insert, Update and Delete, and the
            ' child managers inside Delete, join this transaction. They remain set on the instance
            ' after Save returns.
            Me.TransactionConnection = objData.Connection
            Me.TransactionObject = objTransaction

            For Each objItem As WC_PromoCode In objCollection
                ' Only new objects can be uncommited, so we check for this and force the insert if it is so.
                If objItem.PromoCodeID = 0 Then
                    ' An ID of 0 overrides whatever state the item carries. For example, an item
                    ' marked Removed with PromoCodeID 0 is inserted, not deleted.
                    objItem.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case objItem.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(objItem)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(objItem)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(objItem)
                End Select
            Next

            ' The commit is reached only after every item succeeds. A throw from any item skips it
            ' and goes to the rollback path.
            objTransaction.Commit()

            ' Set collection state for all collection on save
            For Each objPromoCode As WC_PromoCode In objCollection
                ' States are reset only after the commit, so a failed save leaves the items in
                ' their pending Added, Modified or Removed states.
                objPromoCode.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(objTransaction, ex)
        Finally
            objData.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes each promo code linked to the event whose ID is not in PromoCodeIDsToRetain. A
    ''' Nothing list is treated as empty, which deletes all of the event's promo codes. Each
    ''' deletion goes through Delete, so the code is also removed from any other event that shares
    ''' it. Example: the event has codes 4, 7 and 9 and the list holds 7, so 4 and 9 are deleted.
    ''' </summary>
    Public Sub DeletePromoCodesNotSpecifiedForEventID(ByVal EventID As Integer, ByVal PromoCodeIDsToRetain As List(Of Integer))
        Dim objPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventID(EventID)

        If PromoCodeIDsToRetain Is Nothing Then
            PromoCodeIDsToRetain = New List(Of Integer)
        End If

        For Each objPromoCode As WC_PromoCode In objPromoCodes
            If Not PromoCodeIDsToRetain.Contains(objPromoCode.PromoCodeID) Then
                Delete(objPromoCode)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes straight through to the sign-up, price and promo-code link manager. The optional
    ''' parameters shadow this class's TransactionConnection and TransactionObject, so only what the
    ''' caller passes is used, never the instance's own transaction.
    ''' </summary>
    Public Sub UnrelateAdjustementFromPromoCodes(ByVal AdjustmentID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Dim objEventSignUpEventPricePromoCodeManager As New WC_EventSignUpEventPricePromoCodeManager

        objEventSignUpEventPricePromoCodeManager.UnrelateAdjustementFromEventSignUpEventPricePromoCodes(AdjustmentID, TransactionConnection, TransactionObject)

    End Sub
#End Region
#Region "Get Objects Directly From the Database"
#Region "Get Basic PromoCode Retrieval"
    ''' <summary>
    ''' Returns a new default WC_PromoCode rather than Nothing when the ID is not found or is 0 or
    ''' below. Callers therefore test PromoCodeID &gt; 0 to tell a hit from a miss.
    ''' </summary>
    Public Function GetPromoCodeByPromoCodeID(ByVal PromoCodeID As Integer) As WC_PromoCode
        Dim objPromoCode As New WC_PromoCode()
        Dim objPromoCodes As List(Of WC_PromoCode) = GetPromoCodeList(New List(Of Integer)({PromoCodeID}))

        If objPromoCodes.Count > 0 Then
            objPromoCode = objPromoCodes(0)
        End If

        Return objPromoCode
    End Function

    ''' <summary>
    ''' This is the loader behind every lookup in this class. IDs of 0 or below and duplicates are
    ''' dropped, an empty remainder skips the database entirely, and the rest are read in one query
    ''' ordered by Name. Example: {5, 0, 5, -2, 8} becomes {5, 8}.
    ''' </summary>
    Public Function GetPromoCodeList(ByVal PromoCodeIDs As List(Of Integer)) As List(Of WelviNo.WC_PromoCode)

        Dim objPromoCodes As New List(Of WC_PromoCode)
        If PromoCodeIDs Is Nothing Then PromoCodeIDs = New List(Of Integer)
        PromoCodeIDs = PromoCodeIDs.Where(Function(id As Integer) id > 0).Distinct.ToList()

        If PromoCodeIDs.Count > 0 Then
            Dim objData As WC_Data = InitializeDataAccessLayer()
            Try
                ' The filtered IDs are turned into the IN list by WC_ListHelper. The count check
                ' above guarantees at least one ID reaches this point.
                Dim strSQL As String = "Select * From PromoCode Where PromoCodeID in (" + WC_ListHelper.ConvertListToCommaSeperatedString(PromoCodeIDs, False) + ") ORDER BY Name"
                objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
                ' Mapping runs while the reader is still open, so any flag-driven lookups in
                ' MapDataReaderToObject happen once per row during the read.
                While objData.DataReader.Read()
                    Dim objPromoCode As New WC_PromoCode()
                    MapDataReaderToObject(objData.DataReader, objPromoCode)
                    objPromoCode.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objPromoCodes.Add(objPromoCode)
                End While
                objData.CloseDataReader()
            Catch ex As Exception
                Throw (ex)
            Finally
                objData.Dispose()
            End Try
        End If

        Return objPromoCodes
    End Function
#End Region
#Region "Get All PromoCodes Relating to an Event"
    Public Function GetPromoCodesByEventID(ByVal EventID As Integer) As List(Of WC_PromoCode)
        Return GetPromoCodesByEventIDs(New List(Of Integer)({EventID}))
    End Function

    ''' <summary>
    ''' Works in two steps: the event links give the promo code IDs, which GetPromoCodeList then
    ''' loads. The Distinct here avoids repeated IDs when a code is attached to several of the
    ''' events.
    ''' </summary>
    Public Function GetPromoCodesByEventIDs(ByVal EventIDs As List(Of Integer)) As List(Of WC_PromoCode)
        Dim objEventPromoCodeManager As New WC_EventPromoCodeManager
        Dim objEvent2PromoCodes As List(Of WC_EventPromoCode) = objEventPromoCodeManager.GetEventPromoCodesByEventIDs(EventIDs)
        Dim objPromoCodeIDs As List(Of Integer) = objEvent2PromoCodes.Select(Function(e2pc As WC_EventPromoCode) e2pc.PromoCodeID).Distinct.ToList

        Return GetPromoCodeList(objPromoCodeIDs)
    End Function
#End Region
#Region "Get All PromoCodes Relating to an Event Price"
    Public Function GetPromoCodesByEventPriceID(ByVal EventPriceID As Integer) As List(Of WC_PromoCode)
        Return GetPromoCodesByEventPriceIDs(New List(Of Integer)({EventPriceID}))
    End Function

    ''' <summary>
    ''' Walks three levels: event prices to EventPricePromoCode rows, their EventPromoCodeIDs to
    ''' EventPromoCode rows, and those rows' PromoCodeIDs to promo codes. Distinct is not applied
    ''' here, but GetPromoCodeList dedupes the final IDs, so a code reached through several prices
    ''' is returned once.
    ''' </summary>
    Public Function GetPromoCodesByEventPriceIDs(ByVal EventPriceIDs As List(Of Integer)) As List(Of WC_PromoCode)
        Dim objEventPricePromoCodeManager As New WC_EventPricePromoCodeManager
        Dim objPromoCodeManager As New WC_EventPromoCodeManager
        Dim objEventPricesPromoCodes As List(Of WC_EventPricePromoCode) = objEventPricePromoCodeManager.GetEventPricePromoCodeByEventPriceIDs(EventPriceIDs)
        Dim objEventPromoCodeIDs As List(Of Integer) = objEventPricesPromoCodes.Select(Function(objEventPricePromoCode As WC_EventPricePromoCode) objEventPricePromoCode.EventPromoCodeID).ToList
        Dim objEventPromoCodes As List(Of WC_EventPromoCode) = objPromoCodeManager.GetEventPromoCodeList(objEventPromoCodeIDs)
        Dim objPromoCodeIDs As List(Of Integer) = objEventPromoCodes.Select(Function(objEventPromoCode As WC_EventPromoCode) objEventPromoCode.PromoCodeID).ToList

        Return GetPromoCodeList(objPromoCodeIDs)
    End Function
#End Region
#Region "Get Promo Codes By EventID and Code"
    ''' <summary>
    ''' Returns the first match in Name order, or a new default WC_PromoCode when nothing matches,
    ''' so the result is never Nothing.
    ''' </summary>
    Public Function GetPromoCodeByEventIDAndCode(ByVal EventID As Integer, ByVal Code As String) As WC_PromoCode
        Dim objPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventIDsAndCodes(New List(Of Integer)({EventID}), New List(Of String)({Code}))
        Dim objPromoCode As New WC_PromoCode
        If Not objPromoCodes Is Nothing AndAlso objPromoCodes.Count > 0 Then objPromoCode = objPromoCodes(0)
        Return objPromoCode
    End Function

    ''' <summary>
    ''' Matching is case-insensitive because both the requested codes and the stored Code are
    ''' lowered before comparison, so ABC10 finds abc10. Blank or whitespace codes are discarded
    ''' first. If no event IDs or no codes remain, the method returns an empty list without touching
    ''' the database.
    ''' </summary>
    Public Function GetPromoCodesByEventIDsAndCodes(ByVal EventIDs As List(Of Integer), ByVal Codes As List(Of String)) As List(Of WC_PromoCode)
        If EventIDs Is Nothing Then EventIDs = New List(Of Integer)
        If Codes Is Nothing Then Codes = New List(Of String)
        Codes = Codes.Where(Function(strCode As String) Not String.IsNullOrWhiteSpace(strCode)).ToList()

        Dim objPromoCodes As New List(Of WC_PromoCode)
        If EventIDs.Count = 0 OrElse Codes.Count = 0 Then
            Return objPromoCodes
        End If
        ' All promo codes of the events are loaded and then filtered in memory, keeping the Name
        ' order from GetPromoCodeList.
        Dim objEventPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventIDs(EventIDs)
        Dim objCodes As List(Of String) = Codes.Where(Function(strCode As String) Not String.IsNullOrWhiteSpace(strCode)).Select(Function(strCode As String) strCode.ToLower).ToList()

        Return objEventPromoCodes.Where(Function(objPromoCode As WC_PromoCode) objCodes.Contains(objPromoCode.Code.ToLower)).ToList()
    End Function
#End Region
#Region "Get Promo Codes By EventPriceID and Code"
    ''' <summary>
    ''' Event price counterpart of GetPromoCodeByEventIDAndCode. It returns the first match or a new
    ''' default WC_PromoCode, never Nothing.
    ''' </summary>
    Public Function GetPromoCodeByEventPriceIDAndCode(ByVal EventPriceID As Integer, ByVal Code As String) As WC_PromoCode
        Dim objPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventPriceIDsAndCodes(New List(Of Integer)({EventPriceID}), New List(Of String)({Code}))
        Dim objPromoCode As New WC_PromoCode
        If Not objPromoCodes Is Nothing AndAlso objPromoCodes.Count > 0 Then objPromoCode = objPromoCodes(0)
        Return objPromoCode
    End Function

    ''' <summary>
    ''' Follows the same rules as GetPromoCodesByEventIDsAndCodes, but scoped by event price: blank
    ''' codes are dropped, empty inputs return early, and codes are compared after lowering both
    ''' sides.
    ''' </summary>
    Public Function GetPromoCodesByEventPriceIDsAndCodes(ByVal EventPriceIDs As List(Of Integer), ByVal Codes As List(Of String)) As List(Of WC_PromoCode)
        If EventPriceIDs Is Nothing Then EventPriceIDs = New List(Of Integer)
        If Codes Is Nothing Then Codes = New List(Of String)
        Codes = Codes.Where(Function(strCode As String) Not String.IsNullOrWhiteSpace(strCode)).ToList()

        Dim objPromoCodes As New List(Of WC_PromoCode)
        If EventPriceIDs.Count = 0 OrElse Codes.Count = 0 Then
            Return objPromoCodes
        End If

        Dim objEventPriceIDPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventPriceIDs(EventPriceIDs)
        Dim objCodes As List(Of String) = Codes.Where(Function(strCode As String) Not String.IsNullOrWhiteSpace(strCode)).Select(Function(strCode As String) strCode.ToLower).ToList()

        Return objEventPriceIDPromoCodes.Where(Function(objPromoCode As WC_PromoCode) objCodes.Contains(objPromoCode.Code.ToLower)).ToList()
    End Function
#End Region
#End Region
#Region "Promo Code Helper Methods"
#Region "Check Usability"
    ''' <summary>
    ''' Resolves a code for an event and applies CanUsePromoCode to it. A miss is detected by
    ''' PromoCodeID &gt; 0 because the lookup returns a default object instead of Nothing. With
    ''' ThrowUsabilityExceptions, the first failure is thrown as an Exception with a user-facing
    ''' message. Without it, the method returns Nothing for both not-found and unusable codes.
    ''' </summary>
    Public Function GetUsablePromoCodesForEventIDAndCode(ByVal EventID As Integer, ByVal Code As String, Optional ByVal ThrowUsabilityExceptions As Boolean = False) As WC_PromoCode
        Dim objPromoCode As WC_PromoCode = GetPromoCodeByEventIDAndCode(EventID, Code)

        If Not objPromoCode Is Nothing AndAlso objPromoCode.PromoCodeID > 0 Then
            ' we found it, now we need to validate wether it is usable
            If CanUsePromoCode(objPromoCode, ThrowUsabilityExceptions) Then
                Return objPromoCode
            End If
        Else
            ' Throw exceptin if options specify.
            If ThrowUsabilityExceptions Then
                Throw New Exception("This is not a valid code.")
            End If
        End If

        ' Deal with case where promocode is not found or some other situation Where code is not usable.
        Return Nothing
    End Function

    ''' <summary>
    ''' Works like the event version, but when several promo codes linked to the given prices share
    ''' the code, only the first one in Name order is checked. A failure on that one returns Nothing
    ''' or throws, even if a later match would pass.
    ''' </summary>
    Public Function GetUsablePromoCodeForEventPriceIDsAndCode(ByVal EventPriceIDs As List(Of Integer), ByVal Code As String, Optional ByVal ThrowUsabilityExceptions As Boolean = False) As WC_PromoCode
        Dim objPromoCodes As List(Of WC_PromoCode) = GetPromoCodesByEventPriceIDsAndCodes(EventPriceIDs, New List(Of String)({Code}))

        If Not objPromoCodes Is Nothing AndAlso objPromoCodes.Count > 0 Then
            Dim objPromoCode As WC_PromoCode = objPromoCodes(0)
            ' we found it, now we need to validate wether it is usable
            If CanUsePromoCode(objPromoCode, ThrowUsabilityExceptions) Then
                Return objPromoCode
            End If
        Else
            ' Throw exceptin if options specify.
            If ThrowUsabilityExceptions Then
                Throw New Exception("This is not a valid code.")
            End If
        End If

        ' Deal with case where promocode is not found or some other situation Where code is not usable.
        Return Nothing
    End Function

    ''' <summary>
    ''' The checks run in a fixed order, and the first failure decides the outcome and the message:
    ''' use limit, then start, then end. IsPromoCodeExpired returns True while the code is still
    ''' within its end bound, which is why the expired case tests Not IsPromoCodeExpired.
    ''' </summary>
    Public Function CanUsePromoCode(ByVal PromoCode As WC_PromoCode, Optional ByVal ThrowUsabilityExceptions As Boolean = False) As Boolean
        If IsPromoCodeUsedToManyTimes(PromoCode) Then
            If ThrowUsabilityExceptions Then
                Throw New Exception("This code has been used the maximum number of times.")
            End If
            Return False
        ElseIf Not IsPromoCodeStarted(PromoCode) Then
            If ThrowUsabilityExceptions Then
                Throw New Exception("This code is not active yet.")
            End If
            Return False
        ElseIf Not IsPromoCodeExpired(PromoCode) Then
            If ThrowUsabilityExceptions Then
                Throw New Exception("This code has expired.")
            End If
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True only for limited codes whose UseCount has reached MaxUses. For example, MaxUses
    ''' 10 with UseCount 10 gives True, and UseCount 9 gives False. When the object reports no count
    ''' yet, the count is fetched from the sign-up link table and stored on the promo code, so this
    ''' check changes the object.
    ''' </summary>
    Public Function IsPromoCodeUsedToManyTimes(ByVal PromoCode As WC_PromoCode) As Boolean
        If Not PromoCode.HasInfiniteUses Then
            If Not PromoCode.IsUseCountSet Then
                Dim objEventSignupEventPricePromoCodeManager As New WC_EventSignUpEventPricePromoCodeManager
                PromoCode.UseCount = objEventSignupEventPricePromoCodeManager.GetPromoCodeUseCountByPromoCodeID(PromoCode.PromoCodeID)
            End If

            If PromoCode.MaxUses <= PromoCode.UseCount Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns True when StartsNow is set, or when the start moment is not after TestDate, which
    ''' defaults to now. Without a StartTime, the start is midnight at the beginning of StartDate. A
    ''' StartTime is appended to the date text and parsed after rewriting Midnight and Noon, so
    ''' 12:00 Midnight becomes 12:00 AM and 12:00 Noon becomes 12:00 PM.
    ''' </summary>
    Public Function IsPromoCodeStarted(ByVal PromoCode As WC_PromoCode, Optional ByVal TestDate As DateTime? = Nothing) As Boolean
        If TestDate Is Nothing Then TestDate = DateTime.Now
        If Not PromoCode.StartsNow Then
            Dim PromoCodeStartDateTime As Date = PromoCode.StartDate.Date
            ' ToShortDateString and DateTime.Parse both use the current culture, so the date round
            ' trip stays consistent. A StartTime text that still fails to parse makes
            ' DateTime.Parse throw FormatException.
            If Not String.IsNullOrWhiteSpace(PromoCode.StartTime) Then PromoCodeStartDateTime = DateTime.Parse(PromoCodeStartDateTime.ToShortDateString() + " " + PromoCode.StartTime.Replace("Midnight", "AM").Replace("Noon", "PM"))
            If PromoCodeStartDateTime > TestDate Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True while the code is still usable by its end bound, and False once TestDate
    ''' (default now) is past it. Codes without Expires always return True.
    ''' </summary>
    Public Function IsPromoCodeExpired(ByVal PromoCode As WC_PromoCode, Optional ByVal TestDate As DateTime? = Nothing) As Boolean
        If TestDate Is Nothing Then TestDate = DateTime.Now
        If PromoCode.Expires Then
            Dim PromoCodeEndDateTime As Date = PromoCode.EndDate.Date
            If Not String.IsNullOrWhiteSpace(PromoCode.EndTime) Then
                ' With an EndTime, the end moment is the end date at that time, using the same
                ' Midnight/Noon rewrite and culture round trip as the start check.
                PromoCodeEndDateTime = DateTime.Parse(PromoCodeEndDateTime.ToShortDateString() + " " + PromoCode.EndTime.Replace("Midnight", "AM").Replace("Noon", "PM"))
            Else
                ' if end time is not set, then we want to assure that it will continue to work for the whole end date.
                PromoCodeEndDateTime = PromoCodeEndDateTime + TimeSpan.FromDays(1)
            End If


            ' The comparison is strict, so a code stays usable at exactly its end moment. With no
            ' EndTime, the bound is the midnight after EndDate, so an end date of day D keeps the
            ' code valid through 23:59:59 on D.
            If PromoCodeEndDateTime < TestDate Then
                Return False
            End If
        End If

        Return True
    End Function
#End Region

    ''' <summary>
    ''' Returns whether the promo code is linked to the event price. A missing or empty
    ''' AssociatedEventPriceIDs list is treated as not loaded, so it is fetched and cached on the
    ''' promo code. A code with no price links therefore queries again on every call.
    ''' </summary>
    Public Function CanEventPriceIDUsePromoCode(ByVal PromoCode As WC_PromoCode, ByVal EventPriceID As Integer) As Boolean
        If PromoCode.AssociatedEventPriceIDs Is Nothing OrElse PromoCode.AssociatedEventPriceIDs.Count = 0 Then
            Dim objEventPricePromoCodeManager As New WC_EventPricePromoCodeManager
            PromoCode.AssociatedEventPriceIDs = objEventPricePromoCodeManager.GetEventPricePromoCodeByPromoCodeID(PromoCode.PromoCodeID).Select(Function(eventPricePromoCode As WC_EventPricePromoCode) eventPricePromoCode.EventPriceID).ToList
        End If

        If Not PromoCode.AssociatedEventPriceIDs.Contains(EventPriceID) Then
            Return False
        End If

        Return PromoCode.AssociatedEventPriceIDs.Contains(EventPriceID)
    End Function

    ''' <summary>
    ''' Collects the distinct event prices of the sign-ups and finds the first usable promo code
    ''' with this code among them. If one exists, it computes the per-sign-up discounts. It returns
    ''' Nothing when no usable code is found and exceptions are not requested.
    ''' </summary>
    Public Function CalculateDiscountForEventSignUpsAndCode(ByVal Code As String, ByVal EventSignUps As List(Of WC_EventSignUp), Optional ByVal ThrowUsabilityExceptions As Boolean = False, Optional ByVal ForceMemberPricing As Boolean = False) As Dictionary(Of Integer, Decimal)
        If EventSignUps Is Nothing Then EventSignUps = New List(Of WC_EventSignUp)
        Dim EventPriceIDs As List(Of Integer) = EventSignUps.Select(Function(objEventSignUp As WC_EventSignUp) objEventSignUp.EventPriceID).Distinct.ToList()

        ' Turning this on makes the lookup fill AssociatedEventPriceIDs for each candidate, so the
        ' per-sign-up CanEventPriceIDUsePromoCode checks reuse those lists instead of querying.
        ' The flag stays on for this instance afterwards.
        IncludeEventPriceIDAssociationsInDataMapping = True
        Dim objPromoCode As WC_PromoCode = GetUsablePromoCodeForEventPriceIDsAndCode(EventPriceIDs, Code, ThrowUsabilityExceptions)

        If Not objPromoCode Is Nothing Then
            Return CalculateDiscountForEventSignUps(objPromoCode, EventSignUps, ThrowUsabilityExceptions, ForceMemberPricing)
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns a map from EventSignUpID to discount for the sign-ups whose event price is linked to
    ''' the code, and leaves unlinked sign-ups out. It returns Nothing for a missing code, for no
    ''' sign-ups, or for no linked sign-ups when exceptions are not requested.
    ''' </summary>
    Public Function CalculateDiscountForEventSignUps(ByVal PromoCode As WC_PromoCode, ByVal EventSignUps As List(Of WC_EventSignUp), Optional ByVal ThrowUsabilityExceptions As Boolean = False, Optional ByVal ForceMemberPricing As Boolean = False) As Dictionary(Of Integer, Decimal)
        If PromoCode Is Nothing OrElse EventSignUps Is Nothing OrElse EventSignUps.Count <= 0 Then Return Nothing

        Dim objAppliedSignUps As List(Of WC_EventSignUp) = EventSignUps.Where(Function(objEventSignUp As WC_EventSignUp) CanEventPriceIDUsePromoCode(PromoCode, objEventSignUp.EventPriceID)).ToList()
        If objAppliedSignUps.Count = 0 Then
            If ThrowUsabilityExceptions Then
                If EventSignUps.Count > 1 Then
                    Throw New Exception("This code does not apply to these items.")
                Else
                    Throw New Exception("This code does not apply to this item.")
                End If
            Else
                Return Nothing
            End If
        End If

        ' Each linked sign-up gets an entry that starts at 0, so a sign-up whose discount is 0, or
        ' whose calculation failed silently, still appears with 0. A sign-up ID seen twice adds
        ' both discounts into one entry.
        Dim objDiscountsBySignUpID As New Dictionary(Of Integer, Decimal)
        For Each objSignUp As WC_EventSignUp In objAppliedSignUps
            If Not objDiscountsBySignUpID.ContainsKey(objSignUp.EventSignUpID) Then
                objDiscountsBySignUpID.Item(objSignUp.EventSignUpID) = 0
            End If
            Try
                ' The inner call throws on over-use because True is passed, and the catch blocks
                ' below decide whether that reaches the caller. A positive discount raises the
                ' in-memory UseCount by the sign-up's quantity. Nothing here writes that count
                ' back.
                Dim DiscountAmount As Decimal = CalculateDiscountForEventSignUp(PromoCode, objSignUp, True, ForceMemberPricing)
                If DiscountAmount > 0 Then
                    PromoCode.UseCount += objSignUp.Quantity
                    objDiscountsBySignUpID.Item(objSignUp.EventSignUpID) += DiscountAmount
                End If
            Catch ex As NullReferenceException
                ' A price that cannot be loaded is raised as NullReferenceException, and this
                ' block always rethrows it, whatever ThrowUsabilityExceptions says.
                Throw
            Catch ex As Exception
                ' Other failures, such as the over-use message, are rethrown only on request.
                ' Otherwise that sign-up keeps its 0 entry and the loop continues.
                If ThrowUsabilityExceptions Then
                    Throw
                End If
            End Try
        Next

        Return objDiscountsBySignUpID
    End Function

    ''' <summary>
    ''' Computes the discount for one sign-up. It returns 0 when the price is not linked to the
    ''' code, when the quantity is 0 or less, or when the unit price is 0 or less. The event price
    ''' is taken from the sign-up or loaded by ID. A profile is loaded only for member-priced or
    ''' members-only items, so GetUnitPrice can choose between prices.
    ''' </summary>
    Public Function CalculateDiscountForEventSignUp(ByVal PromoCode As WC_PromoCode, ByVal EventSignUp As WC_EventSignUp, Optional ByVal ThrowUsabilityExceptions As Boolean = False, Optional ByVal ForceMemberPricing As Boolean = False) As Decimal
        If Not CanEventPriceIDUsePromoCode(PromoCode, EventSignUp.EventPriceID) Then
            Return 0
        End If
        If EventSignUp.Quantity <= 0 Then
            Return 0
        End If
        Dim objEventPrice As WC_EventPrice = EventSignUp.EventPrice
        If objEventPrice Is Nothing OrElse objEventPrice.EventPriceID <= 0 Then
            Dim objEventPriceManager As New WC_EventPriceManager
            objEventPrice = objEventPriceManager.GetEventPrice(EventSignUp.EventPriceID, False, False)
            If objEventPrice Is Nothing OrElse objEventPrice.EventPriceID <= 0 Then
                ' Missing price data is reported as NullReferenceException, which
                ' CalculateDiscountForEventSignUps always lets through.
                Throw New NullReferenceException("Cannot load price of event item. Cannot determine discount.")
            End If
        End If
        Dim objProfile As WC_Profile = Nothing
        If objEventPrice.HasMemberPricing OrElse objEventPrice.MembersOnly Then
            Dim objProfileManager As New WC_ProfileManager
            objProfile = objProfileManager.GetProfileFromProfileID(EventSignUp.ProfileID)
        End If
        Dim objEventPriceManager2 As New WC_EventPriceManager

        Dim UnitPrice As Double = objEventPriceManager2.GetUnitPrice(objEventPrice, objProfile, ForceMemberPricing)
        If UnitPrice <= 0 Then Return 0

        ' The use count must be known before the quantity is compared with UsesRemaining. It is
        ' fetched once and kept on the promo code.
        If Not PromoCode.IsUseCountSet Then
            Dim objEventSignupEventPricePromoCodeManager As New WC_EventSignUpEventPricePromoCodeManager
            PromoCode.UseCount = objEventSignupEventPricePromoCodeManager.GetPromoCodeUseCountByPromoCodeID(PromoCode.PromoCodeID)
        End If

        Dim DiscountAmount As Decimal = 0
        ' Example: Quantity 3 with 1 use remaining gives OverQuantity 2 and the message "Promo
        ' code can only be used 1 more time. Please remove 2 "item name" items." The s suffixes
        ' are added only when the numbers are not 1.
        If Not PromoCode.HasInfiniteUses AndAlso EventSignUp.Quantity > PromoCode.UsesRemaining Then
            If ThrowUsabilityExceptions Then
                Dim OverQuantity As Double = EventSignUp.Quantity - PromoCode.UsesRemaining
                Dim RemainingUseLabel As String = ""
                Dim OverQuantityLabel As String = ""
                If PromoCode.UsesRemaining <> 1 Then RemainingUseLabel = "s"
                If OverQuantity <> 1 Then OverQuantityLabel = "s"
                Throw New Exception(String.Format("Promo code can only be used {0} more time{1}. Please remove {2} ""{3}"" item{4}.", PromoCode.UsesRemaining, RemainingUseLabel, OverQuantity, objEventPrice.Descr, OverQuantityLabel))
            Else
                Return 0
            End If
        End If

        ' DiscountType 0 is a fixed amount per unit, so Discount 5 and Quantity 3 give 15.
        ' DiscountType 1 is a percentage of the unit price, so Discount 15, UnitPrice 40 and
        ' Quantity 3 give 15 × 40 × 3 / 100 = 18. Any other type leaves the discount at 0.
        If PromoCode.DiscountType = 0 Then
            DiscountAmount = PromoCode.Discount * EventSignUp.Quantity
        ElseIf PromoCode.DiscountType = 1 Then
            ' Percentage
            DiscountAmount = CDec(CDec(PromoCode.Discount) * UnitPrice * EventSignUp.Quantity) / 100
        End If

        ' Rounds to cents through an Integer count of hundredths. Math.Round on a Decimal rounds
        ' halves to even: 12.345 becomes 1234.5, then 1234, then 12.34, while 12.355 becomes
        ' 12.36. When the hundredths exceed the Integer range, Convert.ToInt32 throws
        ' OverflowException.
        Return CDec(Convert.ToInt32(Math.Round(DiscountAmount * 100))) / 100
    End Function

    ''' <summary>
    ''' Builds, but does not save, a negative adjustment for one sign-up's discount. The discount is
    ''' computed without throwing and then capped, so a discount of 18 with a cap of 10 gives an
    ''' AdjustmentAmount of -10. A zero discount, or a cap of 0 or below, returns Nothing.
    ''' </summary>
    Public Function CreateAdjustmentForPromoCodeAndSignUp(ByVal PromoCode As WC_PromoCode, ByVal EventSignUp As WC_EventSignUp, ByVal DiscountAmoutCap As Decimal, Optional ByVal ForceMemberPricing As Boolean = False, Optional ByVal DefaultProfileId As Integer = 0) As WelviNo.WC_Adjustment
        Dim DiscountAmout As Decimal = CalculateDiscountForEventSignUp(PromoCode, EventSignUp, False, ForceMemberPricing)
        DiscountAmout = Math.Min(DiscountAmout, DiscountAmoutCap)

        If DiscountAmout <= 0 Then Return Nothing
        ' The adjustment type is loaded on demand and kept on the promo code, so later calls for
        ' the same object reuse it once it has been found.
        If PromoCode.AdjustmentType Is Nothing Then
            Dim objAdjustmentTypePromoCodeManager As New WC_AdjustmentTypePromoCodeManager
            PromoCode.AdjustmentType = objAdjustmentTypePromoCodeManager.GetAdjustementTypeByPromoCodeID(PromoCode.PromoCodeID)
        End If
        Dim objAdjustment As New WC_Adjustment

        objAdjustment.AdjustmentAmount = -1 * DiscountAmout
        objAdjustment.DateChanged = EventSignUp.SignUpDate
        objAdjustment.DateCreated = EventSignUp.SignUpDate
        ' The description needs EventSignUp.EventPrice to be set on the sign-up. The price that
        ' CalculateDiscountForEventSignUp may load is not stored back on it.
        objAdjustment.Descr = "Promo Code: " & PromoCode.Name & " - " & EventSignUp.EventPrice.Descr
        objAdjustment.AdjustmentTypeID = PromoCode.AdjustmentType.AdjustmentTypeID
        objAdjustment.AdjustmentType = If(PromoCode.AdjustmentType IsNot Nothing, PromoCode.AdjustmentType.AdjustmentType, "")
        objAdjustment.ReferenceNum = ""

        ' A sign-up with ProfileID 0 is charged to DefaultProfileId instead.
        If EventSignUp.ProfileID = 0 Then
            objAdjustment.ProfileID = DefaultProfileId
        Else
            objAdjustment.ProfileID = EventSignUp.ProfileID
        End If

        ' All date fields take the sign-up date, so the adjustment is dated to the sign-up rather
        ' than to the moment it is built.
        objAdjustment.AdjustmentDate = EventSignUp.SignUpDate
        objAdjustment.Batch_Posting = ""
        objAdjustment.ApplyDate = EventSignUp.SignUpDate

        Return objAdjustment
    End Function
#End Region
#Region "Export Methods"
    ''' <summary>
    ''' Builds the usage report query. Starting at PromoCode, outer joins follow the event link,
    ''' event price link, sign-up usage link, sign-up, price, profile, invoice line and invoice.
    ''' Adjustments must match both the usage row's AdjustmentID and the invoice line. The WHERE
    ''' clause filters on the event and requires a usage row, so only actual uses appear, one row
    ''' per grouped sign-up.
    ''' </summary>
    Public Function GetUsageReportSQL(ByVal EventID As Integer, Optional ByVal PromoCodeID As Integer = 0) As String
        Dim objFields As New List(Of String)
        objFields.Add("PromoCode.Name AS [PromoCode Name]")
        objFields.Add("PromoCode.Code AS [PromoCode Code]")
        objFields.Add("ISNULL(Profile.ProfileID, 0) AS [Profile ID]")
        objFields.Add("ISNULL(Profile.ReportName, '') AS [Profile ReportName]")
        objFields.Add("ISNULL(EventSignUps.EventSignUpID, 0) AS [Sign Up ID]")
        objFields.Add("ISNULL(EventSignUps.FName, '') AS [Sign Up First Name]")
        objFields.Add("ISNULL(EventSignUps.LName, '') AS [Sign Up Last Name]")
        objFields.Add("ISNULL(EventSignUps.OrgName, '') AS [Sign Up Org Name]")
        objFields.Add("ISNULL(EventSignUps.Email, '') AS [Sign Up Email]")
        objFields.Add("ISNULL(EventSignUps.SignUpDate, '') AS [Sign Up Date]")
        objFields.Add("ISNULL(EventSignUps.Amount, '') AS [Sign Up Amount]")
        objFields.Add("ISNULL(EventSignUps.Quantity, '') AS [Sign Up Quantity]")
        objFields.Add("ISNULL(Invoice.InvoiceNum, 0) AS [Invoice Number]")
        objFields.Add("ISNULL(EventPrice.EventPriceID, 0) AS [Event Item ID]")
        objFields.Add("ISNULL(EventPrice.Descr, '') AS [Event Item]")
        ' Adjustments are summed per group and negated, so promo discounts stored as negative
        ' amounts show as positive. Adjustments of -10 and -5 report 15, and no matching
        ' adjustment reports 0.
        objFields.Add("ISNULL(SUM(Adjustments.AdjustmentAmount), 0) * -1 AS [Adjustment Amount]")


        Dim strSQL As String = "SELECT " + String.Join(",", objFields) + " FROM PromoCode "
        strSQL += "LEFT OUTER JOIN EventPromoCode on PromoCode.PromoCodeID = EventPromoCode.PromoCodeID "
        strSQL += "LEFT OUTER JOIN EventPricePromoCode on EventPromoCode.EventPromoCodeID = EventPricePromoCode.EventPromoCodeID "
        strSQL += "LEFT OUTER JOIN EventSignUpEventPricePromoCode on EventPricePromoCode.EventPricePromoCodeID = EventSignUpEventPricePromoCode.EventPricePromoCodeID "
        strSQL += "LEFT OUTER JOIN EventSignUps on EventSignUpEventPricePromoCode.EventSignUpID = EventSignUps.EventSignUpID "
        strSQL += "LEFT OUTER JOIN EventPrice on EventPrice.EventPriceID = EventSignUps.EventPriceID "
        strSQL += "LEFT OUTER JOIN Profile on EventSignUps.ProfileID = Profile.ProfileID "
        strSQL += "LEFT OUTER JOIN InvoiceLineItem on EventSignUps.EventSignUpID = InvoiceLineItem.EventSignUpID "
        strSQL += "LEFT OUTER JOIN Invoice on InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum "
        strSQL += "LEFT OUTER JOIN Adjustments on EventSignUpEventPricePromoCode.AdjustmentID = Adjustments.AdjustmentID AND Adjustments.InvoiceLineItemID = InvoiceLineItem.LineItemID "
        ' EventID and PromoCodeID are Integer parameters, so only their numeric text is
        ' concatenated into the SQL.
        strSQL += "WHERE EventPromoCode.EventID = " & EventID & " "
        ' A PromoCodeID of 0 or below reports all promo codes of the event.
        If PromoCodeID > 0 Then
            strSQL += "AND EventPromoCode.PromoCodeID = " & PromoCodeID & " "
        End If
        ' Requiring a usage row turns the outer joins up to the usage link into an effective inner
        ' join, which drops promo codes that were never used.
        strSQL += "AND EventSignUpEventPricePromoCode.EventSignUpEventPricePromoCodeID IS NOT NULL "
        ' Every non-aggregated column in the select list must appear here, so adding a field above
        ' means adding it to this GROUP BY as well.
        strSQL += "GROUP BY PromoCode.Name, PromoCode.Code, Profile.ProfileID, Profile.ReportName, EventSignUps.EventSignUpID, EventSignUps.FName, EventSignUps.LName, EventSignUps.OrgName, EventSignUps.Email, EventSignUps.SignUpDate, EventSignUps.Amount, EventSignUps.Quantity, Invoice.InvoiceNum, EventPrice.EventPriceID, EventPrice.Descr "
        strSQL += "ORDER BY PromoCode.Name, EventSignUps.SignUpDate DESC "

        Return strSQL
    End Function

    ''' <summary>
    ''' Runs the whole-event report and copies the column aliases as headers and each row's raw
    ''' values into lists. It then writes a CSV through WC_ExcelUtilities and returns what
    ''' CreateCSVFileOnServer returns, which the email message treats as a root-relative path.
    ''' </summary>
    Public Function GetUsageExportByEventID(ByVal EventID As Integer) As String
        Dim objData As New WC_Data("")
        objData.OpenDataReader(GetUsageReportSQL(EventID), CommandType.Text, Nothing)

        Dim objHeaders As New List(Of String)
        For intFieldIndex As Integer = 0 To objData.DataReader.FieldCount - 1
            objHeaders.Add(objData.DataReader.GetName(intFieldIndex))
        Next

        Dim objRows As New List(Of List(Of Object))
        While objData.DataReader.Read() = True
            Dim objRow As New List(Of Object)
            For intFieldIndex As Integer = 0 To objData.DataReader.FieldCount - 1
                objRow.Add(objData.DataReader.GetValue(intFieldIndex))
            Next
            objRows.Add(objRow)
        End While
        objData.DataReader.Close()
        objData.Dispose()

        ' The file name carries the milliseconds elapsed since DateTime.MinValue, so exports made
        ' at different moments get different names.
        Dim ts As Double = (DateTime.Now - DateTime.MinValue).TotalMilliseconds
        Dim strFileName As String = "WC_Data_" & ts & ".csv"
        Dim objExcelUtilities As New WC_ExcelUtilities
        Return objExcelUtilities.CreateCSVFileOnServer(objHeaders, objRows, strFileName)
    End Function

    ''' <summary>
    ''' Hands EmailMessageAsync a delegate rather than a finished message, so the event lookup,
    ''' query and file creation run when that delegate is invoked. The method returns True
    ''' unconditionally.
    ''' </summary>
    Public Function EmailUsageExportByEventID(ByVal EventID As Integer, Optional ByVal Emails As List(Of String) = Nothing, Optional ByVal Subject As String = "Promo Code Usage Export") As Boolean
        WC_EmailUtilities.EmailMessageAsync(Function() GetEmailUsageExportByEventIDMessage(EventID), Emails, Subject, True, "Export started at ")

        Return True
    End Function

    ''' <summary>
    ''' Produces the email body: a download link for the event's export, or a not-found notice when
    ''' GetEvent returns Nothing. In the not-found case no file is created.
    ''' </summary>
    Public Function GetEmailUsageExportByEventIDMessage(ByVal EventID As Integer) As String
        Dim objEventManager As New WC_EventManager
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)

        Dim strExportDownloadMessage As String = ""
        If Not objEvent Is Nothing Then
            Dim strFilePath As String = GetUsageExportByEventID(EventID)
            strExportDownloadMessage = "Download " & objEvent.EventName & " Promo Code Usage Export at: " & vbNewLine & (New WC_SystemURLManager).MakeRootRelativeURLFullyQualifiedAndSecure(strFilePath)
        Else
            strExportDownloadMessage = "Event with ID of " & EventID & " could not be found. No data exported."
        End If

        Return strExportDownloadMessage
    End Function

    ''' <summary>
    ''' Produces the same export as GetUsageExportByEventID, narrowed to one promo code of the event
    ''' through GetUsageReportSQL's PromoCodeID filter.
    ''' </summary>
    Public Function GetUsageExportByPromoCodeID(ByVal EventID As Integer, ByVal PromoCodeID As Integer) As String
        Dim objData As New WC_Data("")
        objData.OpenDataReader(GetUsageReportSQL(EventID, PromoCodeID), CommandType.Text, Nothing)

        Dim objHeaders As New List(Of String)
        For intFieldIndex As Integer = 0 To objData.DataReader.FieldCount - 1
            objHeaders.Add(objData.DataReader.GetName(intFieldIndex))
        Next

        Dim objRows As New List(Of List(Of Object))
        While objData.DataReader.Read() = True
            Dim objRow As New List(Of Object)
            For intFieldIndex As Integer = 0 To objData.DataReader.FieldCount - 1
                objRow.Add(objData.DataReader.GetValue(intFieldIndex))
            Next
            objRows.Add(objRow)
        End While
        objData.DataReader.Close()
        objData.Dispose()

        Dim ts As Double = (DateTime.Now - DateTime.MinValue).TotalMilliseconds
        Dim strFileName As String = "WC_Data_" & ts & ".csv"
        Dim objExcelUtilities As New WC_ExcelUtilities
        Return objExcelUtilities.CreateCSVFileOnServer(objHeaders, objRows, strFileName)
    End Function

    ''' <summary>
    ''' Promo-code variant of EmailUsageExportByEventID. It also defers the work to the delegate and
    ''' returns True unconditionally.
    ''' </summary>
    Public Function EmailUsageExportByPromoCodeID(ByVal EventID As Integer, ByVal PromoCodeID As Integer, Optional ByVal Emails As List(Of String) = Nothing, Optional ByVal Subject As String = "Promo Code Usage Export") As Boolean
        WC_EmailUtilities.EmailMessageAsync(Function() GetEmailUsageExportByPromoCodeIDMessage(EventID, PromoCodeID), Emails, Subject, True, "Export started at ")

        Return True
    End Function

    ''' <summary>
    ''' Checks the event first and then the promo code, and builds the link message only when both
    ''' are found. When both are missing, the event-missing message takes precedence.
    ''' </summary>
    Public Function GetEmailUsageExportByPromoCodeIDMessage(ByVal EventID As Integer, ByVal PromoCodeID As Integer) As String
        Dim objEventManager As New WC_EventManager
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)
        Dim objPromoCode As WC_PromoCode = GetPromoCodeByPromoCodeID(PromoCodeID)

        Dim strExportDownloadMessage As String = ""
        If Not objEvent Is Nothing AndAlso Not objPromoCode Is Nothing Then
            Dim strFilePath As String = GetUsageExportByPromoCodeID(EventID, PromoCodeID)
            strExportDownloadMessage = String.Format("Download {0} Promo Code Usage Export for promo code ""{1}""" & vbNewLine & "{2}", objEvent.EventName, objPromoCode.Name, (New WC_SystemURLManager).MakeRootRelativeURLFullyQualifiedAndSecure(strFilePath))
        ElseIf objEvent Is Nothing Then
            strExportDownloadMessage = "Event with ID of " & EventID & " could not be found. No data exported."
        Else
            strExportDownloadMessage = "Promo Code with ID of " & PromoCodeID & " could not be found. No data exported."
        End If

        Return strExportDownloadMessage
    End Function
#End Region
#Region "MapDataReaderToObject"
    ''' <summary>
    ''' Copies each column only when the reader has it, so a narrower select leaves the missing
    ''' properties at their current values. DiscountType is read as a Byte. Each enabled Include
    ''' flag then adds one separate query per mapped promo code, keyed by the PromoCodeID just read,
    ''' so the ID column must be present for those lookups to hit.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_PromoCode)
        'Map DataReader to object
        If WC_Data.DataReaderHasColumn("PromoCodeID", DataReader) = True Then obj.PromoCodeID = CType(WC_Data.GetDataReaderItemValue("PromoCodeID", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then obj.Name = CType(WC_Data.GetDataReaderItemValue("Name", DataReader), String)
        If WC_Data.DataReaderHasColumn("Code", DataReader) = True Then obj.Code = CType(WC_Data.GetDataReaderItemValue("Code", DataReader), String)
        If WC_Data.DataReaderHasColumn("DiscountType", DataReader) = True Then obj.DiscountType = CType(WC_Data.GetDataReaderItemValue("DiscountType", DataReader), Byte)
        If WC_Data.DataReaderHasColumn("Discount", DataReader) = True Then obj.Discount = CType(WC_Data.GetDataReaderItemValue("Discount", DataReader), Decimal)
        If WC_Data.DataReaderHasColumn("MaxUses", DataReader) = True Then obj.MaxUses = CType(WC_Data.GetDataReaderItemValue("MaxUses", DataReader), Integer)
        If WC_Data.DataReaderHasColumn("StartsNow", DataReader) = True Then obj.StartsNow = CType(WC_Data.GetDataReaderItemValue("StartsNow", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("Expires", DataReader) = True Then obj.Expires = CType(WC_Data.GetDataReaderItemValue("Expires", DataReader), Boolean)
        If WC_Data.DataReaderHasColumn("StartDate", DataReader) = True Then obj.StartDate = CType(WC_Data.GetDataReaderItemValue("StartDate", DataReader), Date)
        If WC_Data.DataReaderHasColumn("StartTime", DataReader) = True Then obj.StartTime = CType(WC_Data.GetDataReaderItemValue("StartTime", DataReader), String)
        If WC_Data.DataReaderHasColumn("EndDate", DataReader) = True Then obj.EndDate = CType(WC_Data.GetDataReaderItemValue("EndDate", DataReader), Date)
        If WC_Data.DataReaderHasColumn("EndTime", DataReader) = True Then obj.EndTime = CType(WC_Data.GetDataReaderItemValue("EndTime", DataReader), String)

        If IncludeEventUseCountInDataMapping Then
            Dim objEventSignUpEventPricePromoCodeManager As New WC_EventSignUpEventPricePromoCodeManager()
            obj.UseCount = objEventSignUpEventPricePromoCodeManager.GetPromoCodeUseCountByPromoCodeID(obj.PromoCodeID)
        End If

        If IncludeEventPriceIDAssociationsInDataMapping Then
            Dim objEventPricePromoCodeManager As New WC_EventPricePromoCodeManager
            obj.AssociatedEventPriceIDs = objEventPricePromoCodeManager.GetEventPricePromoCodeByPromoCodeID(obj.PromoCodeID).Select(Function(eventPricePromoCode As WC_EventPricePromoCode) eventPricePromoCode.EventPriceID).ToList
        End If

        If IncludeAdjustementTypeInDataMapping Then
            Dim objAdjustmentTypePromoCodeManager As New WC_AdjustmentTypePromoCodeManager()
            obj.AdjustmentType = objAdjustmentTypePromoCodeManager.GetAdjustementTypeByPromoCodeID(obj.PromoCodeID)
        End If

        If IncludeEventDiscountAggregateInDataMapping Then
            Dim objEventSignUpEventPricePromoCodeManager As New WC_EventSignUpEventPricePromoCodeManager()
            obj.TotalAppliedDiscountAmount = objEventSignUpEventPricePromoCodeManager.GetSumOfAppliedDiscountsByPromoCodeID(obj.PromoCodeID)
        End If
    End Sub
#End Region

End Class
