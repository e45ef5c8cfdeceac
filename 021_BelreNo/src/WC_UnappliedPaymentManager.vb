' Loads, saves, validates and posts unapplied-payment rows in the UnappliedPayments table by
' building SQL text and running it through WC_Data. Insert, Update and Delete each call IsValid
' first, which blocks changes to rows that the database already shows as posted or applied, so the
' checks read live data rather than the object's own flags. Save runs those three calls for a
' whole list inside one transaction, choosing each call from the object's collection state. The
' query methods rebuild objects through MapDataReaderToObject, and each optional connection and
' transaction pair is handed down unchanged so every step in a batch shares the caller's
' transaction.
Imports System.Data.SqlClient
Imports WelviNo

Public Class WC_UnappliedPaymentManager


#Region "CRUD"

    ''' <summary>
    ''' Writes a new row and stores the value returned by ExecuteInsertCommand as the object's
    ''' UnappliedPaymentID, so the caller can read the new key from obj after the call.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_UnappliedPayment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        ' Any creation or change stamp the caller set is replaced: both dates take the current
        ' time as text, and ChangedBy takes the application's current user name.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim objWC_Data As WC_Data
        ' When a transaction connection is given, WC_Data is built from that connection's
        ' connection string, and the connection and transaction are passed to ExecuteInsertCommand
        ' below.
        If TransactionConnection IsNot Nothing Then
            objWC_Data = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objWC_Data = New WC_Data("")
        End If


        Try
            ' IsValid either returns True or throws, so this branch runs unless validation raises
            ' an exception; for an insert it only requires a positive ProfileID.
            If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) Then
                Dim strInsert As String =
                    "Insert Into UnappliedPayments(InvoiceNumber, ProfileID, AppliedToPaymentID, PaymentDate, ApplyDate, PaymentTypeID, PaymentType, Amount, Refno, CheckNum, Notes, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, PaymentSource, CC_CreditCardNum, CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_Pin, CC_PhoneNum, PostedBy)VALUES(" & obj.InvoiceNumber.ToString & ", " & obj.ProfileID.ToString & ", " & obj.AppliedToPaymentID.ToString & ", " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & obj.PaymentTypeID.ToString & ", " & WC_Data.GetStringSQLValue(obj.PaymentType) & ", " & obj.Amount.ToString & ", " & WC_Data.GetStringSQLValue(obj.Refno) & ", " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & WC_Data.GetStringSQLValue(obj.PaymentSource) & ", " & WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", " & WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", " & WC_Data.GetStringSQLValue(obj.CC_Pin) & ", " & WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", " & WC_Data.GetStringSQLValue(obj.PostedBy) & ")"

                If TransactionConnection IsNot Nothing Then
                    obj.UnappliedPaymentID = objWC_Data.ExecuteInsertCommand(strInsert, TransactionConnection, TransactionObject)
                Else
                    obj.UnappliedPaymentID = objWC_Data.ExecuteInsertCommand(strInsert, Nothing, Nothing)
                End If

                objWC_Data.Dispose()

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row whose key equals obj.UnappliedPaymentID, so obj should hold
    ''' a full record, typically one loaded through GetUnappliedPaymentsList.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_UnappliedPayment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        ' Only the change stamp is refreshed here; DateCreated is written back from obj as it
        ' stands, so a blank or altered value on obj replaces the stored creation date.
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            ' Validation reads the stored row, so a record that is already posted or already
            ' applied cannot be edited even if obj's own Posted or AppliedToPaymentID values say
            ' otherwise.
            If IsValid(obj, WC_Data.CRUDActionType.Update, TransactionConnection, TransactionObject) Then
                Dim strUpdate As String = "Update UnappliedPayments Set InvoiceNumber = " & obj.InvoiceNumber.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", AppliedToPaymentID = " & obj.AppliedToPaymentID.ToString & ", PaymentDate = " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", ApplyDate = " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", PaymentTypeID = " & obj.PaymentTypeID.ToString & ", PaymentType = " & WC_Data.GetStringSQLValue(obj.PaymentType) & ", Amount = " & obj.Amount.ToString & ", Refno = " & WC_Data.GetStringSQLValue(obj.Refno) & ", CheckNum = " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", Posted = " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", Batch_Creation = " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", PaymentSource = " & WC_Data.GetStringSQLValue(obj.PaymentSource) & ", CC_CreditCardNum = " & WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", CC_ValidThrough = " & WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", CC_NameOnCard = " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", CC_BillingAddress1 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", CC_BillingAddress2 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", CC_BillingCity = " & WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", CC_BillingState = " & WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", CC_BillingZip = " & WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", CC_BillingZipExt = " & WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", CC_Pin = " & WC_Data.GetStringSQLValue(obj.CC_Pin) & ", CC_PhoneNum = " & WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", PostedBy = " & WC_Data.GetStringSQLValue(obj.PostedBy) & " Where UnappliedPaymentID = " & obj.UnappliedPaymentID.ToString
                Dim objWC_Data As New WC_Data("")
                If TransactionConnection IsNot Nothing Then
                    objWC_Data.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)
                Else
                    objWC_Data.ExecuteUpdateCommand(strUpdate, Nothing, Nothing)
                End If
                objWC_Data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by key alone; unlike Insert and Update there is no ProfileID check, only the posted
    ''' and applied checks in IsValid.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_UnappliedPayment, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)

        Try
            If IsValid(obj, WC_Data.CRUDActionType.Delete, TransactionConnection, TransactionObject) Then
                Dim strDelete As String = "Delete From UnappliedPayments Where UnappliedPaymentID = " & obj.UnappliedPaymentID.ToString
                Dim objWC_Data As New WC_Data("")
                If TransactionConnection IsNot Nothing Then
                    objWC_Data.ExecuteDeleteCommand(strDelete, TransactionConnection, TransactionObject)
                Else
                    objWC_Data.ExecuteDeleteCommand(strDelete, Nothing, Nothing)
                End If
                objWC_Data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Returns True or throws with a message for the first failed rule; the False initial value is
    ''' never returned, because every failure path raises an exception.
    ''' </summary>
    Public Function IsValid(ByVal obj As WC_UnappliedPayment, ByVal ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Boolean
        Dim blnReturn As Boolean = False

        Try
            Select Case ActionType
                Case WC_Data.CRUDActionType.Insert
                    ' A ProfileID of 0 or below, such as an object created without assigning one,
                    ' fails here with "The ProfileID must be set."
                    If obj.ProfileID <= 0 Then
                        Throw New Exception("The ProfileID must be set.")
                    End If
                Case WC_Data.CRUDActionType.Update
                    If obj.ProfileID <= 0 Then
                        Throw New Exception("The ProfileID must be set.")
                    End If
                    ' Both checks use the optional transaction, so within Save a row changed
                    ' earlier in the same transaction is seen in its uncommitted state.
                    If UnappliedPaymentIsPosted(obj.UnappliedPaymentID, TransactionConnection, TransactionObject) Then Throw New Exception("You cannot modify an unapplied payment that has been posted")
                    If UnappliedPaymentIsAppliedToPayment(obj.UnappliedPaymentID, TransactionConnection, TransactionObject) Then Throw New Exception("You cannot modify an unapplied payment that has been applied to an invoice payment")
                ' Delete skips the ProfileID rule and applies only the two database-state checks,
                ' in the same order as Update: posted first, then applied.
                Case WC_Data.CRUDActionType.Delete
                    If UnappliedPaymentIsPosted(obj.UnappliedPaymentID, TransactionConnection, TransactionObject) Then Throw New Exception("You cannot delete an unapplied payment that has been posted")
                    If UnappliedPaymentIsAppliedToPayment(obj.UnappliedPaymentID, TransactionConnection, TransactionObject) Then Throw New Exception("You cannot delete an unapplied payment that has been applied to an invoice payment")
            End Select
            blnReturn = True

        Catch ex As Exception
            Throw ex
        End Try

        Return blnReturn
    End Function
#End Region

#Region "Unapplied Payment Helper Functions"

    ''' <summary>
    ''' Sets InvoicePayments.AppliedFromUnappliedPaymentID for one invoice payment, linking it back
    ''' to the unapplied payment; the AppliedToPaymentID column on the unapplied row is left
    ''' unchanged.
    ''' </summary>
    Public Sub UpdateAppliedFromPaymentIDOnInvoicePayment(ByVal PaymentID As Integer, ByVal UnappliedPaymentID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)

        Dim objWC_Data As WC_Data
        ' The connection and transaction are required parameters but may still be Nothing, and
        ' whatever is given goes straight to ExecuteUpdateCommand.
        If TransactionConnection IsNot Nothing Then
            objWC_Data = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objWC_Data = New WC_Data("")
        End If

        Try
            Dim strUpdate As String = " Update InvoicePayments Set AppliedFromUnappliedPaymentID = " & UnappliedPaymentID.ToString & " Where PaymentID = " & PaymentID.ToString

            objWC_Data.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)

        Catch ex As Exception
            Throw ex
        Finally
            ' Disposal sits in Finally, so the data object is released whether or not the update
            ' throws.
            objWC_Data.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every unposted row whose creation batch matches BatchNumber, one Delete call per
    ''' row, all under the given connection and transaction.
    ''' </summary>
    Function DeleteUnappliedPaymentByCreationBatchNumber(ByVal BatchNumber As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' The batch lookup runs without the caller's transaction; only the deletes use it.
            ' Each Delete still runs IsValid, so one row that has been applied to a payment throws
            ' and stops the loop at that row.
            For Each obj In GetUnappliedPaymentsForBatchCreationNumber(BatchNumber)
                Delete(obj, TransactionConnection, TransactionObject)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

#Region "Posting"

    ''' <summary>
    ''' Marks one row as posted and records who posted it, when, and under which posting batch. It
    ''' does not call IsValid, so a row that is already posted is simply stamped again.
    ''' </summary>
    Public Function PostUnappliedPayment(ByVal UnappliedPaymentID As Integer, ByVal PostedBy As String, ByVal BatchPosting As String, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim blnReturn As Boolean = False
        Dim objWC_Data As New WC_Data("")

        Try


            ' The time is read once so that the value written to DatePosted is fixed before the
            ' SQL text is built.
            Dim DateNow As DateTime = DateTime.Now

            Dim strUpdate As String = " Update UnappliedPayments Set Posted = 1, DatePosted = " & WC_Data.GetDateSQLValue(DateNow) & ", PostedBy = " & WC_Data.GetStringSQLValue(PostedBy) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(BatchPosting) & " Where UnappliedPaymentID = " & UnappliedPaymentID.ToString

            objWC_Data.ExecuteUpdateCommand(strUpdate, TransactionConnection, TransactionObject)
            ' True is set only after ExecuteUpdateCommand returns without throwing.
            blnReturn = True

        Catch ex As Exception
            Return ex.Message
        Finally
            objWC_Data.Dispose()
        End Try

        Return blnReturn
    End Function

#End Region


#Region "Array Methods"


    ''' <summary>
    ''' Persists a mixed list of new, changed and removed objects in a single transaction on one
    ''' connection that this method opens and owns.
    ''' </summary>
    Sub Save(ByVal objCollection As List(Of WC_UnappliedPayment))

        Dim objWC_Data As New WC_Data("")
        objWC_Data.Connection.Open()
        ' ReadUncommitted isolation lets the IsValid lookups on this same connection see rows
        ' written earlier in the loop before the commit.
        Dim TransactionObject As SqlTransaction = objWC_Data.Connection.BeginTransaction(Data.IsolationLevel.ReadUncommitted)

        Try
            'first set the object collection state for each object
            'if it has an ID of zero then set the object collection state to insert.
            For Each obj In objCollection
                ' A zero key always means the row was never stored, so a zero-key object marked
                ' Modified is still inserted; for example, an object with ID 0 and state Modified
                ' reaches Insert, not Update.
                If obj.UnappliedPaymentID = 0 Then
                    obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If

                ' Objects in any other state, such as Unchanged, match no case and are skipped.
                Select Case obj.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, objWC_Data.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, objWC_Data.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, objWC_Data.Connection, TransactionObject)
                End Select
            Next


            'if everything goes well commit the transaction
            TransactionObject.Commit()
            'then set the object collection states of the objects back to nothing
            For Each obj In objCollection
                'reset the object state to nothing
                obj.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception

            ' On any failure the whole batch is handed to RollBackTransaction, and the collection
            ' states are left as they were, because the reset loop runs only after a successful
            ' commit.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)

        Finally

            objWC_Data.Dispose()

        End Try

    End Sub

#End Region

#Region "Query List"

    ''' <summary>
    ''' Returns one object per matching row for the given keys; keys with no row produce nothing,
    ''' and result order follows what the database returns rather than the order of the list.
    ''' </summary>
    Function GetUnappliedPaymentsList(ByVal UnappliedPaymentIDs As List(Of Integer)) As List(Of WC_UnappliedPayment)

        Dim objReturn As New List(Of WC_UnappliedPayment)

        Dim objWC_Data As New WC_Data("")
        Try
            ' An empty list returns an empty result without querying, which avoids building an IN
            ' clause with nothing between the parentheses.
            If UnappliedPaymentIDs.Count > 0 Then
                ' The keys are joined into a comma-separated list, so IDs 3, 7 and 9 give "in
                ' (3,7,9)".
                Dim strSQL As String = "Select * From UnappliedPayments Where UnappliedPaymentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(UnappliedPaymentIDs, False) & ")"
                objWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
                While objWC_Data.DataReader.Read
                    Dim obj As New WC_UnappliedPayment
                    MapDataReaderToObject(objWC_Data.DataReader, obj)
                    ' Marks the freshly loaded values as the object's original values before it is
                    ' returned.
                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    objReturn.Add(obj)
                End While
                objWC_Data.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try


        Return objReturn

    End Function
    ''' <summary>
    ''' Finds unposted rows in a creation batch in two steps: first their keys, then full objects
    ''' through GetUnappliedPaymentsList.
    ''' </summary>
    Function GetUnappliedPaymentsForBatchCreationNumber(ByVal BatchCreationNumber As String) As List(Of WC_UnappliedPayment)

        Dim objReturn As New List(Of WC_UnappliedPayment)
        Dim objWC_Data As New WC_Data("")
        Try

            Dim objIDs As New List(Of Integer)
            ' Both sides are trimmed, so an argument of " B12 " matches a stored value of "B12  ";
            ' rows with Posted = 1 are excluded.
            Dim strSQL As String = "select UnappliedPaymentID From UnappliedPayments where Posted = 0 AND ltrim(rtrim(batch_creation)) = " & WC_Data.GetStringSQLValue(BatchCreationNumber.Trim)
            objWC_Data.OpenDataReader(strSQL, CommandType.Text, Nothing)
            While objWC_Data.DataReader.Read
                objIDs.Add(objWC_Data.DataReader.GetInt32(0))
            End While
            ' The reader is closed before the second query runs on a new WC_Data instance inside
            ' GetUnappliedPaymentsList.
            objWC_Data.CloseDataReader()
            ' If no keys were found, GetUnappliedPaymentsList returns an empty list without
            ' querying.
            objReturn = GetUnappliedPaymentsList(objIDs)

        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return objReturn

    End Function

#End Region

#Region "Lookups"

    ''' <summary>
    ''' Copies reader columns onto obj by name. Each property is set only when the reader has a
    ''' column of that name, so a narrower SELECT leaves the other properties with whatever obj
    ''' already held. Being Shared, it can map rows read by other queries as well.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_UnappliedPayment)

        If WC_Data.DataReaderHasColumn("UnappliedPaymentID", DataReader) = True Then obj.UnappliedPaymentID = WC_Data.GetDataReaderItemValue("UnappliedPaymentID", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceNumber", DataReader) = True Then obj.InvoiceNumber = WC_Data.GetDataReaderItemValue("InvoiceNumber", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
        If WC_Data.DataReaderHasColumn("AppliedToPaymentID", DataReader) = True Then obj.AppliedToPaymentID = WC_Data.GetDataReaderItemValue("AppliedToPaymentID", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentDate", DataReader) = True Then obj.PaymentDate = WC_Data.GetDataReaderItemValue("PaymentDate", DataReader)
        If WC_Data.DataReaderHasColumn("ApplyDate", DataReader) = True Then obj.ApplyDate = WC_Data.GetDataReaderItemValue("ApplyDate", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentType", DataReader) = True Then obj.PaymentType = WC_Data.GetDataReaderItemValue("PaymentType", DataReader)
        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then obj.Amount = WC_Data.GetDataReaderItemValue("Amount", DataReader)
        If WC_Data.DataReaderHasColumn("Refno", DataReader) = True Then obj.Refno = WC_Data.GetDataReaderItemValue("Refno", DataReader)
        If WC_Data.DataReaderHasColumn("CheckNum", DataReader) = True Then obj.CheckNum = WC_Data.GetDataReaderItemValue("CheckNum", DataReader)
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = WC_Data.GetDataReaderItemValue("Notes", DataReader)
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = WC_Data.GetDataReaderItemValue("DateCreated", DataReader)
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = WC_Data.GetDataReaderItemValue("DateChanged", DataReader)
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = WC_Data.GetDataReaderItemValue("ChangedBy", DataReader)
        If WC_Data.DataReaderHasColumn("Posted", DataReader) = True Then obj.Posted = WC_Data.GetDataReaderItemValue("Posted", DataReader)
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then obj.DatePosted = WC_Data.GetDataReaderItemValue("DatePosted", DataReader)
        If WC_Data.DataReaderHasColumn("Batch_Creation", DataReader) = True Then obj.Batch_Creation = WC_Data.GetDataReaderItemValue("Batch_Creation", DataReader)
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then obj.Batch_Posting = WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentSource", DataReader) = True Then obj.PaymentSource = WC_Data.GetDataReaderItemValue("PaymentSource", DataReader)
        If WC_Data.DataReaderHasColumn("CC_CreditCardNum", DataReader) = True Then obj.CC_CreditCardNum = WC_Data.GetDataReaderItemValue("CC_CreditCardNum", DataReader)
        If WC_Data.DataReaderHasColumn("CC_ValidThrough", DataReader) = True Then obj.CC_ValidThrough = WC_Data.GetDataReaderItemValue("CC_ValidThrough", DataReader)
        If WC_Data.DataReaderHasColumn("CC_NameOnCard", DataReader) = True Then obj.CC_NameOnCard = WC_Data.GetDataReaderItemValue("CC_NameOnCard", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingAddress1", DataReader) = True Then obj.CC_BillingAddress1 = WC_Data.GetDataReaderItemValue("CC_BillingAddress1", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingAddress2", DataReader) = True Then obj.CC_BillingAddress2 = WC_Data.GetDataReaderItemValue("CC_BillingAddress2", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingCity", DataReader) = True Then obj.CC_BillingCity = WC_Data.GetDataReaderItemValue("CC_BillingCity", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingState", DataReader) = True Then obj.CC_BillingState = WC_Data.GetDataReaderItemValue("CC_BillingState", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingZip", DataReader) = True Then obj.CC_BillingZip = WC_Data.GetDataReaderItemValue("CC_BillingZip", DataReader)
        If WC_Data.DataReaderHasColumn("CC_BillingZipExt", DataReader) = True Then obj.CC_BillingZipExt = WC_Data.GetDataReaderItemValue("CC_BillingZipExt", DataReader)
        If WC_Data.DataReaderHasColumn("CC_Pin", DataReader) = True Then obj.CC_Pin = WC_Data.GetDataReaderItemValue("CC_Pin", DataReader)
        If WC_Data.DataReaderHasColumn("CC_PhoneNum", DataReader) = True Then obj.CC_PhoneNum = WC_Data.GetDataReaderItemValue("CC_PhoneNum", DataReader)
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then obj.PostedBy = WC_Data.GetDataReaderItemValue("PostedBy", DataReader)
    End Sub
    ''' <summary>
    ''' Reports whether the stored row has Posted = 1, using the caller's transaction when one is
    ''' given.
    ''' </summary>
    Public Shared Function UnappliedPaymentIsPosted(ByVal UnappliedPaymentID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing) As Boolean
        Dim blnReturn As Boolean = False
        Dim objWC_Data As New WC_Data("")

        Try
            Dim strSelect As String = "Select Top 1 UnappliedPaymentID From UnappliedPayments Where Posted = 1 AND UnappliedPaymentID = " & UnappliedPaymentID.ToString
            ' The query returns the matching row's own key, so a posted row with ID 42 yields 42,
            ' which is above zero and gives True.
            If CInt(objWC_Data.ExecuteScalarCommand(strSelect, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then blnReturn = True
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return blnReturn
    End Function
    ''' <summary>
    ''' Reports whether the stored row carries a positive AppliedToPaymentID, meaning it already
    ''' points at an invoice payment.
    ''' </summary>
    Public Shared Function UnappliedPaymentIsAppliedToPayment(ByVal UnappliedPaymentID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional TransactionObject As SqlTransaction = Nothing) As Boolean
        Dim blnReturn As Boolean = False
        Dim objWC_Data As New WC_Data("")

        Try
            Dim strSelect As String = "Select Top 1 AppliedToPaymentID From UnappliedPayments Where  UnappliedPaymentID = " & UnappliedPaymentID.ToString
            ' An AppliedToPaymentID of 0 gives False and a value such as 57 gives True; only
            ' values above zero count as applied.
            If CInt(objWC_Data.ExecuteScalarCommand(strSelect, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then blnReturn = True
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return blnReturn
    End Function

    ''' <summary>
    ''' Returns a profile's unapplied total: the sum of its unapplied payment amounts plus the sum
    ''' of its adjustments that are tied to an unapplied payment. The variable holds a Double
    ''' despite its name.
    ''' </summary>
    Public Shared Function GetUnappliedPaymentsForProfile(ByVal ProfileID As Integer) As Double
        Dim blnReturn As Double = 0
        Dim objWC_Data As New WC_Data("")
        Try
            ' For example, payments of 100 and 50 with one linked adjustment of -20 give 150 +
            ' (-20) = 130. In SQL, SUM over no rows is NULL and NULL plus a number is NULL, so the
            ' combined value is NULL unless the profile has rows in both tables.
            Dim strSelect As String = "Select (Select sum(Amount) from UnappliedPayments Where ProfileID = " & ProfileID.ToString & ") + (Select sum(AdjustmentAmount) From Adjustments Where UnappliedPaymentID <> 0 AND ProfileID = " & ProfileID.ToString & ")"
            ' The query reads outside any transaction, so it sees only committed data as the
            ' connection's default isolation allows.
            blnReturn = CDbl(objWC_Data.ExecuteScalarCommand(strSelect, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Catch ex As Exception
            Throw ex
        Finally
            objWC_Data.Dispose()
        End Try

        Return blnReturn
    End Function


#End Region

End Class
