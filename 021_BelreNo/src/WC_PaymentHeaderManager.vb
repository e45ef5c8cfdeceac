''' <summary>
''' Reads, writes and validates PaymentHeader rows for WC_PaymentHeader objects, building each SQL
''' statement as text and running it through WC_Data. Insert, Update and Delete each check the
''' object with IsValid unless SkipValidation is set, run their statement on the caller's connection
''' and transaction when one is given, and then write audit records through WC_AuditManager. Insert
''' also creates a linked credit card payment record when a card number is present. Save drives
''' those three methods from each object's collection state inside one transaction it opens itself,
''' and commits only after every object has been handled. The default payment type loaded once by
''' the constructor is shared state that IsValid puts in place of a missing payment type, while
''' separate helpers rewrite single header columns after invoice payment changes and map reader rows
''' back onto objects.
''' </summary>
Friend Class WC_PaymentHeaderManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Set once by the constructor from the Settings table and never reassigned afterwards; IsValid
    ''' copies it onto any object whose PaymentTypeID is zero or negative.
    ''' </summary>
    Private mint_DefaultPaymentTypeID As Integer = 0
    ''' <summary>
    ''' When True, Insert, Update and Delete run their statements without calling IsValid, so the
    ''' ProfileID, posted-header and delete-dependency rules are not enforced and a missing payment
    ''' type is not replaced by the default.
    ''' </summary>
    Private mbol_SkipValidation As Boolean = False
    ''' <summary>
    ''' Only Insert copies this flag onto the WC_AuditManager it creates; Update and Delete build
    ''' their audit managers without setting it.
    ''' </summary>
    Private mbol_IsOfflineProcess As Boolean

    ''' <summary>
    ''' Read-only because the value comes from Settings at construction; picking up a changed
    ''' Settings value requires a new manager instance.
    ''' </summary>
    Public ReadOnly Property DefaultPaymentTypeID() As Integer
        Get
            Return mint_DefaultPaymentTypeID
        End Get
    End Property
    ''' <summary>
    ''' Checked at the start of Insert, Update and Delete, so it must be set before those calls to
    ''' take effect.
    ''' </summary>
    Public Property SkipValidation() As Boolean
        Get
            Return mbol_SkipValidation
        End Get
        Set(ByVal Value As Boolean)
            mbol_SkipValidation = Value
        End Set
    End Property
    Public Property IsOfflineProcess() As Boolean
        Get
            Return mbol_IsOfflineProcess
        End Get
        Set(value As Boolean)
            mbol_IsOfflineProcess = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the revenue default payment type as a scalar and keeps it for IsValid. When a
    ''' connection is supplied, the WC_Data instance is built from its connection string and the
    ''' query runs on that connection and transaction, inside the caller's unit of work. Without
    ''' one, WC_Data gets an empty connection string and the query runs with no connection or
    ''' transaction.
    ''' </summary>
    Public Sub New(Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As WC_Data
        If Not TransactionConnection Is Nothing Then DataAccess = New WC_Data(TransactionConnection.ConnectionString) Else DataAccess = New WC_Data("")
        If Not TransactionConnection Is Nothing Then
            ' Passing the caller's transaction along means this read takes part in the same
            ' transaction as the inserts or updates that follow on this manager.
            mint_DefaultPaymentTypeID = CInt(DataAccess.ExecuteScalarCommand("SELECT Revenue_DefaultPaymentTypeID FROM Settings", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
        Else
            mint_DefaultPaymentTypeID = CInt(DataAccess.ExecuteScalarCommand("SELECT Revenue_DefaultPaymentTypeID FROM Settings", WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        End If
    End Sub

    ''' <summary>
    ''' Stamps creation and change times, validates unless SkipValidation is set, inserts the row
    ''' and stores the new key in obj.PaymentHeaderID. When a card number is present it then creates
    ''' a linked credit card payment, and finally it writes Insert audit records. IsValid throws
    ''' instead of returning False, so a failed rule propagates out of here before any SQL runs.
    ''' </summary>
    Public Sub Insert(ByVal obj As WelviNo.WC_PaymentHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Dim ExecuteAction As Boolean = False

        ' Both timestamps get the current time as a string; the insert formats them with
        ' GetDateSQLValueWithTime, so the time of day is kept, whereas PaymentDate, ApplyDate and
        ' DatePosted go through the date-only formatter.
        obj.DateCreated = System.DateTime.Now.ToString
        obj.DateChanged = System.DateTime.Now.ToString
        ' ChangedBy is overwritten with the current application user only when EmptyChangedBy is
        ' False; when it is True, whatever ChangedBy the caller set is kept and stored.
        If obj.EmptyChangedBy = False Then obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim DataAccess As WC_Data
        ' Insert is the only method here that honours the base class ConnectionString; when it is
        ' empty the base default data access layer is used.
        If ConnectionString <> "" Then
            DataAccess = InitializeDataAccessLayer(ConnectionString)
        Else
            DataAccess = InitializeDataAccessLayer()
        End If

        Try
            ' IsValid can also change obj by filling in a default PaymentTypeID, which is why it
            ' runs before the SQL text below reads that property.
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) Then ExecuteAction = True
            Else
                ExecuteAction = True
            End If

            If ExecuteAction = True Then
                ' The column list and the VALUES list must stay in the same order. Numeric fields
                ' are written raw through ToString, while text, date and boolean fields go through
                ' the WC_Data formatters. A new column has to be added at the same position in
                ' both lists, in the Update statement and in MapDataReaderToObject.
                Dim sSQL As String = "Insert Into PaymentHeader(ProfileID, PaymentDate, ApplyDate, PaymentTypeID, Amount, Refno, CheckNum, Notes, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, PaymentSource, CC_CreditCardNum, CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_PIN, CC_PhoneNum, CC_TypeOfCard, PostedBy)" & _
                                "VALUES(" & obj.ProfileID.ToString & ", " & _
                                WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & _
                                WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & _
                                obj.PaymentTypeID.ToString & ", " & _
                                obj.Amount.ToString & ", " & _
                                WC_Data.GetStringSQLValue(obj.Refno) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CheckNum) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
                                WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                                WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                                WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & _
                                WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & _
                                WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & _
                                WC_Data.GetStringSQLValue(obj.PaymentSource) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_PIN) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", " & _
                                WC_Data.GetStringSQLValue(obj.CC_TypeOfCard) & ", " & _
                                WC_Data.GetStringSQLValue(obj.PostedBy) & ")"

                ' Whatever ExecuteInsertCommand returns becomes obj.PaymentHeaderID, and both the
                ' card payment record and the audit call below reference that value.
                If Not TransactionConnection Is Nothing Then
                    obj.PaymentHeaderID = DataAccess.ExecuteInsertCommand(sSQL, TransactionConnection, TransactionObject)
                Else
                    obj.PaymentHeaderID = DataAccess.ExecuteInsertCommand(sSQL, Nothing, Nothing)
                End If

                ' A card record is created only when the trimmed card number is neither empty nor
                ' the literal two-quote text. For example, a number of three spaces trims to empty
                ' and no card record is made.
                If obj.CC_CreditCardNum.Trim <> "''" And obj.CC_CreditCardNum.Trim <> "" Then
                    ' The card payment copies the header's billing details, amount, date, profile
                    ' and new PaymentHeaderID, and it starts unprocessed with an empty transaction
                    ' result. It is inserted on the same connection and transaction arguments as
                    ' the header, so inside a transaction it commits or rolls back together with
                    ' it.
                    Dim oCCPaymentManager As New WC_CreditCardPaymentManager
                    Dim oNewCreditCardPayment As New WelviNo.WC_CreditCardPayment
                    oNewCreditCardPayment.Address1 = obj.CC_BillingAddress1
                    oNewCreditCardPayment.Address2 = obj.CC_BillingAddress2
                    oNewCreditCardPayment.Amount = obj.Amount
                    oNewCreditCardPayment.Zip = obj.CC_BillingZip
                    oNewCreditCardPayment.CardNum = obj.CC_CreditCardNum
                    oNewCreditCardPayment.CardType = obj.CC_TypeOfCard
                    oNewCreditCardPayment.ChangedBy = obj.ChangedBy
                    oNewCreditCardPayment.City = obj.CC_BillingCity
                    oNewCreditCardPayment.Country = ""
                    oNewCreditCardPayment.DateChanged = System.DateTime.Now.ToString
                    oNewCreditCardPayment.DateCreated = System.DateTime.Now.ToString
                    oNewCreditCardPayment.NameOnCard = obj.CC_NameOnCard
                    oNewCreditCardPayment.Notes = ""
                    oNewCreditCardPayment.PaymentDate = obj.PaymentDate
                    oNewCreditCardPayment.PaymentHeaderID = obj.PaymentHeaderID
                    oNewCreditCardPayment.PhoneNum = obj.CC_PhoneNum
                    oNewCreditCardPayment.PIN = obj.CC_PIN
                    oNewCreditCardPayment.Processed = False
                    oNewCreditCardPayment.ProfileID = obj.ProfileID
                    oNewCreditCardPayment.State = obj.CC_BillingState
                    oNewCreditCardPayment.ValidThrough = obj.CC_ValidThrough
                    oNewCreditCardPayment.ZipExt = obj.CC_BillingZipExt
                    oNewCreditCardPayment.TransactionResult = ""
                    oNewCreditCardPayment.Processed = False
                    oCCPaymentManager.Insert(oNewCreditCardPayment, TransactionConnection, TransactionObject)
                End If

                ' Audit records are written last so they carry the PaymentHeaderID assigned by the
                ' insert above.
                Dim Audit As New WC_AuditManager With {.IsOfflineProcess = mbol_IsOfflineProcess}
                Audit.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Insert, "PaymentHeader", "PaymentHeaderID", obj.PaymentHeaderID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

        Catch ex As System.Exception
            ' Rethrowing lets Save see the failure and roll back its transaction; the Finally
            ' block still disposes the data access object.
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Stamps DateChanged and always overwrites ChangedBy with the current user; unlike Insert, it
    ''' ignores EmptyChangedBy. It then validates, rewrites every column of the row by
    ''' PaymentHeaderID and records Update audit entries.
    ''' </summary>
    Public Sub Update(ByVal obj As WelviNo.WC_PaymentHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        obj.DateChanged = System.DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
        ' Created with the parameterless constructor, so the base class ConnectionString that
        ' Insert uses plays no part here.
        Dim DataAccess As New WC_Data
        Dim ExecuteAction As Boolean = False

        Try
            If SkipValidation = False Then
                ' Validation refuses the update when the stored row is already posted; this is
                ' checked against the database, not against obj.Posted.
                If IsValid(obj, WC_Data.CRUDActionType.Update, TransactionConnection, TransactionObject) Then ExecuteAction = True
            Else
                ExecuteAction = True
            End If

            If ExecuteAction = True Then
                ' Every column is rewritten from the object, DateCreated included, so the object
                ' must carry the values loaded from the row, for example through
                ' GetPaymentHeaderList, for unchanged columns to keep their stored values. The
                ' Where clause matches only obj.PaymentHeaderID, so an ID with no matching row
                ' changes nothing.
                Dim sSQL As String = "Update PaymentHeader " & _
                        "Set ProfileID = " & obj.ProfileID.ToString & ", " & _
                        "PaymentDate = " & WC_Data.GetDateSQLValue(obj.PaymentDate) & ", " & _
                        "ApplyDate = " & WC_Data.GetDateSQLValue(obj.ApplyDate) & ", " & _
                        "PaymentTypeID = " & obj.PaymentTypeID.ToString & ", " & _
                        "Amount = " & obj.Amount.ToString & ", " & _
                        "Refno = " & WC_Data.GetStringSQLValue(obj.Refno) & ", " & _
                        "CheckNum = " & WC_Data.GetStringSQLValue(obj.CheckNum) & ", " & _
                        "Notes = " & WC_Data.GetStringSQLValue(obj.Notes) & ", " & _
                        "DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                        "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & _
                        "ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                        "Posted = " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & _
                        "DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & _
                        "Batch_Creation = " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & _
                        "Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & _
                        "PaymentSource = " & WC_Data.GetStringSQLValue(obj.PaymentSource) & ", " & _
                        "CC_CreditCardNum = " & WC_Data.GetStringSQLValue(obj.CC_CreditCardNum) & ", " & _
                        "CC_ValidThrough = " & WC_Data.GetStringSQLValue(obj.CC_ValidThrough) & ", " & _
                        "CC_NameOnCard = " & WC_Data.GetStringSQLValue(obj.CC_NameOnCard) & ", " & _
                        "CC_BillingAddress1 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress1) & ", " & _
                        "CC_BillingAddress2 = " & WC_Data.GetStringSQLValue(obj.CC_BillingAddress2) & ", " & _
                        "CC_BillingCity = " & WC_Data.GetStringSQLValue(obj.CC_BillingCity) & ", " & _
                        "CC_BillingState = " & WC_Data.GetStringSQLValue(obj.CC_BillingState) & ", " & _
                        "CC_BillingZip = " & WC_Data.GetStringSQLValue(obj.CC_BillingZip) & ", " & _
                        "CC_BillingZipExt = " & WC_Data.GetStringSQLValue(obj.CC_BillingZipExt) & ", " & _
                        "CC_PIN = " & WC_Data.GetStringSQLValue(obj.CC_PIN) & ", " & _
                        "CC_PhoneNum = " & WC_Data.GetStringSQLValue(obj.CC_PhoneNum) & ", " & _
                        "CC_TypeOfCard = " & WC_Data.GetStringSQLValue(obj.CC_TypeOfCard) & ", " & _
                        "PostedBy = " & WC_Data.GetStringSQLValue(obj.PostedBy) & " " & _
                        "Where PaymentHeaderID = " & obj.PaymentHeaderID.ToString

                If Not TransactionConnection Is Nothing Then
                    DataAccess.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
                Else
                    DataAccess.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
                End If

                ' No IsOfflineProcess value is set on this audit manager, so it keeps its own
                ' default.
                Dim Audit As New WC_AuditManager
                Audit.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Update, "PaymentHeader", "PaymentHeaderID", obj.PaymentHeaderID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            ' Disposed in Finally so the data access object is released whether the update
            ' succeeds or throws.
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Validates the deletion rules, removes the single header row by PaymentHeaderID, and writes
    ''' Delete audit records from the object, which still holds the deleted row's values.
    ''' </summary>
    Public Sub Delete(ByVal obj As WelviNo.WC_PaymentHeader, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing)
        Dim DataAccess As New WC_Data
        Dim ExecuteAction As Boolean = False
        Try
            If SkipValidation = False Then
                If IsValid(obj, WC_Data.CRUDActionType.Delete, TransactionConnection, TransactionObject) Then ExecuteAction = True
            Else
                ExecuteAction = True
            End If

            If ExecuteAction = True Then
                ' Only the header row is removed here; IsValid blocks the delete when card gateway
                ' records, unapplied-payment ties or invoice payment adjustments exist for it.
                Dim sSQL As String = "Delete From PaymentHeader Where PaymentHeaderID = " & obj.PaymentHeaderID.ToString
                If Not TransactionConnection Is Nothing Then
                    DataAccess.ExecuteDeleteCommand(sSQL, TransactionConnection, TransactionObject)
                Else
                    DataAccess.ExecuteDeleteCommand(sSQL, Nothing, Nothing)
                End If

                ' The audit is written after the delete from values still held in memory on obj.
                Dim Audit As New WC_AuditManager
                Audit.CreateAuditRecordsForDataObject(obj, WelviNo.WC_Audit.AuditActionTypeEnum.Delete, "PaymentHeader", "PaymentHeaderID", obj.PaymentHeaderID, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens its own connection and a single ReadUncommitted transaction, then passes each object
    ''' to Insert, Update or Delete on that transaction; objects in any other state are skipped. The
    ''' transaction commits only after every object has been handled without an exception. On any
    ''' exception the transaction and the exception are handed to
    ''' WC_SQLTransaction.RollBackTransaction.
    ''' </summary>
    Public Sub Save(ByVal objCollection As System.Collections.Generic.List(Of WelviNo.WC_PaymentHeader))
        Dim DataAccess As New WC_Data
        DataAccess.Connection.Open()
        ' ReadUncommitted lets the validation queries run inside this transaction read rows that
        ' other transactions have not yet committed.
        Dim transaction As System.Data.SqlClient.SqlTransaction = DataAccess.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            For Each obj As WelviNo.WC_PaymentHeader In objCollection
                ' An object with PaymentHeaderID 0 is forced to Added whatever its state. For
                ' example, an ID of 0 with state Removed is inserted, not deleted.
                If obj.PaymentHeaderID = 0 Then obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                Select Case obj.ObjectCollectionState
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Insert(obj, DataAccess.Connection, transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Update(obj, DataAccess.Connection, transaction)
                    Case WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Delete(obj, DataAccess.Connection, transaction)
                End Select
            Next

            ' States are reset only after a successful commit, so after a rollback every object
            ' keeps its pending state, while objects inserted before the failure still carry the
            ' PaymentHeaderID their rolled-back insert gave them.
            transaction.Commit()

            For Each obj As WelviNo.WC_PaymentHeader In objCollection
                obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next
        Catch ex As System.Exception
            WC_SQLTransaction.RollBackTransaction(transaction, ex)
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True or throws; it never returns False, because each failed rule throws and the
    ''' catch rethrows. Callers therefore receive validation failures as exceptions carrying the
    ''' messages below. For Insert and Update it may also change obj.PaymentTypeID.
    ''' </summary>
    Public Function IsValid(ByVal obj As WelviNo.WC_PaymentHeader, ByVal ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing) As Boolean
        Dim ValueReturn As Boolean = False
        Dim ValidationData As New WC_Data
        Try

            ' Insert and Update share the ProfileID rule and the payment type default; Delete
            ' checks neither.
            If ActionType = WC_Data.CRUDActionType.Insert Or ActionType = WC_Data.CRUDActionType.Update Then
                If obj.ProfileID <= 0 Then
                    Throw New System.Exception("The ProfileID must be set.")
                End If
                ' A PaymentTypeID of 0 or below is replaced on the caller's object, for example -1
                ' becomes DefaultPaymentTypeID. If the Settings default is itself 0, the type
                ' stays 0.
                If obj.PaymentTypeID <= 0 Then
                    obj.PaymentTypeID = DefaultPaymentTypeID
                End If
            End If

            Select Case ActionType
                Case WC_Data.CRUDActionType.Update
                    ' The posted state comes from the stored row, so a header posted in the
                    ' database cannot be updated even when the in-memory object says Posted is
                    ' False.
                    If IsPaymentHeaderPosted(obj.PaymentHeaderID, TransactionConnection, TransactionObject) Then
                        Throw New System.Exception("You cannot update a posted payment header.")
                    End If
                Case WC_Data.CRUDActionType.Delete
                    ' The delete checks run in this order and stop at the first one that fails:
                    ' card gateway records, then invoice payments tied to unapplied payments, then
                    ' invoice payment adjustments.
                    If PaymentHeaderHasCreditCardPaymentRecords(obj.PaymentHeaderID, TransactionConnection, TransactionObject) Then
                        Throw New System.Exception("You cannot delete a Payment Header that has an associated payment gateway transaction.")
                    End If
                    If WC_InvoicePaymentManager.InvoicePaymentsAreTiedToUnappliedPayments(obj.PaymentHeaderID, TransactionConnection, TransactionObject) Then
                        Throw New System.Exception("You cannot delete a payment that was created using an Unapplied Payment.  You must create Adjustment records for both the Unapplied Payment and the Invoice Payment to make any changes.")
                    End If
                    If WC_InvoicePaymentManager.InvoicePaymentsHaveAdjustments(obj.PaymentHeaderID, TransactionConnection, TransactionObject) Then
                        Throw New System.Exception("You cannot delete a payment that has an associated adjustment record.")
                    End If
            End Select

            ' Reached only when no rule above threw.
            ValueReturn = True
        Catch ex As System.Exception
            Throw ex
        Finally
            ValidationData.Dispose()
        End Try

        Return ValueReturn
    End Function

    ''' <summary>
    ''' Overwrites six header columns with the given values on the caller's connection and
    ''' transaction, with no validation and no audit. Text values, the two dates included, are
    ''' written as quoted strings, so PaymentDate and applydate must already be in a form the
    ''' database can convert to a date.
    ''' </summary>
    Public Sub UpdatePaymentHeaderFromInvoicePaymentChange(ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction, ByVal PaymentHeaderID As Integer, ByVal PaymentTypeID As Integer, ByVal CheckNum As String, ByVal PaymentDate As String, ByVal applydate As String, ByVal PaymentSource As String, ByVal Refno As String)
        Dim DataAccess As New WC_Data
        Try

            ' Doubling single quotes keeps a value containing one inside a single literal; for
            ' example, it's is written as 'it''s'.
            DataAccess.ExecuteUpdateCommand("Update PaymentHeader " & _
                                        "Set PaymentTypeID = " & PaymentTypeID.ToString & ", " & _
                                        "CheckNum = '" & Replace(CheckNum, "'", "''") & "', " & _
                                        "Paymentdate = '" & Replace(PaymentDate, "'", "''") & "', " & _
                                        "ApplyDate = '" & Replace(applydate, "'", "''") & "', " & _
                                        "PaymentSource = '" & Replace(PaymentSource, "'", "''") & "', " & _
                                        "Refno = '" & Replace(Refno, "'", "''") & "' " & _
                                        "Where PaymentHeaderID = " & PaymentHeaderID.ToString, TransactionConnection, TransactionObject)

        Catch ex As System.Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the header Amount as the sum of its InvoicePayments rows on the caller's
    ''' transaction, so invoice payment changes already made in that transaction are counted.
    ''' </summary>
    Public Sub UpdatePaymentHeaderAmountAfterInvoicePaymentChange(ByVal PaymentHeaderID As Integer, ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Dim DataAccess As New WC_Data
        Dim Amount As Double

        Try
            ' For example, with invoice payments of 40 and 60.5 for this header, the stored Amount
            ' becomes 100.5.
            Amount = CDbl(DataAccess.ExecuteScalarCommand("Select Sum(Amount) From InvoicePayments Where PaymentHeaderID = " & PaymentHeaderID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))

            DataAccess.ExecuteUpdateCommand("Update PaymentHeader " & _
                                            "Set  Amount = " & Amount.ToString & " " & _
                                            "Where PaymentHeaderID = " & PaymentHeaderID.ToString, TransactionConnection, TransactionObject)

        Catch ex As System.Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Changes the payment type of one invoice payment and of the headers it belongs to. It refuses
    ''' posted invoice payments and payment types whose accounting package differs from the revenue
    ''' item's. Nothing happens when either ID is 0 or below.
    ''' </summary>
    Public Sub UpdatePaymentTypeID(ByVal PaymentID As Integer, ByVal ProposedPaymentTypeID As Integer, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try

            If PaymentID > 0 And ProposedPaymentTypeID > 0 Then
                Dim dac As New WC_Data
                ' Top 1 with no ordering reads the Posted flag of one row with this PaymentID, and
                ' that flag decides for the whole operation.
                If CBool(dac.ExecuteScalarCommand("Select top 1 Posted From InvoicePayments Where PaymentID = " & PaymentID.ToString, WC_Data.ExpectedType.BooleanType, TransactionConnection, TransactionObject)) Then
                    Throw New System.Exception("You cannot modify a posted invoice payment (Payment ID" & PaymentID.ToString & ")")
                End If

                'perform the update
                Dim NewPaymentValue As String = dac.ExecuteScalarCommand("Select Top 1 PaymentType From PaymentTypes Where PaymentTypeID = " & ProposedPaymentTypeID.ToString, WC_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString
                ' The revenue item is reached through the invoice line of one invoice payment with
                ' this PaymentID; its ItemNum and the proposed type must map to the same
                ' accounting package.
                Dim ItemNum As Integer = CInt(dac.ExecuteScalarCommand("Select Top 1 ItemNum From InvoiceLineItem Where LineItemID in (Select Top 1 InvoiceLineItemID From InvoicePayments Where PaymentID = " & PaymentID.ToString & ")", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
                If Not WC_AccountingPackageManager.AccountingPackageIDForItemNumAndPaymentTypeIDMatch(ItemNum, ProposedPaymentTypeID) Then
                    Throw New System.Exception("The accounting package ID for the associated revenue item (item num " & ItemNum.ToString & ") does not match the accounting package id for the proposed payment type (payment type id " & ProposedPaymentTypeID.ToString & ").")
                End If
                Dim sSQLUpdateInvoicePayments As String = "UPDATE InvoicePayments SET PaymentTypeID = " & ProposedPaymentTypeID & ", PaymentType = '" & NewPaymentValue.Replace("'", "''") & "' WHERE PaymentID = " & PaymentID.ToString
                ' Both statements go to the database as one semicolon-separated batch in a single
                ' call. The header update finds its rows through InvoicePayments by PaymentID,
                ' which the first statement leaves unchanged.
                Dim sSQLUpdatePaymentHeader As String = "; UPDATE PaymentHeader SET PaymentTypeID = " & ProposedPaymentTypeID & " WHERE PaymentHeaderID in (Select PaymentHeaderID From InvoicePayments Where PaymentID = " & PaymentID.ToString & ")"
                dac.ExecuteUpdateCommand(sSQLUpdateInvoicePayments & sSQLUpdatePaymentHeader, TransactionConnection, TransactionObject)

                dac.Dispose()
            End If

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the headers whose IDs are in the list with one IN query, maps each row and then
    ''' records its current values as the original values. Rows come back in the database's order,
    ''' not the list's order, and IDs with no row are simply absent from the result.
    ''' </summary>
    Public Function GetPaymentHeaderList(PaymentHeaderIDs As List(Of Integer)) As List(Of WelviNo.WC_PaymentHeader)
        Dim retlist As New List(Of WelviNo.WC_PaymentHeader)
        Dim dac As New WC_Data()
        Try
            Dim sSQL = "Select * From PaymentHeader Where PaymentHeaderID in (" & WC_ListHelper.ConvertListToCommaSeperatedString(PaymentHeaderIDs, False) & ")"
            dac.OpenDataReader(sSQL, CommandType.Text, Nothing)
            Do While dac.DataReader.Read
                Dim obj As New WelviNo.WC_PaymentHeader
                MapDataReaderToObject(dac.DataReader, obj)
                ' The snapshot is taken after mapping, so the original values match exactly what
                ' was read from the row.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                retlist.Add(obj)
            Loop
            dac.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            dac.Dispose()
        End Try
        Return retlist
    End Function

    ''' <summary>
    ''' Copies each column the reader actually contains onto the matching property, so a query
    ''' selecting only some columns fills only those properties and leaves the rest as they were.
    ''' The reader must already be positioned on a row by Read.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As System.Data.SqlClient.SqlDataReader, ByVal obj As WelviNo.WC_PaymentHeader)
        If WC_Data.DataReaderHasColumn("PaymentHeaderID", DataReader) = True Then obj.PaymentHeaderID = CInt(WC_Data.GetDataReaderItemValue("PaymentHeaderID", DataReader))
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        ' Date columns go through CDate, so the value returned for them must convert to a date.
        If WC_Data.DataReaderHasColumn("PaymentDate", DataReader) = True Then obj.PaymentDate = CDate(WC_Data.GetDataReaderItemValue("PaymentDate", DataReader))
        If WC_Data.DataReaderHasColumn("ApplyDate", DataReader) = True Then obj.ApplyDate = CDate(WC_Data.GetDataReaderItemValue("ApplyDate", DataReader))
        If WC_Data.DataReaderHasColumn("PaymentTypeID", DataReader) = True Then obj.PaymentTypeID = CInt(WC_Data.GetDataReaderItemValue("PaymentTypeID", DataReader))
        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then obj.Amount = CDbl(WC_Data.GetDataReaderItemValue("Amount", DataReader))
        If WC_Data.DataReaderHasColumn("Refno", DataReader) = True Then obj.Refno = CStr(WC_Data.GetDataReaderItemValue("Refno", DataReader))
        If WC_Data.DataReaderHasColumn("CheckNum", DataReader) = True Then obj.CheckNum = CStr(WC_Data.GetDataReaderItemValue("CheckNum", DataReader))
        If WC_Data.DataReaderHasColumn("Notes", DataReader) = True Then obj.Notes = CStr(WC_Data.GetDataReaderItemValue("Notes", DataReader))
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then obj.DateCreated = CDate(WC_Data.GetDataReaderItemValue("DateCreated", DataReader))
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then obj.DateChanged = CDate(WC_Data.GetDataReaderItemValue("DateChanged", DataReader))
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then obj.ChangedBy = CStr(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader))
        If WC_Data.DataReaderHasColumn("Posted", DataReader) = True Then obj.Posted = CBool(WC_Data.GetDataReaderItemValue("Posted", DataReader))
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then obj.DatePosted = CDate(WC_Data.GetDataReaderItemValue("DatePosted", DataReader))
        If WC_Data.DataReaderHasColumn("Batch_Creation", DataReader) = True Then obj.Batch_Creation = CStr(WC_Data.GetDataReaderItemValue("Batch_Creation", DataReader))
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then obj.Batch_Posting = CStr(WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader))
        If WC_Data.DataReaderHasColumn("PaymentSource", DataReader) = True Then obj.PaymentSource = CStr(WC_Data.GetDataReaderItemValue("PaymentSource", DataReader))
        If WC_Data.DataReaderHasColumn("CC_CreditCardNum", DataReader) = True Then obj.CC_CreditCardNum = CStr(WC_Data.GetDataReaderItemValue("CC_CreditCardNum", DataReader))
        If WC_Data.DataReaderHasColumn("CC_ValidThrough", DataReader) = True Then obj.CC_ValidThrough = CStr(WC_Data.GetDataReaderItemValue("CC_ValidThrough", DataReader))
        If WC_Data.DataReaderHasColumn("CC_NameOnCard", DataReader) = True Then obj.CC_NameOnCard = CStr(WC_Data.GetDataReaderItemValue("CC_NameOnCard", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingAddress1", DataReader) = True Then obj.CC_BillingAddress1 = CStr(WC_Data.GetDataReaderItemValue("CC_BillingAddress1", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingAddress2", DataReader) = True Then obj.CC_BillingAddress2 = CStr(WC_Data.GetDataReaderItemValue("CC_BillingAddress2", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingCity", DataReader) = True Then obj.CC_BillingCity = CStr(WC_Data.GetDataReaderItemValue("CC_BillingCity", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingState", DataReader) = True Then obj.CC_BillingState = CStr(WC_Data.GetDataReaderItemValue("CC_BillingState", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingZip", DataReader) = True Then obj.CC_BillingZip = CStr(WC_Data.GetDataReaderItemValue("CC_BillingZip", DataReader))
        If WC_Data.DataReaderHasColumn("CC_BillingZipExt", DataReader) = True Then obj.CC_BillingZipExt = CStr(WC_Data.GetDataReaderItemValue("CC_BillingZipExt", DataReader))
        If WC_Data.DataReaderHasColumn("CC_PIN", DataReader) = True Then obj.CC_PIN = CStr(WC_Data.GetDataReaderItemValue("CC_PIN", DataReader))
        If WC_Data.DataReaderHasColumn("CC_PhoneNum", DataReader) = True Then obj.CC_PhoneNum = CStr(WC_Data.GetDataReaderItemValue("CC_PhoneNum", DataReader))
        If WC_Data.DataReaderHasColumn("CC_TypeOfCard", DataReader) = True Then obj.CC_TypeOfCard = CStr(WC_Data.GetDataReaderItemValue("CC_TypeOfCard", DataReader))
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then obj.PostedBy = CStr(WC_Data.GetDataReaderItemValue("PostedBy", DataReader))
    End Sub

    ''' <summary>
    ''' Counts rows with this ID and Posted = 1, and any count above zero means posted, so a missing
    ''' row reads as not posted. The count is aliased Posted but is still a number.
    ''' </summary>
    Public Shared Function IsPaymentHeaderPosted(ByVal PaymentHeaderID As Integer, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing) As Boolean
        Dim ValueReturn As Boolean = False
        Dim DataAccess As New WC_Data
        Try
            'Check the PaymentHeader table:
            If CInt(DataAccess.ExecuteScalarCommand("Select Count(*) Posted From PaymentHeader Where Posted = 1 And PaymentHeaderID = " & PaymentHeaderID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
                ValueReturn = True
            End If

        Catch ex As System.Exception
            Throw ex
        Finally
            DataAccess.Dispose()
        End Try

        Return ValueReturn
    End Function

    ''' <summary>
    ''' Returns True when a CC_Payment row for this header has a CC_PaymentID above zero. Any
    ''' exception from the query is caught and not rethrown, so a failed lookup returns False.
    ''' </summary>
    Public Shared Function PaymentHeaderHasCreditCardPaymentRecords(ByVal PaymentHeaderID As Integer, Optional ByVal TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing) As Boolean
        Dim ValueReturn As Boolean = False
        Dim DataAccess As New WC_Data
        Try
            If CInt(DataAccess.ExecuteScalarCommand("Select top 1 CC_PaymentID From CC_Payment where  CC_Payment.PaymentHeaderID = " & PaymentHeaderID.ToString, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject)) > 0 Then
                ValueReturn = True
            End If
        Catch ex As System.Exception
        Finally
            DataAccess.Dispose()
        End Try

        Return ValueReturn
    End Function

End Class
