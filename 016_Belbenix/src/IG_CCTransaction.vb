' Models one CC_Transaction row and saves it through the IG_Data helper, using SQL text built by
' concatenation. String setters store SQL literals ready to splice in, and numbers are turned into
' text under the en-US culture that the constructor sets. InsertCC_Transaction requires a nonzero
' CCGatewayID and stores the helper's return value in ID; every update and the delete then find
' their row by that ID. The update methods cover different sets of columns: the full update leaves
' out ManuallyProcessed, RefundAttempts, ProfileID and Void, UpdateCC_TransactionRefundData writes
' only the refund-related columns, and UpdateCC_TransactionMarkAsManuallyProcessed writes one
' column outside any caller transaction.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class IG_CCTransaction
    ''' <summary>
    ''' Row key: filled from the insert helper's return value and used in the Where ID clause of all
    ''' three updates and the delete.
    ''' </summary>
    Private mint_ID As Integer
    ''' <summary>
    ''' Kept as text inside a quoted literal rather than as a date, so its format is whatever string
    ''' the caller passed to TranDate.
    ''' </summary>
    Private mstr_TranDate As String
    Private mstr_CardType As String
    Private mstr_ProcessMethod As String
    ''' <summary>
    ''' Written unquoted through ToString. Under the en-US culture set in the constructor, 12.5
    ''' becomes 12.5; under a comma-decimal culture it would become 12,5, which inside the VALUES
    ''' list would read as two separate values.
    ''' </summary>
    Private mdbl_Amount As Double
    ''' <summary>
    ''' An integer flag written unquoted, as are the other Integer fields of this class.
    ''' </summary>
    Private mint_Succeeded As Integer
    Private mstr_Result As String
    Private mstr_CardNumLast4Digits As String
    Private mstr_IPAddress As String
    Private mstr_ProcessedBy As String
    Private mint_CCGatewayID As Integer
    Private mstr_TransactionID As String
    Private mstr_AuthorizationCode As String
    ''' <summary>
    ''' RefundRequired, RefundReason, ManuallyProcessed, RefundAttempts and ProfileID are the
    ''' columns UpdateCC_TransactionRefundData rewrites, so these fields can be changed and saved
    ''' without touching the rest of the row.
    ''' </summary>
    Private mint_RefundRequired As Integer
    Private mstr_RefundReason As String
    Private mstr_PaymentTransactionID As String
    Private mstr_PurchaseDescr As String
    Private mint_EventSignUpID As Integer
    Private mint_WebInputResponseID As Integer
    ''' <summary>
    ''' Written by the insert, the refund-data update and the manual-processing update, but not by
    ''' UpdateCC_Transaction.
    ''' </summary>
    Private mint_ManuallyProcessed As Integer
    Private mint_RefundAttempts As Integer
    Private mint_ProfileID As Integer
    ''' <summary>
    ''' Written only by the insert; no update method in this class sets the Void column.
    ''' </summary>
    Private mint_Void As Integer

    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
        End Set
    End Property
    Public Property TranDate() As String
        Get
            Return mstr_TranDate
        End Get
        Set(ByVal value As String)
            ' Doubles each apostrophe and wraps the value in single quotes, as every string setter
            ' here does, so the getter returns a SQL literal such as 'Visa' rather than the raw
            ' text; setting a getter's result back would quote it again.
            mstr_TranDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property CardType() As String
        Get
            Return mstr_CardType
        End Get
        Set(ByVal value As String)
            mstr_CardType = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProcessMethod() As String
        Get
            Return mstr_ProcessMethod
        End Get
        Set(ByVal value As String)
            mstr_ProcessMethod = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
        End Set
    End Property
    Public Property Succeeded() As Integer
        Get
            Return mint_Succeeded
        End Get
        Set(ByVal value As Integer)
            mint_Succeeded = value
        End Set
    End Property
    Public Property Result() As String
        Get
            Return mstr_Result
        End Get
        Set(ByVal value As String)
            mstr_Result = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property CardNumLast4Digits() As String
        Get
            Return mstr_CardNumLast4Digits
        End Get
        Set(ByVal value As String)
            mstr_CardNumLast4Digits = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property IPAddress() As String
        Get
            Return mstr_IPAddress
        End Get
        Set(ByVal value As String)
            mstr_IPAddress = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProcessedBy() As String
        Get
            Return mstr_ProcessedBy
        End Get
        Set(ByVal value As String)
            mstr_ProcessedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property CCGatewayID() As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(ByVal value As Integer)
            mint_CCGatewayID = value
        End Set
    End Property
    Public Property TransactionID() As String
        Get
            Return mstr_TransactionID
        End Get
        Set(ByVal value As String)
            mstr_TransactionID = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property AuthorizationCode() As String
        Get
            Return mstr_AuthorizationCode
        End Get
        Set(ByVal value As String)
            mstr_AuthorizationCode = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property RefundRequired() As Integer
        Get
            Return mint_RefundRequired
        End Get
        Set(ByVal value As Integer)
            mint_RefundRequired = value
        End Set
    End Property
    Public Property RefundReason() As String
        Get
            Return mstr_RefundReason
        End Get
        Set(ByVal value As String)
            mstr_RefundReason = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property PaymentTransactionID() As String
        Get
            Return mstr_PaymentTransactionID
        End Get
        Set(ByVal value As String)
            mstr_PaymentTransactionID = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property PurchaseDescr() As String
        Get
            Return mstr_PurchaseDescr
        End Get
        Set(ByVal value As String)
            mstr_PurchaseDescr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal value As Integer)
            mint_EventSignUpID = value
        End Set
    End Property
    Public Property WebInputResponseID() As Integer
        Get
            Return mint_WebInputResponseID
        End Get
        Set(ByVal value As Integer)
            mint_WebInputResponseID = value
        End Set
    End Property
    Public Property ManuallyProcessed() As Integer
        Get
            Return mint_ManuallyProcessed
        End Get
        Set(ByVal value As Integer)
            mint_ManuallyProcessed = value
        End Set
    End Property
    Public Property RefundAttempts() As Integer
        Get
            Return mint_RefundAttempts
        End Get
        Set(ByVal value As Integer)
            mint_RefundAttempts = value
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property
    Public Property Void() As Integer
        Get
            Return mint_Void
        End Get
        Set(ByVal value As Integer)
            mint_Void = value
        End Set
    End Property
    ''' <summary>
    ''' Each string field starts as '', the empty-string literal, and each number starts at 0, so an
    ''' object with only CCGatewayID set still produces a complete INSERT.
    ''' </summary>
    Public Sub New()
        mint_ID = 0
        mstr_TranDate = "''"
        mstr_CardType = "''"
        mstr_ProcessMethod = "''"
        mdbl_Amount = 0
        mint_Succeeded = 0
        mstr_Result = "''"
        mstr_CardNumLast4Digits = "''"
        mstr_IPAddress = "''"
        mstr_ProcessedBy = "''"
        mint_CCGatewayID = 0
        mstr_TransactionID = "''"
        mstr_AuthorizationCode = "''"
        mint_RefundRequired = 0
        mstr_RefundReason = "''"
        mstr_PaymentTransactionID = "''"
        mstr_PurchaseDescr = "''"
        mint_EventSignUpID = 0
        mint_WebInputResponseID = 0
        mint_ManuallyProcessed = 0
        mint_RefundAttempts = 0
        mint_ProfileID = 0
        mint_Void = 0

        ' Sets the culture of the calling thread and leaves it set after the constructor returns;
        ' the Amount text in the SQL depends on this.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

    End Sub
    ''' <summary>
    ''' Inserts a new row from all 22 fields and keeps the helper's return value in ID for later
    ''' updates or deletes on this object.
    ''' </summary>
    Public Sub InsertCC_Transaction(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' The check runs before any SQL is built or any helper is created, so with CCGatewayID
            ' still 0 from the constructor the method throws and nothing is written.
            If (CCGatewayID = 0) Then
                Throw New System.Exception("A CCGatewayID must be set.")
            End If


            Dim objData As New IG_Data("")
            Dim strSQL As String

            ' The column list and the VALUES list must stay in the same order; the last four
            ' integers are joined with & and converted implicitly, which gives the same digits as
            ' ToString.
            strSQL = "Insert Into CC_Transaction(TranDate, CardType, ProcessMethod, Amount, Succeeded, Result, CardNumLast4Digits, " & _
                                                 "IPAddress, ProcessedBy, CCGatewayID, TransactionID, AuthorizationCode, " & _
                                                 "RefundRequired, RefundReason, PaymentTransactionID, PurchaseDescr, EventSignUpID, WebInputResponseID" & _
                                                 ", ManuallyProcessed, RefundAttempts, ProfileID, Void)" & _
                     "VALUES(" & mstr_TranDate & ", " & mstr_CardType & ", " & mstr_ProcessMethod & ", " & _
                     mdbl_Amount.ToString & ", " & mint_Succeeded.ToString & ", " & mstr_Result & ", " & _
                     mstr_CardNumLast4Digits & ", " & mstr_IPAddress & ", " & mstr_ProcessedBy & ", " & _
                     mint_CCGatewayID.ToString & ", " & mstr_TransactionID & ", " & mstr_AuthorizationCode & ", " & _
                     mint_RefundRequired.ToString & ", " & mstr_RefundReason & ", " & _
                     mstr_PaymentTransactionID & ", " & mstr_PurchaseDescr & ", " & mint_EventSignUpID.ToString & ", " & _
                     mint_WebInputResponseID.ToString & ", " & mint_ManuallyProcessed & ", " & mint_RefundAttempts & ", " & mint_ProfileID & ", " & mint_Void & ")"

            ' Without a connection, both Nothing values are passed and a supplied
            ' TransactionObject is not handed on.
            If (TransactionConnection Is Nothing) Then
                mint_ID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            Else
                mint_ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            End If

            ' Disposed in both branches, unlike the update and delete methods, which dispose only
            ' when no caller connection was given.
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites 18 columns of the row matched by ID; ManuallyProcessed, RefundAttempts, ProfileID
    ''' and Void are not part of this statement, so changes to those fields need one of the narrower
    ''' methods.
    ''' </summary>
    Public Sub UpdateCC_Transaction(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            ' Every field in the list is written, so a property the caller never set overwrites
            ' the stored value with '' or 0.
            strSQL = "Update CC_Transaction " & _
                "Set TranDate = " & mstr_TranDate & " , " & _
                    "CardType = " & mstr_CardType & " , " & _
                    "ProcessMethod = " & mstr_ProcessMethod & " , " & _
                    "Amount = " & mdbl_Amount.ToString & " , " & _
                    "Succeeded = " & mint_Succeeded.ToString & " , " & _
                    "Result = " & mstr_Result & " , " & _
                    "CardNumLast4Digits = " & mstr_CardNumLast4Digits & " , " & _
                    "IPAddress = " & mstr_IPAddress & " , " & _
                    "ProcessedBy = " & mstr_ProcessedBy & " , " & _
                    "CCGatewayID = " & mint_CCGatewayID.ToString & " , " & _
                    "TransactionID = " & mstr_TransactionID & " , " & _
                    "AuthorizationCode = " & mstr_AuthorizationCode & " , " & _
                    "RefundRequired = " & mint_RefundRequired.ToString & " , " & _
                    "RefundReason = " & mstr_RefundReason & " , " & _
                    "PaymentTransactionID = " & mstr_PaymentTransactionID & " , " & _
                    "PurchaseDescr = " & mstr_PurchaseDescr & " , " & _
                    "EventSignUpID = " & mint_EventSignUpID.ToString & " , " & _
                    "WebInputResponseID = " & mint_WebInputResponseID.ToString & " " & _
                "Where ID = " & mint_ID.ToString

            ' Connection and transaction are handed through unchanged, so passing Nothing for both
            ' runs the update on its own.
            objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)

            ' The helper is disposed only when no caller connection was given.
            If (TransactionConnection Is Nothing) Then
                objData.Dispose()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Saves only the refund-related fields of the row matched by ID, leaving payment details such
    ''' as Amount and CardType as stored.
    ''' </summary>
    Public Sub UpdateCC_TransactionRefundData(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            ' ManuallyProcessed, RefundAttempts and ProfileID are joined with & and converted
            ' implicitly; for example RefundAttempts = 2 produces RefundAttempts = 2 in the SQL.
            strSQL = "Update CC_Transaction " & _
                "Set RefundRequired = " & mint_RefundRequired.ToString & " , " & _
                    "RefundReason = " & mstr_RefundReason & " , " & _
                    "ManuallyProcessed = " & mint_ManuallyProcessed & " , " & _
                    "RefundAttempts = " & mint_RefundAttempts & " , " & _
                    "ProfileID =  " & mint_ProfileID & " " & _
                "Where ID = " & mint_ID.ToString

            objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)

            If (TransactionConnection Is Nothing) Then
                objData.Dispose()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Takes no connection or transaction, so it always runs as a separate write. It writes the
    ''' current ManuallyProcessed field, so the caller sets that property first, for example to 1.
    ''' </summary>
    Public Sub UpdateCC_TransactionMarkAsManuallyProcessed()
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            strSQL = "Update CC_Transaction " & _
                "Set ManuallyProcessed = " & mint_ManuallyProcessed.ToString & " " & _
                "Where ID = " & mint_ID.ToString

            ' Nothing is passed for both connection and transaction, so this update is outside any
            ' transaction a caller may hold.
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row matched by ID; if ID is still 0 from construction, the statement targets ID
    ''' = 0.
    ''' </summary>
    Public Sub DeleteCC_Transaction(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            strSQL = "Delete From CC_Transaction Where ID = " & mint_ID.ToString

            objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)

            ' The helper is disposed only when no caller connection was given.
            If (TransactionConnection Is Nothing) Then
                objData.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
