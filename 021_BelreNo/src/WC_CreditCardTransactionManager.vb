' Reads and writes CC_Transaction rows for WC_CreditCardTransaction objects by building SQL text
' and passing it to a WC_Data instance, which runs it either on a connection of its own or on a
' connection and transaction the caller lends. Insert first checks the object with IsValid. It
' then writes the new row's ID back onto the object and inserts the attached contact info through
' WC_CreditCardContactInfoManager on the same connection and transaction. Save drives Insert,
' Update and Delete for a whole list inside one transaction, choosing by each object's state. The
' read methods fill objects through the shared MapDataReaderToObject, add an AmountRefunded
' computed from successful rows whose PaymentTransactionID points back at the row, and then
' snapshot the loaded values as originals.
Imports WelviNo

''' <summary>
''' Most methods build their own WC_Data, run one statement or reader, and dispose it, so the class
''' keeps no open connection between calls apart from what WC_DataManagerBase provides.
''' </summary>
Public Class WC_CreditCardTransactionManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Nothing is set up here. A caller that needs another database sets ConnectionString after
    ''' construction, as Insert does for the contact info manager.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Inserts one transaction row and then its contact info row. When a caller connection is
    ''' given, both statements run on it inside TransactionObject, so Save can roll both back
    ''' together. Without one, each statement runs on a connection of its own.
    ''' </summary>
    Public Sub Insert(obj As WC_CreditCardTransaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)

        Dim DA As WC_Data

        If Not (TransactionConnection Is Nothing) Then
            ' The WC_Data built here only takes the caller's connection string. The caller's
            ' connection object and transaction are passed again when the command runs below.
            DA = New WC_Data(TransactionConnection.ConnectionString)
        Else
            DA = InitializeDataAccessLayer()
        End If

        Try

            ' IsValid throws rather than returning False when contact info is missing, so that
            ' exception leaves Insert before any SQL is sent.
            If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) = True Then
                ' The column list and the VALUES list are matched by position, so a column added
                ' or moved in one must be added or moved at the same place in the other. Text,
                ' date and boolean values go through the WC_Data formatting helpers, while numeric
                ' fields are spliced in with ToString.
                Dim sql As String = "Insert Into CC_Transaction(" &
                                "TranDate, " &
                                "CardType, " &
                                "ProcessMethod, " &
                                "Amount, " &
                                "Succeeded, " &
                                "Result, " &
                                "CardNumLast4Digits, " &
                                "IPAddress, " &
                                "ProcessedBy, " &
                                "CCGatewayID, " &
                                "TransactionID, " &
                                "AuthorizationCode, " &
                                "RefundRequired, " &
                                "RefundReason, " &
                                "PaymentTransactionID, " &
                                "PurchaseDescr, " &
                                "EventSignUpID, " &
                                "WebInputResponseID, " &
                                "ManuallyProcessed, " &
                                "RefundAttempts, " &
                                "ProfileID, " &
                                "Void, " &
                                "BelbenixTransactionResponse, " &
                                "SubscriptionKey, " &
                                "CustomerProfileID, " &
                                "CustomerPaymentProfileID)" &
                    "VALUES(" &
                                WC_Data.GetDateSQLValueWithTime(obj.TranDate) & ", " &
                                WC_Data.GetStringSQLValue(obj.CardType) & ", " &
                                WC_Data.GetStringSQLValue(obj.ProcessMethod) & ", " &
                                obj.Amount.ToString & ", " &
                                WC_Data.GetBooleanSQLValue(obj.Succeeded) & ", " &
                                WC_Data.GetStringSQLValue(obj.Result) & ", " &
                                WC_Data.GetStringSQLValue(obj.CardNumLast4Digits) & ", " &
                                WC_Data.GetStringSQLValue(obj.IPAddress) & ", " &
                                WC_Data.GetStringSQLValue(obj.ProcessedBy) & ", " &
                                obj.CCGatewayID.ToString & ", " &
                                WC_Data.GetStringSQLValue(obj.TransactionID) & ", " &
                                WC_Data.GetStringSQLValue(obj.AuthorizationCode) & ", " &
                                WC_Data.GetBooleanSQLValue(obj.RefundRequired) & ", " &
                                WC_Data.GetStringSQLValue(obj.RefundReason) & ", " &
                                WC_Data.GetStringSQLValue(obj.PaymentTransactionID) & ", " &
                                WC_Data.GetStringSQLValue(obj.PurchaseDescr) & ", " &
                                obj.EventSignUpID.ToString & ", " &
                                obj.WebInputResponseID.ToString & ", " &
                                WC_Data.GetBooleanSQLValue(obj.ManuallyProcessed) & ", " &
                                obj.RefundAttempts.ToString & ", " &
                                obj.ProfileID.ToString & ", " &
                                WC_Data.GetBooleanSQLValue(obj.Void) & ", " &
                                WC_Data.GetStringSQLValue(obj.BelbenixTransactionResponse) & ", " &
                                WC_Data.GetStringSQLValue(obj.SubscriptionKey) & ", " &
                                WC_Data.GetStringSQLValue(obj.CustomerProfileID) & ", " &
                                WC_Data.GetStringSQLValue(obj.CustomerPaymentProfileID) & ")"

                If Not (TransactionConnection Is Nothing) Then
                    ' The value returned by ExecuteInsertCommand is taken as the new row's ID and
                    ' stored on obj. The contact info link below depends on it.
                    obj.ID = DA.ExecuteInsertCommand(sql, TransactionConnection, TransactionObject)
                Else
                    obj.ID = DA.ExecuteInsertCommand(sql, Nothing, Nothing)
                End If

                ' DA is not used after this point. The contact info insert goes through its own
                ' manager.
                DA.Dispose()

                ' On insert; make sure that the related objects are saved.
                Dim cciManager As New WC_CreditCardContactInfoManager
                ' Points the child manager at the same database this manager uses.
                cciManager.ConnectionString = ConnectionString
                ' This must come after the insert, because obj.ID only holds the new row's ID once
                ' ExecuteInsertCommand has returned.
                obj.CreditCardContactInfo.CC_TransactionID = obj.ID

                ' Passing the same connection and transaction keeps the child insert in the
                ' caller's unit of work. When called from Save, a failure here lets the
                ' transaction row be rolled back with it.
                cciManager.Insert(obj.CreditCardContactInfo, TransactionConnection, TransactionObject)

            End If

        Catch ex As Exception
            ' Rethrows to the caller with no rollback here. Undoing work is left to whoever owns
            ' the transaction.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites every stored column of the row matching obj.ID with the object's current values.
    ''' No validation runs and the contact info row is not touched. If no row has that ID, the
    ''' statement itself matches nothing.
    ''' </summary>
    Public Sub Update(obj As WC_CreditCardTransaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Uses the same column set as Insert except ID, which appears only in the Where
            ' clause. An object whose ID is still 0 therefore targets no saved row.
            Dim sql As String = "Update CC_Transaction Set TranDate = " & WC_Data.GetDateSQLValueWithTime(obj.TranDate) & ", CardType = " & WC_Data.GetStringSQLValue(obj.CardType) & ", ProcessMethod = " & WC_Data.GetStringSQLValue(obj.ProcessMethod) & ", Amount = " & obj.Amount.ToString & ", Succeeded = " & WC_Data.GetBooleanSQLValue(obj.Succeeded) & ", Result = " & WC_Data.GetStringSQLValue(obj.Result) & ", CardNumLast4Digits = " & WC_Data.GetStringSQLValue(obj.CardNumLast4Digits) & ", IPAddress = " & WC_Data.GetStringSQLValue(obj.IPAddress) & ", ProcessedBy = " & WC_Data.GetStringSQLValue(obj.ProcessedBy) & ", CCGatewayID = " & obj.CCGatewayID.ToString & ", TransactionID = " & WC_Data.GetStringSQLValue(obj.TransactionID) & ", AuthorizationCode = " & WC_Data.GetStringSQLValue(obj.AuthorizationCode) & ", RefundRequired = " & WC_Data.GetBooleanSQLValue(obj.RefundRequired) & ", RefundReason = " & WC_Data.GetStringSQLValue(obj.RefundReason) & ", PaymentTransactionID = " & WC_Data.GetStringSQLValue(obj.PaymentTransactionID) & ", PurchaseDescr = " & WC_Data.GetStringSQLValue(obj.PurchaseDescr) & ", EventSignUpID = " & obj.EventSignUpID.ToString & ", WebInputResponseID = " & obj.WebInputResponseID.ToString & ", ManuallyProcessed = " & WC_Data.GetBooleanSQLValue(obj.ManuallyProcessed) & ", RefundAttempts = " & obj.RefundAttempts.ToString & ", ProfileID = " & obj.ProfileID.ToString & ", Void = " &
                WC_Data.GetBooleanSQLValue(obj.Void) & ", BelbenixTransactionResponse = " & WC_Data.GetStringSQLValue(obj.BelbenixTransactionResponse) & ", SubscriptionKey = " & WC_Data.GetStringSQLValue(obj.SubscriptionKey) & ", CustomerProfileID = " & WC_Data.GetStringSQLValue(obj.CustomerProfileID) & ", CustomerPaymentProfileID = " & WC_Data.GetStringSQLValue(obj.CustomerPaymentProfileID) & " Where ID = " & obj.ID.ToString
            ' Unlike Insert, DA is built from this manager's own settings even when a caller
            ' connection is given. The connection and transaction passed below decide where the
            ' command runs.
            Dim DA As WC_Data = InitializeDataAccessLayer()
            If Not (TransactionConnection Is Nothing) Then
                DA.ExecuteUpdateCommand(sql, TransactionConnection, TransactionObject)
            Else
                DA.ExecuteUpdateCommand(sql, Nothing, Nothing)
            End If

            DA.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes only the CC_Transaction row with obj.ID. Rows elsewhere that point at it, such as
    ''' contact info or refund rows, are left as they are.
    ''' </summary>
    Public Sub Delete(obj As WC_CreditCardTransaction, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim sql As String = "Delete From CC_Transaction Where ID = " & obj.ID.ToString
            Dim DA As WC_Data = InitializeDataAccessLayer()
            If Not (TransactionConnection Is Nothing) Then
                DA.ExecuteDeleteCommand(sql, TransactionConnection, TransactionObject)
            Else
                DA.ExecuteDeleteCommand(sql, Nothing, Nothing)
            End If
            DA.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Updates only the refund bookkeeping columns of one row, chosen by ID, and leaves the rest of
    ''' the row as stored. ProcessManually is written to ManuallyProcessed and RefundAtempts to
    ''' RefundAttempts.
    ''' </summary>
    Public Sub Update_TransactionRefundData(ByVal RefundRequired As Boolean, ByVal RefundReason As String, ByVal ProcessManually As Boolean, ByVal RefundAtempts As Integer, ByVal ProfileID As Integer, ByVal ID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim DA As WC_Data = InitializeDataAccessLayer()
            Dim Sql As String = "Update CC_Transaction Set RefundRequired = " & WC_Data.GetBooleanSQLValue(RefundRequired) & " , RefundReason = " & WC_Data.GetStringSQLValue(RefundReason) & " , ManuallyProcessed = " & WC_Data.GetBooleanSQLValue(ProcessManually) & " , RefundAttempts = " & RefundAtempts.ToString & " , ProfileID =  " & ProfileID.ToString & " Where ID = " & ID.ToString
            ' The caller's connection and transaction are passed straight through whether or not
            ' they are Nothing, instead of using the two-branch form Update uses.
            DA.ExecuteUpdateCommand(Sql, TransactionConnection, TransactionObject)

            ' DA is disposed only when no caller connection was supplied.
            If TransactionConnection Is Nothing Then
                DA.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sets ManuallyProcessed for one row by ID on a connection of its own. It takes no
    ''' transaction, so it cannot join one a caller has open.
    ''' </summary>
    Public Sub Update_TransactionMarkAsManuallyProcessed(ByVal ProcessedManually As Boolean, ByVal ID As Integer)
        Try
            Dim DA As WC_Data = InitializeDataAccessLayer()
            Dim Sql As String = "Update CC_Transaction Set ManuallyProcessed = " & WC_Data.GetBooleanSQLValue(ProcessedManually) & " Where ID = " & ID.ToString
            DA.ExecuteUpdateCommand(Sql, Nothing, Nothing)
            DA.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True or throws, so a caller never receives False. Only the Insert action has a rule,
    ''' that CreditCardContactInfo is set. Update and Delete pass without checks.
    ''' </summary>
    Public Function IsValid(obj As WC_CreditCardTransaction, ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean

        ' Starts from False so that an exception path leaves the function without reaching the
        ' True assignment.
        IsValid = False

        Try

            Select Case ActionType
                Case WC_Data.CRUDActionType.Insert
                    ' Validate properties for Insert action.

                    If obj.CreditCardContactInfo Is Nothing Then
                        ' Insert relies on this check, because after writing the row it reads
                        ' CreditCardContactInfo to set CC_TransactionID.
                        Throw New Exception("The CreditCardContactInfo property must be set.")
                    End If

            End Select

            IsValid = True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Persists a list of transactions as one unit. A single connection and transaction are opened
    ''' here, lent to Insert, Update and Delete for each object, and committed once after the loop.
    ''' On any exception, the transaction and the exception go to
    ''' WC_SQLTransaction.RollBackTransaction, and the objects keep their pre-save states.
    ''' </summary>
    Public Sub Save(objCollection As List(Of WC_CreditCardTransaction))
        Dim DA As WC_Data = InitializeDataAccessLayer()
        ' The connection is opened explicitly because BeginTransaction requires an open
        ' connection.
        DA.Connection.Open()

        ' Every write in the loop shares this transaction, so they commit or roll back together.
        Dim sqlTransaction As SqlClient.SqlTransaction = DA.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            Dim obj As WC_CreditCardTransaction
            For Each obj In objCollection
                ' A zero ID means the object was never saved, so it is forced to Added whatever it
                ' was marked. For example, a new object marked Modified would otherwise run an
                ' Update against ID 0 and write nothing.
                If obj.ID = 0 Then
                    obj.ObjectCollectionState = WC_CreditCardTransaction.WC_ObjectCollectionState.Added
                End If

                ' Objects in states not listed here, such as Unchanged, are skipped without any
                ' SQL.
                Select Case obj.ObjectCollectionState
                    Case WC_CreditCardTransaction.WC_ObjectCollectionState.Added
                        Insert(obj, DA.Connection, sqlTransaction)
                    Case WC_CreditCardTransaction.WC_ObjectCollectionState.Modified
                        Update(obj, DA.Connection, sqlTransaction)
                    Case WC_CreditCardTransaction.WC_ObjectCollectionState.Removed
                        Delete(obj, DA.Connection, sqlTransaction)
                End Select

            Next obj

            ' The commit happens only after every object in the list has been written without an
            ' exception.
            sqlTransaction.Commit()

            ' Reset Object States.
            Dim obj2 As WC_CreditCardTransaction
            ' States are reset only after a successful commit, so a failed save leaves the Added,
            ' Modified and Removed marks in place for a retry. Every object still in the list,
            ' including removed ones, ends as Unchanged.
            For Each obj2 In objCollection
                obj2.ObjectCollectionState = WC_CreditCardTransaction.WC_ObjectCollectionState.Unchanged
            Next obj2

        Catch ex As Exception
            WC_SQLTransaction.RollBackTransaction(sqlTransaction, ex)
        Finally
            ' The shared connection is released here on both the commit path and the rollback
            ' path.
            DA.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Loads the transactions whose IDs appear in the list and attaches each one's contact info.
    ''' IDs with no row are simply absent from the result, and the order follows what the database
    ''' returns, not the input list.
    ''' </summary>
    Public Function GetCC_TransactionList(ByVal IDs As List(Of Integer)) As List(Of WC_CreditCardTransaction)
        GetCC_TransactionList = New List(Of WC_CreditCardTransaction)
        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try
            ' The correlated subquery sums Amount over successful rows whose PaymentTransactionID
            ' equals this row's ID, giving AmountRefunded, and ISNULL turns "no such rows" into 0.
            ' For example, successful refunds of 10 and 5 against transaction 42 give 15, while a
            ' failed refund adds nothing.
            Dim sql As String = "Select *, " &
                        "ISNULL((SELECT Sum(Amount) as AmountRefunded " &
                        "FROM CC_Transaction WHERE Succeeded = 1 " &
                        "and PaymentTransactionID = CCTrans.ID),0) as AmountRefunded " &
                        "From CC_Transaction as CCTrans Where ID in (" &
                        WC_ListHelper.ConvertListToCommaSeperatedString(IDs, False) & ")"
            DA.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While DA.DataReader.Read
                Dim obj As New WC_CreditCardTransaction
                MapDataReaderToObject(DA.DataReader, obj)
                ' Called after mapping, so the snapshot holds the database values rather than the
                ' defaults of a new object.
                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                GetCC_TransactionList.Add(obj)
            Loop
            DA.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try


        ' Contact info is fetched with one extra query for the whole list, and only when at least
        ' one transaction was found.
        If GetCC_TransactionList.Any Then

            Dim cciManager As New WC_CreditCardContactInfoManager
            ' A blank ConnectionString is not copied, which leaves the child manager's setting as
            ' it was after construction.
            If Not String.IsNullOrWhiteSpace(ConnectionString) Then
                cciManager.ConnectionString = ConnectionString
            End If

            ' Get the contact info data.
            Dim creditCardContactInfoList As List(Of WC_CreditCardContactInfo) = cciManager.GetCreditCardContactInfoByTransactionIds(IDs)

            ' Each contact row is matched back to its transaction by CC_TransactionID. A contact
            ' whose transaction is not in the result is ignored, and if several contacts share one
            ' transaction, the last one assigned wins.
            For Each cciObject As WC_CreditCardContactInfo In creditCardContactInfoList
                Dim ccTrans = GetCC_TransactionList.FirstOrDefault(Function(t) t.ID = cciObject.CC_TransactionID)
                If Not ccTrans Is Nothing Then
                    ccTrans.CreditCardContactInfo = cciObject
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns the entries of IDs that have no CC_Transaction row with that TransactionID under
    ''' either of the two ProcessMethod values named in the query. An empty input list is returned
    ''' as the same instance, without a database call.
    ''' </summary>
    Public Function GetMissingCC_TransactionList(ByVal IDs As List(Of String)) As List(Of String)
        'This scenario will only hit when a non-existant CCID has been encountered.

        'some quick func to return
        If IDs.Count = 0 Then
            Return IDs
        End If

        GetMissingCC_TransactionList = New List(Of String)
        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try
            ' The first placeholder becomes a row list such as ('a'),('b') that acts as a
            ' one-column table. EXCEPT then removes the values found in CC_Transaction and also
            ' collapses duplicate inputs. For inputs a, a and b where only b is stored, the result
            ' is a single a. Single quotes inside each ID are doubled before splicing.
            Dim sql As String = String.Format("Select TransactionTests.id FROM ( VALUES {0}) as TransactionTests(id) except select TransactionID FROM CC_Transaction where TransactionID in ({1}) AND ProcessMethod IN ('Authorize.Net', 'Beanstream')", String.Join(",", IDs.Select(Function(x) "('" & Replace(x, "'", "''") & "')")), String.Join(", ", IDs.Select(Function(x) "'" & Replace(x, "'", "''") & "'")))
            DA.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While DA.DataReader.Read
                Dim value As String = ""
                ' Column 0 is the unmatched input text from the VALUES table.
                value = CStr(DA.DataReader.Item(0))
                GetMissingCC_TransactionList.Add(value)
            Loop
            DA.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Loads one transaction by ID together with its AmountRefunded and contact info. When no row
    ''' matches, the result is a fresh WC_CreditCardTransaction rather than Nothing, so callers
    ''' detect a miss through its ID, as the check below does.
    ''' </summary>
    Public Function GetCC_Transaction(ID As Integer) As WC_CreditCardTransaction

        GetCC_Transaction = New WC_CreditCardTransaction
        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try
            ' The ID is sent as a quoted string and compared against the ID column, which leaves
            ' the conversion to the database. Top 1 means the loop below runs at most once.
            Dim sql As String = "Select top 1 *, " &
                        "ISNULL((SELECT Sum(Amount) as AmountRefunded " &
                        "FROM CC_Transaction WHERE Succeeded = 1 " &
                        "and PaymentTransactionID = CCTrans.ID),0) as AmountRefunded " &
                        "From CC_Transaction as CCTrans Where ID = " & WC_Data.GetStringSQLValue(ID.ToString)
            DA.OpenDataReader(sql, CommandType.Text, Nothing)
            Do While DA.DataReader.Read
                Dim obj As New WC_CreditCardTransaction
                MapDataReaderToObject(DA.DataReader, obj)

                obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                GetCC_Transaction = obj
            Loop
            DA.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

        ' Contact info is looked up only when a row was actually loaded.
        If GetCC_Transaction.ID > 0 Then

            ' I have to add the related contact information here to maintain backward compatibility.
            Dim cciManager As New WC_CreditCardContactInfoManager
            If Not String.IsNullOrWhiteSpace(ConnectionString) Then
                cciManager.ConnectionString = ConnectionString
            End If

            ' Reuses the list-based contact lookup with a one-element list.
            Dim tmpList As List(Of WC_CreditCardContactInfo) = cciManager.GetCreditCardContactInfoByTransactionIds(New List(Of Integer) From {GetCC_Transaction.ID})

            If tmpList.Any Then

                Dim tmpContact = tmpList.FirstOrDefault

                If Not tmpContact Is Nothing Then
                    ' Only a contact with a positive ID is attached. Otherwise
                    ' CreditCardContactInfo keeps whatever value the new object started with.
                    If tmpContact.ID > 0 Then
                        GetCC_Transaction.CreditCardContactInfo = tmpContact
                    End If
                End If

            End If
        End If
    End Function

    ''' <summary>
    ''' Accepts references made of ccid_ followed by a number, ignoring case and surrounding spaces,
    ''' so " CCID_123 " becomes 123 and loads that transaction. Text that does not parse as an
    ''' integer after removing ccid_ yields an empty transaction rather than Nothing. A Nothing CCID
    ''' throws at ToLower.
    ''' </summary>
    Public Function GetCC_TransactionFromCCID(CCID As String) As WC_CreditCardTransaction

        Dim iTransID As Integer = 0
        If Integer.TryParse(CCID.ToLower.Trim.Replace("ccid_", ""), iTransID) Then
            Return GetCC_Transaction(iTransID)
        Else
            Return New WC_CreditCardTransaction
        End If

    End Function

    Public Function GetCC_TransactionFromUnappliedPaymentId(ByVal unappliedPaymentId As Integer) As WC_CreditCardTransaction

        Dim tmpObject As Object

        ' Reads the card reference stored on the unapplied payment and hands it to
        ' GetCC_TransactionFromCCID, which looks for the ccid_ form.
        tmpObject = InitializeDataAccessLayer.ExecuteScalarCommand("Select top 1 CC_CreditCardNum from unappliedpayments Where UnappliedPaymentId = " & unappliedPaymentId.ToString, WC_Data.ExpectedType.StringType, Nothing, Nothing)

        Dim CC_CardNum As String = CType(tmpObject, String)

        Return GetCC_TransactionFromCCID(CC_CardNum)

    End Function

    ''' <summary>
    ''' Finds transactions paid against the given invoices by following InvoiceLineItem to
    ''' InvoicePayments and reading each payment's CC_CreditCardNum. An empty list returns an empty
    ''' result without a query. Unlike GetCC_TransactionList, no contact info is attached.
    ''' </summary>
    Public Function GetCC_TransactionsForInvoiceNums(ByVal InvoiceNums As List(Of Integer)) As List(Of WC_CreditCardTransaction)

        GetCC_TransactionsForInvoiceNums = New List(Of WC_CreditCardTransaction)
        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try

            If InvoiceNums.Count > 0 Then
                ' SubString from position 6 drops the five-character ccid_ prefix, so "ccid_42"
                ' joins to transaction 42. The Left test keeps only payments whose reference
                ' starts with ccid_. Because the match sits in an IN subquery, a transaction
                ' reached through several line items is returned once.
                Dim sql As String = "Select *, " &
                    "ISNULL((SELECT Sum(Amount) as AmountRefunded " &
                    "FROM CC_Transaction WHERE Succeeded = 1 " &
                    "and PaymentTransactionID = CCTrans.ID),0) as AmountRefunded " &
                    "From CC_Transaction as CCTrans " &
                    "Where CCTrans.ID in " &
                    "(Select CC_Transaction_Sub.ID from " &
                    " InvoiceLineItem " &
                    "Inner Join InvoicePayments On InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineItemID " &
                    "Inner Join CC_Transaction CC_Transaction_Sub On CC_Transaction_Sub.ID = SubString(InvoicePayments.CC_CreditCardNum, 6, LEN(InvoicePayments.CC_CreditCardNum)) " &
                    "Where InvoiceLineItem.InvoiceNum in(" & WC_ListHelper.ConvertListOfIntegerToCSV(InvoiceNums) & ")" &
                    " and Left(InvoicePayments.CC_CreditCardNum, 5) = 'ccid_')"
                DA.OpenDataReader(sql, CommandType.Text, Nothing)
                Do While DA.DataReader.Read
                    Dim obj As New WC_CreditCardTransaction
                    MapDataReaderToObject(DA.DataReader, obj)

                    obj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    GetCC_TransactionsForInvoiceNums.Add(obj)
                Loop
                DA.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns False as soon as any successful row points back at this transaction through
    ''' PaymentTransactionID. Failed refund rows do not block another attempt, and a transaction
    ''' with no such rows stays True.
    ''' </summary>
    Public Function IsOKToAttemptRefund(ByVal CCTransaction As WC_CreditCardTransaction) As Boolean

        IsOKToAttemptRefund = True ' Default to True

        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "Select Count(*) From CC_Transaction " &
                "Where Succeeded = 1 And PaymentTransactionID = " & WC_Data.GetStringSQLValue(CCTransaction.ID.ToString)
            If CInt(DA.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                IsOKToAttemptRefund = False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Sums the amounts of successful rows pointing back at this transaction, the same figure the
    ''' read queries expose as AmountRefunded.
    ''' </summary>
    Public Function GetTotalAmountRefunded(ByVal CCTransaction As WC_CreditCardTransaction) As Double

        GetTotalAmountRefunded = 0 ' Default to 0

        Dim DA As WC_Data = InitializeDataAccessLayer()
        Try
            Dim sql As String = "Select Sum(Amount) FROM CC_Transaction Where Succeeded = 1 and PaymentTransactionID = " & WC_Data.GetStringSQLValue(CCTransaction.ID.ToString)
            GetTotalAmountRefunded = CDbl(DA.ExecuteScalarCommand(sql, WC_Data.ExpectedType.NumberType, Nothing, Nothing))
        Catch ex As Exception
            Throw ex
        Finally
            DA.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Copies each known column into obj only when the reader has it. This lets one mapper serve
    ''' the wider read queries here and narrower result sets, while any missing column leaves the
    ''' object's existing value untouched.
    ''' </summary>
    Public Shared Sub MapDataReaderToObject(DataReader As System.Data.SqlClient.SqlDataReader, obj As WelviNo.WC_CreditCardTransaction)

        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("TranDate", DataReader) = True Then
            obj.TranDate = CDate(WC_Data.GetDataReaderItemValue("TranDate", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CardType", DataReader) = True Then
            obj.CardType = CStr(WC_Data.GetDataReaderItemValue("CardType", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProcessMethod", DataReader) = True Then
            obj.ProcessMethod = CStr(WC_Data.GetDataReaderItemValue("ProcessMethod", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = CDbl(WC_Data.GetDataReaderItemValue("Amount", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Succeeded", DataReader) = True Then
            obj.Succeeded = CBool(WC_Data.GetDataReaderItemValue("Succeeded", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Result", DataReader) = True Then
            obj.Result = CStr(WC_Data.GetDataReaderItemValue("Result", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CardNumLast4Digits", DataReader) = True Then
            obj.CardNumLast4Digits = CStr(WC_Data.GetDataReaderItemValue("CardNumLast4Digits", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("IPAddress", DataReader) = True Then
            obj.IPAddress = CStr(WC_Data.GetDataReaderItemValue("IPAddress", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProcessedBy", DataReader) = True Then
            obj.ProcessedBy = CStr(WC_Data.GetDataReaderItemValue("ProcessedBy", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CCGatewayID", DataReader) = True Then
            obj.CCGatewayID = CInt(WC_Data.GetDataReaderItemValue("CCGatewayID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("TransactionID", DataReader) = True Then
            obj.TransactionID = CStr(WC_Data.GetDataReaderItemValue("TransactionID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("AuthorizationCode", DataReader) = True Then
            obj.AuthorizationCode = CStr(WC_Data.GetDataReaderItemValue("AuthorizationCode", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("RefundRequired", DataReader) = True Then
            obj.RefundRequired = CBool(WC_Data.GetDataReaderItemValue("RefundRequired", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("RefundReason", DataReader) = True Then
            obj.RefundReason = CStr(WC_Data.GetDataReaderItemValue("RefundReason", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PaymentTransactionID", DataReader) = True Then
            obj.PaymentTransactionID = CStr(WC_Data.GetDataReaderItemValue("PaymentTransactionID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("PurchaseDescr", DataReader) = True Then
            obj.PurchaseDescr = CStr(WC_Data.GetDataReaderItemValue("PurchaseDescr", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("EventSignUpID", DataReader) = True Then
            obj.EventSignUpID = CInt(WC_Data.GetDataReaderItemValue("EventSignUpID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("WebInputResponseID", DataReader) = True Then
            obj.WebInputResponseID = CInt(WC_Data.GetDataReaderItemValue("WebInputResponseID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ManuallyProcessed", DataReader) = True Then
            obj.ManuallyProcessed = CBool(WC_Data.GetDataReaderItemValue("ManuallyProcessed", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("RefundAttempts", DataReader) = True Then
            obj.RefundAttempts = CInt(WC_Data.GetDataReaderItemValue("RefundAttempts", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("Void", DataReader) = True Then
            obj.Void = CBool(WC_Data.GetDataReaderItemValue("Void", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("BelbenixTransactionResponse", DataReader) = True Then
            obj.BelbenixTransactionResponse = CStr(WC_Data.GetDataReaderItemValue("BelbenixTransactionResponse", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CustomerProfileID", DataReader) = True Then
            obj.CustomerProfileID = CStr(WC_Data.GetDataReaderItemValue("CustomerProfileID", DataReader))
        End If
        If WC_Data.DataReaderHasColumn("CustomerPaymentProfileID", DataReader) = True Then
            obj.CustomerPaymentProfileID = CStr(WC_Data.GetDataReaderItemValue("CustomerPaymentProfileID", DataReader))
        End If
        ' AmountRefunded comes only from the computed column in this class's read queries. It is
        ' never written by Insert or Update.
        If WC_Data.DataReaderHasColumn("AmountRefunded", DataReader) = True Then
            obj.AmountRefunded = CDbl(WC_Data.GetDataReaderItemValue("AmountRefunded", DataReader))
        End If

    End Sub

End Class
