' Reads and writes invoice payment rows in the InvoicePayments table and keeps the related records
' in step: the invoice's amount paid, the payment header, unapplied-payment offsets and audit
' records. Insert, Update and Delete follow the same path. They optionally validate through
' IsValid, build the SQL, run it on the caller's connection and transaction when one is given,
' update the dependent records and write an audit record. Save sends each item of a collection to
' one of those three methods and opens and commits its own transaction only when the caller does
' not pass one. Every loader first collects matching PaymentIDs and then hands them to
' GetInvoicePaymentsList, which reads the full rows through MapDataReaderToObject. The shared
' Is/Has functions are single scalar lookups, and IsValid uses two of them.
Imports System.Data.SqlClient
Imports WelviNo

Partial Public Class WC_InvoicePaymentManager
    Inherits WC_DataManagerBase

#Region "Properties"
	''' <summary>
	''' Filled only by the constructor from Settings.Revenue_DefaultPaymentTypeID. IsValid copies it
	''' onto any payment whose PaymentTypeID is zero or negative.
	''' </summary>
	Private mint_DefaultPaymentTypeID As Integer = 0
	Public ReadOnly Property DefaultPaymentTypeID() As Integer
		Get
			Return mint_DefaultPaymentTypeID
		End Get
	End Property
	''' <summary>
	''' When True, Insert, Update and Delete skip IsValid altogether. None of the field checks,
	''' profile check, accounting-package check or posted check then run, and no default payment
	''' type is filled in.
	''' </summary>
	Private mbol_SkipValidation As Boolean = False
	Public Property SkipValidation() As Boolean
		Get
			Return mbol_SkipValidation
		End Get
		Set(value As Boolean)
			mbol_SkipValidation = value
		End Set
	End Property
	''' <summary>
	''' Only Insert passes this to the audit manager. Update and Delete create their audit managers
	''' without it.
	''' </summary>
	Private mbol_IsOfflineProcess As Boolean
	Public Property IsOfflineProcess() As Boolean
		Get
			Return mbol_IsOfflineProcess
		End Get
		Set(value As Boolean)
			mbol_IsOfflineProcess = value
		End Set
	End Property
#End Region

    ''' <summary>
    ''' Reads the default payment type once per manager instance. When a connection is given, the
    ''' lookup runs on that connection and transaction, so it can take part in an open transaction.
    ''' Otherwise WC_Data is built with an empty connection string.
    ''' </summary>
    Sub New(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objTempDataObject As WC_Data
        If TransactionConnection IsNot Nothing Then
            objTempDataObject = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objTempDataObject = New WC_Data("")
        End If
        If TransactionConnection IsNot Nothing Then
            mint_DefaultPaymentTypeID = objTempDataObject.ExecuteScalarCommand("SELECT Revenue_DefaultPaymentTypeID FROM Settings", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
        Else
            mint_DefaultPaymentTypeID = objTempDataObject.ExecuteScalarCommand("SELECT Revenue_DefaultPaymentTypeID FROM Settings", WC_Data.ExpectedType.NumberType)
        End If
    End Sub

    ''' <summary>
    ''' Writes a new payment row and then updates, in this order, the invoice's amount paid, the
    ''' unapplied-payment offset when the payment came from one, and the audit trail. All of these
    ''' use the same connection and transaction when one is given. obj is changed in place: its
    ''' dates, possibly ChangedBy, possibly PaymentTypeID (through IsValid), and PaymentID.
    ''' </summary>
    Public Sub Insert(ByVal obj As WC_InvoicePayment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objTempDataObject As WC_Data
        If TransactionConnection IsNot Nothing Then
            objTempDataObject = New WC_Data(TransactionConnection.ConnectionString)
        Else
            objTempDataObject = New WC_Data("")
        End If
        '**********************
        Dim bol_DoWork As Boolean = False
        ' Both stamps are set to the same current time as text. Any DateCreated or DateChanged the
        ' caller set is overwritten.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        ' ChangedBy is replaced with the current application user only when EmptyChangedBy is
        ' False. Otherwise the caller's ChangedBy value is stored as is.
        If obj.EmptyChangedBy = False Then
            obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        End If
        Try
            ' IsValid either returns True or throws, so a failed validation leaves this method
            ' through the Catch block, and nothing is written.
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) = True Then
                    bol_DoWork = True
                End If
            Else
                bol_DoWork = True
            End If
            If bol_DoWork = True Then
                ' PaymentID is not in the column list. The database assigns it, and the next
                ' statement reads it back.
                Dim strSQL As String = "Insert Into InvoicePayments(PaymentHeaderID, InvoiceNumber, InvoiceLineItemID, AppliedFromUnappliedPaymentID, ProfileID, PaymentDate, ApplyDate, PaymentTypeID, PaymentType, Amount, Refno, CheckNum, Notes, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, PaymentSource, CC_CreditCardNum, CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_PIN, CC_PhoneNum, PostedBy)VALUES(" & obj.PaymentHeaderID.ToString & ", " & obj.InvoiceNumber.ToString & ", " & obj.InvoiceLineItemID.ToString & ", " & obj.AppliedFromUnappliedPaymentID.ToString & ", " & obj.ProfileID.ToString & ", " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & obj.PaymentTypeID.ToString & ", " & WC_Data.GetStringSQLValue(obj.PaymentType) & ", " & obj.Amount.ToString & ", " & WC_Data.GetStringSQLValue(obj.Refno) & ", " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & WC_Data.GetStringSQLValue(obj.PaymentSource) & ", " & WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", " & WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", " & WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", " & WC_Data.GetStringSQLValue(obj.CC_PIN) & ", " & WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", " & WC_Data.GetStringSQLValue(obj.PostedBy) & ")"
                If TransactionConnection IsNot Nothing Then
                    ' The new PaymentID is stored on obj before anything else runs. The
                    ' unapplied-payment link and the audit record below both depend on it.
                    obj.PaymentID = objTempDataObject.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    obj.PaymentID = objTempDataObject.ExecuteInsertCommand(strSQL)
                End If

                'Update amount paid on invoice
                Dim objTempInvoiceManager As New WC_InvoiceManager(TransactionConnection, TransactionObject)
                ' Runs after the insert, on the same connection and transaction, so the
                ' recalculation for this invoice can see the new row.
                objTempInvoiceManager.UpdateAmountPaid(obj.InvoiceNumber, TransactionConnection, TransactionObject)

                'tie payment to unapplied payment record
                If obj.AppliedFromUnappliedPaymentID > 0 Then
                    ' Runs only when the payment draws on an unapplied payment. A mirror record is
                    ' written against the unapplied balance and linked both ways to the new
                    ' invoice payment.
                    Dim objNewPayment As New WC_UnappliedPayment
                    ' The mirror amount is negated so that it reduces the unapplied balance. For
                    ' example, an invoice payment of 50 produces an unapplied record of -50.
                    objNewPayment.Amount = obj.Amount * -1
                    objNewPayment.PaymentDate = obj.PaymentDate
                    objNewPayment.DateChanged = obj.DateChanged
                    objNewPayment.DateCreated = obj.DateCreated
                    objNewPayment.InvoiceNumber = obj.InvoiceNumber
                    objNewPayment.Notes = obj.Notes
                    objNewPayment.PaymentTypeID = obj.PaymentTypeID
                    objNewPayment.Refno = obj.Refno
                    objNewPayment.ProfileID = obj.ProfileID
                    objNewPayment.CheckNum = obj.CheckNum
                    ' The mirror always records the current application user, even when the
                    ' invoice payment kept a ChangedBy value supplied by the caller.
                    objNewPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

                    ' Card details are copied only when the card number is not blank. Otherwise
                    ' the mirror's card fields stay as WC_UnappliedPayment leaves them.
                    If obj.CC_CreditCardNum.Trim <> "" Then
                        objNewPayment.CC_BillingAddress1 = obj.CC_CreditCardNum
                        objNewPayment.CC_ValidThrough = obj.CC_ValidThrough
                        objNewPayment.CC_NameOnCard = obj.CC_NameOnCard
                        objNewPayment.CC_BillingAddress1 = obj.CC_BillingAddress1
                        objNewPayment.CC_BillingAddress2 = obj.CC_BillingAddress2
                        objNewPayment.CC_BillingCity = obj.CC_BillingCity
                        objNewPayment.CC_BillingState = obj.CC_BillingState
                        objNewPayment.CC_BillingAddress1 = obj.CC_BillingAddress1
                        ' The PIN is never copied onto the mirror record.
                        objNewPayment.CC_Pin = ""
                        objNewPayment.CC_PhoneNum = obj.CC_PhoneNum
                    End If
                    objNewPayment.PaymentSource = obj.PaymentSource
                    objNewPayment.Batch_Creation = obj.Batch_Creation
                    ' The mirror starts with no posting batch, whatever Batch_Posting the invoice
                    ' payment has.
                    objNewPayment.Batch_Posting = ""
                    objNewPayment.ApplyDate = obj.ApplyDate

                    ' This link needs the PaymentID that was assigned by the insert above, so this
                    ' block must stay after ExecuteInsertCommand.
                    objNewPayment.AppliedToPaymentID = obj.PaymentID
                    Dim objTempUnappliedPaymentManager As New WC_UnappliedPaymentManager()
                    ' The mirror is inserted first. Its UnappliedPaymentID is then passed to the
                    ' second call, which writes the link back for this invoice payment.
                    objTempUnappliedPaymentManager.Insert(objNewPayment, TransactionConnection, TransactionObject)
                    objTempUnappliedPaymentManager.UpdateAppliedFromPaymentIDOnInvoicePayment(obj.PaymentID, objNewPayment.UnappliedPaymentID, TransactionConnection, TransactionObject)
                End If

                ' The audit record is written last and reflects obj's final state, including the
                ' new PaymentID and any defaulted PaymentTypeID.
                Dim objAuditManager As New WC_AuditManager
                objAuditManager.IsOfflineProcess = mbol_IsOfflineProcess
                objAuditManager.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Insert, "InvoicePayments", "PaymentID", obj.PaymentID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The data object is disposed on both success and failure, even though the caller's
            ' connection may stay open.
            objTempDataObject.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites every column of the stored row with obj's values. It then copies the payment
    ''' fields to the payment header, recalculates the header amount and the invoice's amount paid,
    ''' and writes an audit record.
    ''' </summary>
    Public Sub Update(ByVal obj As WC_InvoicePayment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objTempDataObject As New WC_Data
        ' Unlike Insert, ChangedBy is always set to the current user here, and DateCreated is left
        ' as obj carries it.
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        Dim bol_DoWork As Boolean = False
        Try
            ' On Update, IsValid also refuses any payment whose stored row is already posted.
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Update, TransactionConnection, TransactionObject) = True Then
                    bol_DoWork = True
                End If
            Else
                bol_DoWork = True
            End If
            If bol_DoWork = True Then
                ' Every column, DateCreated included, is taken from obj, so obj should be a fully
                ' loaded record. A partly filled object would blank or reset the stored columns.
                ' The row is matched only by PaymentID.
                Dim strSQL As String = "Update InvoicePayments Set PaymentHeaderID = " & obj.PaymentHeaderID.ToString & ", InvoiceNumber = " & obj.InvoiceNumber.ToString & ", InvoiceLineItemID = " & obj.InvoiceLineItemID.ToString & ", AppliedFromUnappliedPaymentID = " & obj.AppliedFromUnappliedPaymentID.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", PaymentDate = " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", ApplyDate = " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", PaymentTypeID = " & obj.PaymentTypeID.ToString & ", PaymentType = " & WC_Data.GetStringSQLValue(obj.PaymentType) & ", Amount = " & obj.Amount.ToString & ", Refno = " & WC_Data.GetStringSQLValue(obj.Refno) & ", CheckNum = " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", Posted = " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", Batch_Creation = " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", PaymentSource = " & WC_Data.GetStringSQLValue(obj.PaymentSource) & ", CC_CreditCardNum = " & WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", CC_ValidThrough = " & WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", CC_NameOnCard = " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", CC_BillingAddress1 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", CC_BillingAddress2 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", CC_BillingCity = " & WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", CC_BillingState = " & WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", CC_BillingZip = " & WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", CC_BillingZipExt = " & WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", CC_PIN = " & WC_Data.GetStringSQLValue(obj.CC_PIN) & ", CC_PhoneNum = " & WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", PostedBy = " & WC_Data.GetStringSQLValue(obj.PostedBy) & " Where PaymentID = " & obj.PaymentID.ToString
                If TransactionConnection IsNot Nothing Then
                    objTempDataObject.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    objTempDataObject.ExecuteUpdateCommand(strSQL)
                End If

                'update corresponding payment
                Dim objTempPaymentHeaderManager As New WC_PaymentHeaderManager
                ' Pushes the payment's type, check number, dates, source and reference number onto
                ' its payment header. The header amount is recalculated next, and the invoice's
                ' amount paid after that.
                objTempPaymentHeaderManager.UpdatePaymentHeaderFromInvoicePaymentChange(TransactionConnection, TransactionObject, obj.PaymentHeaderID, obj.PaymentTypeID, obj.CheckNum, obj.PaymentDate, obj.ApplyDate, obj.PaymentSource, obj.Refno)
                'Update PaymentHeader Amount
                objTempPaymentHeaderManager.UpdatePaymentHeaderAmountAfterInvoicePaymentChange(obj.PaymentHeaderID, TransactionConnection, TransactionObject)
                'Update amount paid on invoice
                Dim objTempInvoiceManager As New WC_InvoiceManager
                ' Only the invoice obj now names is recalculated. If InvoiceNumber was changed,
                ' the previous invoice is not touched here.
                objTempInvoiceManager.UpdateAmountPaid(obj.InvoiceNumber, TransactionConnection, TransactionObject)

                Dim objAuditManager As New WC_AuditManager
                ' The audit record is written from obj after the SQL and the dependent updates,
                ' all within the caller's transaction when one is given.
                objAuditManager.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Update, "InvoicePayments", "PaymentID", obj.PaymentID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objTempDataObject.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removes a payment row, recalculates its invoice's amount paid and writes a delete audit
    ''' record. Validation here checks only that the payment is not posted.
    ''' </summary>
    Public Sub Delete(ByVal obj As WC_InvoicePayment, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim objTempDataObject As New WC_Data
        Dim bol_DoWork As Boolean = False
        Try
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Delete, TransactionConnection, TransactionObject) = True Then
                    bol_DoWork = True
                End If
            Else
                bol_DoWork = True
            End If
            If bol_DoWork = True Then
                ' The Posted = 0 filter means a posted row is never deleted, even when
                ' SkipValidation bypasses the posted check in IsValid.
                Dim strSQL As String = "Delete From InvoicePayments Where Posted = 0 And PaymentID = " & obj.PaymentID.ToString
                If TransactionConnection IsNot Nothing Then
                    objTempDataObject.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    objTempDataObject.ExecuteDeleteCommand(strSQL)
                End If

                'Update amount paid on invoice
                Dim objTempInvoiceManager As New WC_InvoiceManager
                ' Uses obj.InvoiceNumber as passed in, so the caller's object must name the right
                ' invoice.
                objTempInvoiceManager.UpdateAmountPaid(obj.InvoiceNumber, TransactionConnection, TransactionObject)

                Dim objAuditManager As New WC_AuditManager
                objAuditManager.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Delete, "InvoicePayments", "PaymentID", obj.PaymentID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            objTempDataObject.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Applies each item's change state in one transaction. When the caller passes no connection,
    ''' Save opens a connection, begins a transaction, commits it after the last item and only then
    ''' marks every item Unchanged.
    ''' </summary>
    Public Sub Save(ByVal objCollection As List(Of WC_InvoicePayment), Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim DataObject As WC_Data = Nothing
        Dim TempCon As SqlClient.SqlConnection = Nothing
        Dim TempTrans As SqlTransaction = Nothing

        ' A caller that passes its own connection and transaction is responsible for committing.
        ' Save never commits or closes them.
        If TransactionConnection IsNot Nothing Then
            TempCon = TransactionConnection
            TempTrans = TransactionObject
        Else
            DataObject = New WC_Data
            TempCon = DataObject.Connection
            TempCon.Open()
            ' Save's own transaction uses ReadUncommitted isolation.
            TempTrans = TempCon.BeginTransaction(IsolationLevel.ReadUncommitted)
        End If

        Try
            For Each Item In objCollection
                ' A zero PaymentID always forces Added. For example, an item marked Removed whose
                ' PaymentID is 0 is inserted, not deleted.
                If Item.PaymentID = 0 Then
                    Item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                ' Items in any other state, such as Unchanged, are skipped.
                Select Case Item.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(Item, TempCon, TempTrans)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(Item, TempCon, TempTrans)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(Item, TempCon, TempTrans)
                End Select
            Next
            ' Commit, close and dispose run only for the transaction that Save opened itself.
            If TransactionConnection Is Nothing Then
                TempTrans.Commit()
                TempCon.Close()
                DataObject.Dispose()
            End If
            ' States are reset only after every item has been processed and, when Save owns the
            ' transaction, after the commit. A failure therefore leaves the states as they were so
            ' the items can be saved again.
            For Each Item In objCollection
                Item.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As Exception
            ' Any failure in the loop or in the commit is passed, together with the exception, to
            ' WC_SQLTransaction.RollBackTransaction for the active transaction, whether Save
            ' opened it or the caller did.
            WC_SQLTransaction.RollBackTransaction(TempTrans, ex)
        Finally
            If DataObject IsNot Nothing Then DataObject.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True or throws an exception describing the first rule broken. It never returns
    ''' False. It may also change obj by filling in the default PaymentTypeID.
    ''' </summary>
    Public Function IsValid(ByVal obj As WC_InvoicePayment, ByVal ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim bol_ToReturn As Boolean = False
        Try
            ' Field checks apply to Insert and Update only. They run in order: invoice number,
            ' line item, payment header, profile match, payment type default, accounting package.
            If ActionType = WC_Data.CRUDActionType.Insert Or ActionType = WC_Data.CRUDActionType.Update Then
                If obj.InvoiceNumber <= 0 Then Throw New Exception("The InvoiceNumber must be set.")
                If obj.InvoiceLineItemID <= 0 Then
                    Throw New Exception("The InvoiceLineItemID must be set.")
                End If
                If obj.PaymentHeaderID <= 0 Then
                    Throw New Exception("The PaymentHeaderID must be set.")
                End If
                ' The payment's ProfileID must equal the ProfileID of its invoice line item,
                ' looked up within the caller's transaction.
                If obj.ProfileID <> WC_InvoiceLineItemManager.GetLineItemProfileID(obj.InvoiceLineItemID, TransactionConnection, TransactionObject) Then
                    Throw New Exception("The proposed ProfileID on the Invoice Payment record (" & obj.ProfileID.ToString & ") does not have the same ProfileID as the associated Invoice Line Item record.")
                End If
                ' Fills in the type before the accounting-package check below. For example,
                ' PaymentTypeID 0 with a default of 3 becomes 3, and type 3 is the one compared.
                If obj.PaymentTypeID <= 0 Then
                    obj.PaymentTypeID = DefaultPaymentTypeID
                End If
                ' The payment type's accounting package must equal the one on the revenue item
                ' behind the invoice line item.
                If PaymentTypeUsesSameAccountingPackageAsAsociatedRevenueItem(obj.PaymentTypeID, obj.InvoiceLineItemID, TransactionConnection, TransactionObject) = False Then
                    Throw New Exception("The proposed PaymentType (PaymentTypeID " & obj.PaymentTypeID.ToString & ") is not associated with the same Accounting Package as the Invoice Line Item's Revenue Item.")
                End If
            End If

            ' The posted check reads the stored row by PaymentID and ignores obj.Posted. For a new
            ' payment with PaymentID 0, Insert does not run this check.
            Select Case ActionType
                Case WC_Data.CRUDActionType.Update
                    If IsInvoicePaymentPosted(obj.PaymentID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot update a posted invoice payment.")
                    End If
                Case WC_Data.CRUDActionType.Delete
                    If IsInvoicePaymentPosted(obj.PaymentID, TransactionConnection, TransactionObject) = True Then
                        Throw New Exception("You cannot delete a posted invoice payment.")
                    End If
                Case Else
            End Select
            ' Reached only when no check above has thrown.
            bol_ToReturn = True
        Catch ex As Exception
            Throw ex
        End Try
        Return bol_ToReturn
    End Function

    ''' <summary>
    ''' Loads full payment rows for the given IDs. A Nothing or empty list, or one with only
    ''' non-positive IDs, returns an empty list without touching the database.
    ''' </summary>
    Public Function GetInvoicePaymentsList(ByVal PaymentIDs As List(Of Integer)) As List(Of WC_InvoicePayment)
        Dim objToReturn As New List(Of WC_InvoicePayment)
        If PaymentIDs Is Nothing Then PaymentIDs = New List(Of Integer)
        ' Keeps only distinct positive IDs. For example, {5, 0, 5, -2, 7} becomes {5, 7}.
        PaymentIDs = PaymentIDs.Where(Function(intID) intID > 0).Distinct.ToList
        If PaymentIDs.Count = 0 Then
            Return objToReturn
        End If
        Dim DataObject As New WC_Data("")
        Try
            ' There is no ORDER BY, so the rows may come back in any order, not in the order of
            ' PaymentIDs. IDs with no row are simply absent from the result.
            Dim strSQL As String = "Select * From InvoicePayments Where PaymentID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PaymentIDs) & ")"
            DataObject.OpenDataReader(strSQL)
            Do While DataObject.DataReader.Read = True
                Dim objInvoicePayment As New WC_InvoicePayment
                MapDataReaderToObject(DataObject.DataReader, objInvoicePayment)
                ' Records the values just read as the object's original values, after mapping and
                ' before the object is returned.
                objInvoicePayment.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objToReturn.Add(objInvoicePayment)
            Loop
            DataObject.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try

        Return objToReturn
    End Function

    ''' <summary>
    ''' Finds payments through their line items' InvoiceNum rather than through
    ''' InvoicePayments.InvoiceNumber, then loads them by ID. InvoiceNums must not be Nothing,
    ''' because Count is read from it directly.
    ''' </summary>
    Public Function GetInvoicePaymentsForInvoices(ByVal InvoiceNums As List(Of Integer)) As List(Of WC_InvoicePayment)
        Dim objToReturn As New List(Of WC_InvoicePayment)
        Dim DataObject As New WC_Data("")
        Try
            If InvoiceNums.Count > 0 Then
                Dim ListOfIDs As New List(Of Integer)
                ' The inner join drops payments whose InvoiceLineItemID matches no line item.
                Dim strSQL As String = "Select PaymentID From InvoicePayments Inner Join InvoiceLineItem On InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID Where InvoiceLineItem.InvoiceNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(InvoiceNums) & ")"
                DataObject.OpenDataReader(strSQL)
                Do While DataObject.DataReader.Read = True
                    ListOfIDs.Add(DataObject.DataReader.GetInt32(0))
                Loop
                DataObject.CloseDataReader()
                If ListOfIDs.Count > 0 Then
                    ' Full rows are loaded in a second pass through GetInvoicePaymentsList. An
                    ' empty ID list leaves the empty result as it is.
                    objToReturn = GetInvoicePaymentsList(ListOfIDs)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try

        Return objToReturn
    End Function

    ''' <summary>
    ''' Collects the PaymentIDs for the given line items and loads them through
    ''' GetInvoicePaymentsList. LineItemIDs must not be Nothing.
    ''' </summary>
    Public Function GetInvoicePaymentsForLineItem(ByVal LineItemIDs As List(Of Integer)) As List(Of WC_InvoicePayment)
        Dim objToReturn As New List(Of WC_InvoicePayment)
        Dim DataObject As WC_Data
        ' Uses the manager's ConnectionString for the ID lookup when it is set, and otherwise the
        ' default data access layer.
        If ConnectionString <> "" Then
            DataObject = InitializeDataAccessLayer(ConnectionString)
        Else
            DataObject = InitializeDataAccessLayer()
        End If
        Try
            If LineItemIDs.Count > 0 Then
                Dim ListOfIDs As New List(Of Integer)
                Dim strSQL As String = "Select PaymentID From InvoicePayments Where InvoiceLineItemID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(LineItemIDs) & ")"
                DataObject.OpenDataReader(strSQL)
                Do While DataObject.DataReader.Read = True
                    ListOfIDs.Add(DataObject.DataReader.GetInt32(0))
                Loop
                DataObject.CloseDataReader()
                If ListOfIDs.Count > 0 Then
                    objToReturn = GetInvoicePaymentsList(ListOfIDs)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try
        Return objToReturn
    End Function

    ''' <summary>
    ''' Collects the PaymentIDs under the given payment headers and loads them through
    ''' GetInvoicePaymentsList. A Nothing or empty list returns an empty result before any data
    ''' object is created.
    ''' </summary>
    Public Function GetInvoicePaymentsForPaymentHeader(ByVal PaymentHeaderIds As List(Of Integer)) As List(Of WC_InvoicePayment)

        Dim returnVal As New List(Of WC_InvoicePayment)

        If PaymentHeaderIds Is Nothing OrElse PaymentHeaderIds.Any = False Then
            Return returnVal
        End If

        Dim DataObject As WC_Data
        If ConnectionString <> "" Then
            DataObject = InitializeDataAccessLayer(ConnectionString)
        Else
            DataObject = InitializeDataAccessLayer()
        End If
        Try
            If PaymentHeaderIds.Count > 0 Then
                Dim paymentIds As New List(Of Integer)
                Dim strSQL As String = "Select PaymentID From InvoicePayments Where PaymentHeaderId in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PaymentHeaderIds) & ")"
                DataObject.OpenDataReader(strSQL)
                Do While DataObject.DataReader.Read = True
                    paymentIds.Add(DataObject.DataReader.GetInt32(0))
                Loop
                DataObject.CloseDataReader()
                If paymentIds.Count > 0 Then
                    returnVal = GetInvoicePaymentsList(paymentIds)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try

        Return returnVal

    End Function

    ''' <summary>
    ''' Despite the singular name, returns a list with every payment on the one line item, through
    ''' GetInvoicePaymentsForLineItem.
    ''' </summary>
    Public Function GetInvoicePaymentForLineItem(ByVal LineItemID As Integer) As List(Of WC_InvoicePayment)
        Dim objToReturn As New List(Of WC_InvoicePayment)
        Try
            Dim LineItemIDs As New List(Of Integer)
            LineItemIDs.Add(LineItemID)
            objToReturn = GetInvoicePaymentsForLineItem(LineItemIDs)
        Catch ex As Exception
            Throw ex
        End Try
        Return objToReturn
    End Function

    ''' <summary>
    ''' Finds payments whose card number field holds a transaction marker rather than a card number.
    ''' </summary>
    Public Function GetInvoicePaymentsForCCTransactionID(ByVal intCCTransactionID As Integer) As List(Of WC_InvoicePayment)
        Dim objToReturn As New List(Of WC_InvoicePayment)
        Dim DataObject As New WC_Data("")
        Try
            Dim ListOfIDs As New List(Of Integer)
            ' The marker is "ccid_" followed by the ID. For example, transaction 42 matches
            ' CC_CreditCardNum = 'ccid_42'.
            Dim strSQL As String = "Select PaymentID From InvoicePayments Where CC_CreditCardNum = 'ccid_" & intCCTransactionID.ToString & "'"
            DataObject.OpenDataReader(strSQL)
            Do While DataObject.DataReader.Read = True
                ListOfIDs.Add(DataObject.DataReader.GetInt32(0))
            Loop
            DataObject.CloseDataReader()
            ' No match gives an empty ID list, which GetInvoicePaymentsList turns into an empty
            ' result without a second query.
            objToReturn = GetInvoicePaymentsList(ListOfIDs)
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try
        Return objToReturn
    End Function

    ''' <summary>
    ''' Copies row values onto obj by column name.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlDataReader, ByVal obj As WC_InvoicePayment)
        ' Each property is set only when the reader has that column, so a narrower SELECT leaves
        ' the other properties of obj unchanged rather than failing.
        If WC_Data.DataReaderHasColumn("PaymentID", DataReader) = True Then obj.PaymentID = WC_Data.GetDataReaderItemValue("PaymentID", DataReader)
        If WC_Data.DataReaderHasColumn("PaymentHeaderID", DataReader) = True Then obj.PaymentHeaderID = WC_Data.GetDataReaderItemValue("PaymentHeaderID", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceNumber", DataReader) = True Then obj.InvoiceNumber = WC_Data.GetDataReaderItemValue("InvoiceNumber", DataReader)
        If WC_Data.DataReaderHasColumn("InvoiceLineItemID", DataReader) = True Then obj.InvoiceLineItemID = WC_Data.GetDataReaderItemValue("InvoiceLineItemID", DataReader)
        If WC_Data.DataReaderHasColumn("AppliedFromUnappliedPaymentID", DataReader) = True Then obj.AppliedFromUnappliedPaymentID = WC_Data.GetDataReaderItemValue("AppliedFromUnappliedPaymentID", DataReader)
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = WC_Data.GetDataReaderItemValue("ProfileID", DataReader)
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
        If WC_Data.DataReaderHasColumn("CC_PIN", DataReader) = True Then obj.CC_PIN = WC_Data.GetDataReaderItemValue("CC_PIN", DataReader)
        If WC_Data.DataReaderHasColumn("CC_PhoneNum", DataReader) = True Then obj.CC_PhoneNum = WC_Data.GetDataReaderItemValue("CC_PhoneNum", DataReader)
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then obj.PostedBy = WC_Data.GetDataReaderItemValue("PostedBy", DataReader)
    End Sub

    ''' <summary>
    ''' Tells whether the stored row for PaymentID is posted. A PaymentID with no row, or with an
    ''' unposted row, gives False.
    ''' </summary>
    Public Shared Function IsInvoicePaymentPosted(ByVal PaymentID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim bol_ToReturn As Boolean = False
        Dim DataObject As New WC_Data
        Try
            ' Counts rows with Posted = 1 for that ID and treats any count above zero as posted.
            If CInt(DataObject.ExecuteScalarCommand("Select Count(*) Posted From InvoicePayments Where Posted = 1 And PaymentID = " & PaymentID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
                bol_ToReturn = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DataObject.Dispose()
        End Try
        Return bol_ToReturn
    End Function

    ''' <summary>
    ''' Compares two scalar lookups: the accounting package of the payment type, and that of the
    ''' revenue item reached through the line item's ItemNum. It returns True only when they are
    ''' equal.
    ''' </summary>
    Public Shared Function PaymentTypeUsesSameAccountingPackageAsAsociatedRevenueItem(ByVal PaymentTypeID As Integer, ByVal InvoiceLineItemID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim bol_ToReturn As Boolean
        Try
            Dim DataObject As New WC_Data("")
            Dim strPaymentType As String = "Select Top 1 AccountingPackageID From PaymentTypes Where PaymentTypeID = " & PaymentTypeID.ToString
            ' Top 1 keeps the lookup to one scalar even if more than one revenue item shares the
            ' line item's ItemNum.
            Dim strRevenueItems As String = "Select Top 1 RevenueItems.AccountingPackageID From InvoiceLineItem Inner Join RevenueItems On InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where InvoiceLineItem.LineItemID = " & InvoiceLineItemID.ToString
            Dim intPaymentTypeAccountingPackage As Integer = DataObject.ExecuteScalarCommand(strPaymentType, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
            Dim intRevenueItemsAccountingPackage As Integer = DataObject.ExecuteScalarCommand(strRevenueItems, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)
            If intPaymentTypeAccountingPackage = intRevenueItemsAccountingPackage Then
                bol_ToReturn = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return bol_ToReturn
    End Function

	''' <summary>
	''' Tells whether any payment under the header was applied from an unapplied payment. An
	''' exception during the lookup is caught without rethrowing, so the result is then False.
	''' </summary>
	Public Shared Function InvoicePaymentsAreTiedToUnappliedPayments(ByVal PaymentHeaderID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
		Dim returnVal As Boolean = False
		Dim DataObject As New WC_Data

		Try
			' A PaymentID above zero from the Top 1 lookup counts as a match.
			If CInt(DataObject.ExecuteScalarCommand("Select top 1 InvoicePayments.PaymentID From  InvoicePayments Where InvoicePayments.AppliedFromUnappliedPaymentID <> 0 And InvoicePayments.PaymentHeaderID = " & PaymentHeaderID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
				returnVal = True
			End If
		Catch ex As Exception
		Finally
			DataObject.Dispose()
		End Try

		Return returnVal

	End Function

	''' <summary>
	''' The single-payment form of the check above. Here a lookup failure is rethrown instead of
	''' returning False.
	''' </summary>
	Public Shared Function InvoicePaymentIsTiedToUnappliedPayment(ByVal PaymentID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
		Dim returnVal As Boolean = False
		Dim DataObject As New WC_Data

		Try
			If CInt(DataObject.ExecuteScalarCommand("Select top 1 InvoicePayments.PaymentID From  InvoicePayments Where InvoicePayments.AppliedFromUnappliedPaymentID <> 0 And InvoicePayments.PaymentID = " & PaymentID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
				returnVal = True
			End If
		Catch ex As Exception
			Throw ex
		Finally
			DataObject.Dispose()
		End Try

		Return returnVal


	End Function

	''' <summary>
	''' Tells whether any payment under the header has at least one row in Adjustments, matched by
	''' PaymentID.
	''' </summary>
	Public Shared Function InvoicePaymentsHaveAdjustments(ByVal PaymentHeaderID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
		Dim returnVal As Boolean = False
		Dim DataObject As New WC_Data

		Try
			If CInt(DataObject.ExecuteScalarCommand("Select top 1 InvoicePayments.PaymentID From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID where  InvoicePayments.PaymentHeaderID = " & PaymentHeaderID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
				returnVal = True
			End If
		Catch ex As Exception
			Throw ex
		Finally
			DataObject.Dispose()
		End Try

		Return returnVal

	End Function

	''' <summary>
	''' The single-payment form of the adjustments check above. Any returned PaymentID above zero
	''' means an adjustment exists.
	''' </summary>
	Public Shared Function InvoicePaymentHasAdjustments(ByVal PaymentID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
		Dim returnVal As Boolean = False
		Dim DataObject As New WC_Data

		Try
			If CInt(DataObject.ExecuteScalarCommand("Select top 1 InvoicePayments.PaymentID From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID where  InvoicePayments.PaymentID = " & PaymentID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
				returnVal = True
			End If
		Catch ex As Exception
			Throw ex
		Finally
			DataObject.Dispose()
		End Try

		Return returnVal

	End Function
End Class
