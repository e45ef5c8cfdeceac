' Holds one row of the Transactions table and writes it to the database as SQL text built from its
' fields. Every string property stores its value already wrapped in single quotes with embedded
' quotes doubled, so the fields can be concatenated straight into INSERT and UPDATE statements.
' Insert and Update first check the apply date through IsValidApplyDate, which loads the lock-out
' settings once per instance and caches them in the lock-out fields. Insert runs on the caller's
' connection and transaction and stores the returned value as TransactionID, which Update and
' Delete then use in their WHERE clause.
Imports System.Data.SqlClient


Public Class IG_Transactions
#Region "Member Variables"
#Region "PK"
    ''' <summary>
    ''' Stays 0 until InsertTransactions assigns it or a caller sets it, and Update and Delete
    ''' target whatever row has this ID.
    ''' </summary>
    Private mint_TransactionID As Integer = 0
#End Region 'PK
    ''' <summary>
    ''' The string fields start as the two-character SQL literal '', so an unset field is written as
    ''' an empty string. ApplyDate is the exception in practice, because Insert and Update parse it
    ''' as a date and fail if it was never set.
    ''' </summary>
    Private mstr_ApplyDate As String = "''"
    Private mstr_EntryDate As String = "''"
    Private mstr_DatePosted As String = "''"
    Private mstr_Account As String = "''"
    Private mstr_Descr As String = "''"
    Private mstr_ChangedBy As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mint_LineItemID As Integer = 0
    Private mint_PaymentID As Integer = 0
    Private mint_PaymentHeaderID As Integer = 0
    Private mint_AdjustmentID As Integer = 0
    Private mint_UnappliedPaymentID As Integer = 0
    Private mstr_OriginalTranCode As String = "''"
    Private mstr_BatchPosting As String = "''"
    Private mdbl_DebitAmount As Double = 0.0
    Private mdbl_CreditAmount As Double = 0.0
    Private mint_AccountingPackageID As Integer = 0
    Private mint_DefRevRecog As Integer = 0
#Region "Lock Out Dates"
    ''' <summary>
    ''' Cache for the lock-out settings, filled on the first IsValidApplyDate call; the Set flag
    ''' stays False until both settings have been read.
    ''' </summary>
    Private mbol_LockOutDates As Boolean = False
    Private mdte_LockOutDate As Date = #1/1/1900#
    Private mbol_LockOutDateVarsSet As Boolean = False
#End Region 'Lock Out Dates
#End Region 'Member Variables

#Region "Properties"
#Region "PK"
    Public Property TransactionID() As Integer
        Get
            Return mint_TransactionID
        End Get
        Set(ByVal Value As Integer)
            mint_TransactionID = Value
        End Set
    End Property
#End Region 'PK
    Public Property ApplyDate() As String
        Get
            Return mstr_ApplyDate
        End Get
        Set(ByVal Value As String)
            ' The getter returns the quoted form, not the original text; for example setting
            ' O'Brien stores 'O''Brien', quotes included.
            mstr_ApplyDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property EntryDate() As String
        Get
            Return mstr_EntryDate
        End Get
        Set(ByVal Value As String)
            mstr_EntryDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DatePosted() As String
        Get
            Return mstr_DatePosted
        End Get
        Set(ByVal Value As String)
            mstr_DatePosted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Account() As String
        Get
            Return mstr_Account
        End Get
        Set(ByVal Value As String)
            mstr_Account = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            ' Truncation happens before quotes are doubled, so a 254-character value containing
            ' quotes yields a longer stored literal.
            mstr_Descr = "'" & Replace(Left(Value, 254), "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property LineItemID() As Integer
        Get
            Return mint_LineItemID
        End Get
        Set(ByVal Value As Integer)
            mint_LineItemID = Value
        End Set
    End Property
    Public Property PaymentID() As Integer
        Get
            Return mint_PaymentID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentID = Value
        End Set
    End Property
    Public Property PaymentHeaderID() As Integer
        Get
            Return mint_PaymentHeaderID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentHeaderID = Value
        End Set
    End Property
    Public Property AdjustmentID() As Integer
        Get
            Return mint_AdjustmentID
        End Get
        Set(ByVal Value As Integer)
            mint_AdjustmentID = Value
        End Set
    End Property
    Public Property UnappliedPaymentID() As Integer
        Get
            Return mint_UnappliedPaymentID
        End Get
        Set(ByVal Value As Integer)
            mint_UnappliedPaymentID = Value
        End Set
    End Property
    Public Property OriginalTranCode() As String
        Get
            Return mstr_OriginalTranCode
        End Get
        Set(ByVal Value As String)
            mstr_OriginalTranCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BatchPosting() As String
        Get
            Return mstr_BatchPosting
        End Get
        Set(ByVal Value As String)
            mstr_BatchPosting = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Amounts are written with Double.ToString under the thread culture, which the constructor
    ''' forces to en-US so 12.5 becomes "12.5" with a period.
    ''' </summary>
    Public Property DebitAmount() As Double
        Get
            Return mdbl_DebitAmount
        End Get
        Set(ByVal Value As Double)
            mdbl_DebitAmount = Value
        End Set
    End Property
    Public Property CreditAmount() As Double
        Get
            Return mdbl_CreditAmount
        End Get
        Set(ByVal Value As Double)
            mdbl_CreditAmount = Value
        End Set
    End Property
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property
    Public Property DefRevRecog() As Integer
        Get
            Return mint_DefRevRecog
        End Get
        Set(ByVal Value As Integer)
            mint_DefRevRecog = Value
        End Set
    End Property
#End Region 'Properties

#Region "Constructors"
    ''' <summary>
    ''' Changing CurrentCulture affects all later code on the calling thread, not just this object,
    ''' and also governs how ApplyDate text is parsed below.
    ''' </summary>
    Public Sub New()
        'Set the current culture to use "US" numbers and date formatting
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub
#End Region 'Constructors

#Region "Methods"

#Region "Insert, Update, Delete Methods"

    Public Sub InsertTransactions(ByVal TransactionObject As SqlTransaction, ByVal TransactionConnection As SqlConnection)
        Dim lobj_Data As IG_Data
        Dim ldte_ApplyDate As Date

        Try
            ' Strips the quotes added by the setter to recover the raw text, then parses it under
            ' the current culture; text that is empty or not a date throws here before any SQL is
            ' run.
            ldte_ApplyDate = CType(mstr_ApplyDate.Replace("'", ""), Date)
            If (IsValidApplyDate(ldte_ApplyDate) = False) Then
                ' Quotes are stripped from the transaction code so the message shows the plain
                ' value.
                Throw New Exception("The specified apply date (" & ldte_ApplyDate.ToShortDateString() & ") for the transaction code " & mstr_OriginalTranCode.Replace("'", "") & " is not a valid apply date.  Transactions are not allowed prior to and including " & mdte_LockOutDate.ToShortDateString() & ".")
            End If

            lobj_Data = New IG_Data("")

            ' Column list and VALUES list must stay in the same order; the BatchPosting property
            ' maps to the Batch_Posting column.
            mint_TransactionID = lobj_Data.ExecuteInsertCommand("Insert Into Transactions(ApplyDate, EntryDate, DatePosted, Account, Descr, ChangedBy, DateCreated, DateChanged, LineItemID, PaymentID, PaymentHeaderID, AdjustmentID, UnappliedPaymentID, OriginalTranCode, Batch_Posting, DebitAmount, CreditAmount, AccountingPackageID, DefRevRecog)" & _
                                                                "VALUES(" & mstr_ApplyDate & ", " & mstr_EntryDate & ", " & mstr_DatePosted & ", " & mstr_Account & ", " & mstr_Descr & ", " & mstr_ChangedBy & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mint_LineItemID.ToString() & ", " & mint_PaymentID.ToString() & ", " & mint_PaymentHeaderID.ToString() & ", " & mint_AdjustmentID.ToString() & ", " & mint_UnappliedPaymentID.ToString() & ", " & mstr_OriginalTranCode & ", " & mstr_BatchPosting & ", " & mdbl_DebitAmount.ToString() & ", " & mdbl_CreditAmount.ToString() & ", " & mint_AccountingPackageID.ToString() & ", " & mint_DefRevRecog.ToString() & ")", TransactionConnection, TransactionObject)


            lobj_Data.Dispose()


        Catch ex As Exception
            ' Any failure, including the lock-out rejection, is passed on to the caller unchanged.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the insert-time lock-out check on the current ApplyDate, then rewrites every column
    ''' except TransactionID and DateCreated, so the creation value is kept. It passes Nothing for
    ''' connection and transaction, so it does not join a caller's transaction.
    ''' </summary>
    Public Sub UpdateTransactions()
        Dim lobj_Data As IG_Data
        Dim ldte_ApplyDate As Date

        Try
            ldte_ApplyDate = CType(mstr_ApplyDate.Replace("'", ""), Date)
            If (IsValidApplyDate(ldte_ApplyDate) = False) Then
                Throw New Exception("The specified apply date (" & ldte_ApplyDate.ToShortDateString() & ") for the transaction code " & mstr_OriginalTranCode.Replace("'", "") & " is not a valid apply date.  Transactions are not allowed prior to and including " & mdte_LockOutDate.ToShortDateString() & ".")
            End If

            lobj_Data = New IG_Data("")

            lobj_Data.ExecuteUpdateCommand("Update Transactions Set ApplyDate = " & mstr_ApplyDate & " , EntryDate = " & mstr_EntryDate & ", DatePosted = " & mstr_DatePosted & " , Account = " & mstr_Account & " , Descr = " & mstr_Descr & " , ChangedBy = " & mstr_ChangedBy & " , DateChanged = " & mstr_DateChanged & " , LineItemID = " & mint_LineItemID.ToString() & " , PaymentID = " & mint_PaymentID.ToString() & " , PaymentHeaderID = " & mint_PaymentHeaderID.ToString() & " , AdjustmentID = " & mint_AdjustmentID.ToString() & " , UnappliedPaymentID = " & mint_UnappliedPaymentID.ToString() & _
            ", OriginalTranCode = " & mstr_OriginalTranCode & ", Batch_Posting = " & mstr_BatchPosting & ", DebitAmount = " & mdbl_DebitAmount.ToString() & ", CreditAmount = " & mdbl_CreditAmount.ToString() & ", AccountingPackageID = " & mint_AccountingPackageID.ToString() & ", DefRevRecog = " & mint_DefRevRecog.ToString() & " Where TransactionID = " & mint_TransactionID.ToString(), Nothing, Nothing)

            lobj_Data.Dispose()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes the row by TransactionID alone, with no lock-out check; with the default ID of 0 it
    ''' targets a row with ID 0.
    ''' </summary>
    Public Sub DeleteTransactions()
        Dim lobj_Data As IG_Data

        Try
            lobj_Data = New IG_Data("")

            lobj_Data.ExecuteDeleteCommand("Delete From Transactions Where TransactionID = " & mint_TransactionID.ToString(), Nothing, Nothing)

            lobj_Data.Dispose()


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region 'Insert, Update, Delete Methods

#Region "Methods To Verify Appy Dates"

    ''' <summary>
    ''' A value set here before the first IsValidApplyDate call is replaced when the settings are
    ''' loaded, because the load is keyed on the Set flag, not on this value.
    ''' </summary>
    Public Property LockOutDate() As Date
        Get
            Return mdte_LockOutDate
        End Get
        Set(ByVal Value As Date)
            mdte_LockOutDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when lock-out is enabled and the proposed date falls on or before the
    ''' lock-out date; with lock-out disabled every date passes.
    ''' </summary>
    Public Function IsValidApplyDate(ByVal ProposedApplyDate As Date) As Boolean
        Dim lobj_Settings As IG_Settings
        Dim lbol_IsValidDate As Boolean = True

        Try

            If (mbol_LockOutDateVarsSet = False) Then
                lobj_Settings = New IG_Settings

                ' Both conversions throw if a setting cannot be read as the expected type; the
                ' flag is set only after both succeed, so a failed load is retried on the next
                ' call.
                mbol_LockOutDates = CType(lobj_Settings.GetSettingsValue("Revenue_LockOutTransactionDates"), Boolean)
                mdte_LockOutDate = CType(lobj_Settings.GetSettingsValue("Revenue_TransactionLockOutDate"), Date)
                mbol_LockOutDateVarsSet = True
            End If

            If (mbol_LockOutDates = True) Then
                ' The round trip through ToShortDateString drops the time of day, so only calendar
                ' days are compared: a date on the lock-out day itself, even late in that day, is
                ' rejected, and the following day passes.
                If (CType(ProposedApplyDate.ToShortDateString(), Date) <= CType(mdte_LockOutDate.ToShortDateString(), Date)) Then
                    'The proposed apply date is not within the acceptable range.
                    lbol_IsValidDate = False
                End If
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return lbol_IsValidDate
    End Function

#End Region 'Methods To Verify Appy Dates

#End Region 'Methods
End Class
