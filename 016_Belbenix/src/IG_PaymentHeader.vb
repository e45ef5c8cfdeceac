' Holds the values of one PaymentHeader row and builds inline SQL to insert, delete, post and
' update payment headers and their linked invoice payment, card payment, audit and invoice rows.
' Every string setter stores its value as a finished SQL literal: wrapped in single quotes, with
' embedded quotes doubled. The methods therefore concatenate fields straight into statements, and
' callers must not quote them again. Most methods run SqlCommand1 on a connection and transaction
' the caller passes in, so the caller commits or rolls back. PostPaymentHeader (when given no
' transaction) and PaymentHeaderIsPosted open SqlConnection1 themselves. DeletePaymentHeader and
' PostPaymentHeader need PaymentHeaderID to be set first, either by the caller or by
' InsertPaymentHeader.
Option Explicit On

Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_PaymentHeader
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' SqlCommand1 is re-pointed at the caller's connection and transaction by most methods, so
    ''' after such a call it no longer runs on SqlConnection1 until something sets it back.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Only DeletePaymentHeader uses the second connection and command pair, to read invoice
    ''' payments while SqlCommand1's connection keeps running other commands.
    ''' </summary>
    Friend WithEvents SqlConnection2 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' 0 means no row has been saved yet. InsertPaymentHeader fills it from the new identity, and
    ''' delete and post reject any value below 1.
    ''' </summary>
    Private mint_PaymentHeaderID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' String fields start as the literal '' so that an unset field inserts an empty string rather
    ''' than breaking the SQL. InsertPaymentHeader relies on this default to tell whether a card
    ''' number was given.
    ''' </summary>
    Private mstr_PaymentDate As String = "''"
    Private mint_PaymentTypeID As Integer = 0
    Private mstr_Notes As String = "''"
    Private mstr_Refno As String = "''"
    Private mdec_Amount As Decimal = 0
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_CheckNum As String = "''"
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Integer flag written as is by PostPaymentHeader, and checked against 1 by the delete guard.
    ''' </summary>
    Private mint_Posted As Integer = 0
    ''' <summary>
    ''' Defaults to today's date as a quoted literal. Field initializers run before
    ''' InitializeComponent sets the thread culture to en-US, so this date is formatted with
    ''' whatever culture the thread had when the instance was built.
    ''' </summary>
    Private mstr_DatePosted As String = "'" & Date.Now.ToShortDateString & "'"
    Private mstr_CreditCardNum As String = "''"
    Private mstr_ValidThrough As String = "''"
    Private mstr_NameOnCard As String = "''"
    Private mstr_BillingAddress1 As String = "''"
    Private mstr_BillingAddress2 As String = "''"
    Private mstr_BillingCity As String = "''"
    Private mstr_BillingState As String = "''"
    Private mstr_BillingZip As String = "''"
    Private mstr_BillingZipExt As String = "''"
    Private mstr_PIN As String = "''"
    Private mstr_PhoneNum As String = "''"
    Private mstr_PaymentSource As String = "''"
    Private mstr_BatchCreation As String = "''"
    Private mstr_BatchPosting As String = "''"
    Private mstr_ApplyDate As String = "''"
    Private mstr_TypeOfCard As String = "''"
    Private mstr_PostedBy As String = "''"

    ''' <summary>
    ''' Adding the instance to the container lets the container dispose it along with its other
    ''' components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is disposed here. The SqlCommand and SqlConnection fields
        ' are not added to it.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim dt_Components As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlConnection2
        '
        Me.SqlConnection2.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        '
        'SqlCommand2
        '
        Me.SqlCommand2.Connection = Me.SqlConnection2

    End Sub

#Region "Properties"
    ''' <summary>
    ''' The getter returns the stored literal, not the raw value. Setting O'Neil makes the getter
    ''' return 'O''Neil', so passing a getter result back into a setter quotes it a second time.
    ''' </summary>
    Public Property PostedBy() As String
        Get
            PostedBy = mstr_PostedBy
        End Get
        Set(ByVal Value As String)
            mstr_PostedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Plain integer with no quoting. It is the key used in every WHERE clause of this class.
    ''' </summary>
    Public Property PaymentHeaderID() As Integer
        Get
            PaymentHeaderID = mint_PaymentHeaderID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentHeaderID = Value
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            ProfileID = mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    ''' <summary>
    ''' Written into SQL with Decimal.ToString. Under the en-US culture set in InitializeComponent,
    ''' 12.5 becomes 12.5 with a dot separator.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Amount = mdec_Amount
        End Get
        Set(ByVal Value As Decimal)
            mdec_Amount = Value
        End Set
    End Property
    Public Property CheckNum() As String
        Get
            CheckNum = mstr_CheckNum
        End Get
        Set(ByVal Value As String)
            mstr_CheckNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PaymentTypeID() As Integer
        Get
            PaymentTypeID = mint_PaymentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentTypeID = Value
        End Set
    End Property
    Public Property PaymentDate() As String
        Get
            PaymentDate = mstr_PaymentDate
        End Get
        Set(ByVal Value As String)
            mstr_PaymentDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Notes() As String
        Get
            Notes = mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Refno() As String
        Get
            Refno = mstr_Refno
        End Get
        Set(ByVal Value As String)
            mstr_Refno = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            DateCreated = mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            DateChanged = mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            ChangedBy = mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' PostPaymentHeader copies this into both the header and its invoice payments. A caller that
    ''' leaves it at 0 posts nothing and writes Posted = 0.
    ''' </summary>
    Public Property Posted() As Integer
        Get
            Posted = mint_Posted
        End Get
        Set(ByVal Value As Integer)
            mint_Posted = Value
        End Set
    End Property
    Public Property DatePosted() As String
        Get
            DatePosted = mstr_DatePosted
        End Get
        Set(ByVal Value As String)
            mstr_DatePosted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other string setters, this one trims first. A value of only spaces is therefore
    ''' stored as '', which InsertPaymentHeader treats as no card.
    ''' </summary>
    Public Property CreditCardNumber() As String
        Get
            CreditCardNumber = mstr_CreditCardNum
        End Get
        Set(ByVal Value As String)
            mstr_CreditCardNum = "'" & Replace(Value.Trim, "'", "''") & "'"
        End Set
    End Property
    Public Property ValidThrough() As String
        Get
            ValidThrough = mstr_ValidThrough
        End Get
        Set(ByVal Value As String)
            mstr_ValidThrough = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property NameOnCard() As String
        Get
            NameOnCard = mstr_NameOnCard
        End Get
        Set(ByVal Value As String)
            mstr_NameOnCard = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingAddress1() As String
        Get
            BillingAddress1 = mstr_BillingAddress1
        End Get
        Set(ByVal Value As String)
            mstr_BillingAddress1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingAddress2() As String
        Get
            BillingAddress2 = mstr_BillingAddress2
        End Get
        Set(ByVal Value As String)
            mstr_BillingAddress2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingCity() As String
        Get
            BillingCity = mstr_BillingCity
        End Get
        Set(ByVal Value As String)
            mstr_BillingCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingState() As String
        Get
            BillingState = mstr_BillingState
        End Get
        Set(ByVal Value As String)
            mstr_BillingState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingZip() As String
        Get
            BillingZip = mstr_BillingZip
        End Get
        Set(ByVal Value As String)
            mstr_BillingZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BillingZipExt() As String
        Get
            BillingZipExt = mstr_BillingZipExt
        End Get
        Set(ByVal Value As String)
            mstr_BillingZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PIN() As String
        Get
            PIN = mstr_PIN
        End Get
        Set(ByVal Value As String)
            mstr_PIN = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property PhoneNum() As String
        Get
            PhoneNum = mstr_PhoneNum
        End Get
        Set(ByVal Value As String)
            mstr_PhoneNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PaymentSource() As String
        Get
            PaymentSource = mstr_PaymentSource
        End Get
        Set(ByVal Value As String)
            mstr_PaymentSource = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BatchCreation() As String
        Get
            BatchCreation = mstr_BatchCreation
        End Get
        Set(ByVal Value As String)
            mstr_BatchCreation = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property BatchPosting() As String
        Get
            BatchPosting = mstr_BatchPosting
        End Get
        Set(ByVal Value As String)
            mstr_BatchPosting = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ApplyDate() As String
        Get
            ApplyDate = mstr_ApplyDate
        End Get
        Set(ByVal Value As String)
            mstr_ApplyDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property TypeOfCard() As String
        Get
            TypeOfCard = mstr_TypeOfCard
        End Get
        Set(ByVal Value As String)
            mstr_TypeOfCard = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Inserts the header from the current field values, records the new ID, adds a card payment
    ''' row when a card number is set, and then optionally audits. Every step uses the caller's
    ''' connection and transaction, so all rows commit or roll back together. Any failure except the
    ''' audit is rethrown to the caller.
    ''' </summary>
    Public Function InsertPaymentHeader(ByVal TransactionConnection As SqlClient.SqlConnection, _
          ByVal TransactionObject As SqlClient.SqlTransaction) As String
        '****************************************************
        ' Purpose: Creates a new Payment Header record
        ' Inputs: TransactionConnection and TransactionObject, required if called within another function that has already opened a transaction
        '****************************************************   

        Try

            ' ProfileID defaults to 0, so an instance whose ProfileID was never set is rejected
            ' here before any SQL runs.
            If mint_ProfileID < 1 Then Throw New Exception("Please have a valid ProfileID to insert")

            Dim str_SQL As String

            ' The 28 columns and 28 values must stay in the same order. String fields are already
            ' quoted literals, while integers and the amount are added with ToString. For example,
            ' ProfileID 7 and Amount 25.5 produce VALUES(7, ... , 25.5, ...).
            str_SQL = " INSERT INTO PaymentHeader(ProfileID, PaymentDate, ApplyDate, PaymentTypeID, Amount, Refno, CheckNum, Notes, DateCreated, DateChanged, ChangedBy, Posted, DatePosted, Batch_Creation, Batch_Posting, PaymentSource, CC_CreditCardNum, CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_PIN, CC_PhoneNum, CC_TypeOfCard)" & _
                     "VALUES(" & mint_ProfileID.ToString & ", " & mstr_PaymentDate & ", " & mstr_ApplyDate & ", " & mint_PaymentTypeID.ToString & ", " & mdec_Amount.ToString & ", " & mstr_Refno & ", " & _
                                mstr_CheckNum & ", " & mstr_Notes & ", " & _
                                mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ", " & _
                                mint_Posted.ToString & ", " & mstr_DatePosted & ", " & mstr_BatchCreation & ", " & mstr_BatchPosting & ", " & _
                                mstr_PaymentSource & ", " & mstr_CreditCardNum & ", " & _
                                mstr_ValidThrough & ", " & mstr_NameOnCard & ", " & mstr_BillingAddress1 & ", " & mstr_BillingAddress2 & ", " & _
                                mstr_BillingCity & ", " & mstr_BillingState & ", " & mstr_BillingZip & ", " & mstr_BillingZipExt & ", " & mstr_PIN & ", " & _
                                mstr_PhoneNum & ", " & mstr_TypeOfCard & ")"

            ' The command needs both the transaction and its own connection. SqlClient refuses to
            ' run a command whose transaction belongs to a different connection than the
            ' command's.
            SqlCommand1.CommandText = str_SQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            'Get new ID
            SqlCommand1.CommandText = "Select @@IDENTITY"
            ' @@IDENTITY is read on the same connection right after the insert. The result is
            ' stored in the field so the card row and the audit entry below, and the caller
            ' afterwards, use the new header ID.
            mint_PaymentHeaderID = CInt(SqlCommand1.ExecuteScalar)


            'Insert card payment or update 
            If mstr_CreditCardNum.Trim <> "''" Then
                ' The quoted card number equals '' only when no number, or only spaces, was set.
                ' Any other value creates a card payment row tied to the new header.
                Dim obj_CCPayment As New IG_CCPayment

                ' Removing every quote unwraps the stored literals, but it also drops apostrophes
                ' inside values. A stored 'O''Neil' becomes ONeil on the card payment.
                obj_CCPayment.Address1 = Replace(mstr_BillingAddress1, "'", "")
                obj_CCPayment.Address2 = Replace(mstr_BillingAddress2, "'", "")
                obj_CCPayment.Amount = mdec_Amount
                obj_CCPayment.BillingZip = Replace(mstr_BillingZip, "'", "")
                obj_CCPayment.CardNum = Replace(mstr_CreditCardNum, "'", "")
                obj_CCPayment.CardType = Replace(mstr_TypeOfCard, "'", "")
                obj_CCPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                obj_CCPayment.City = Replace(mstr_BillingCity, "'", "")
                obj_CCPayment.Country = ""
                ' Both timestamps use the en-US text form because InitializeComponent set the
                ' thread culture.
                obj_CCPayment.DateChanged = Date.Now.ToString
                obj_CCPayment.DateCreated = Date.Now.ToString
                obj_CCPayment.NameOnCard = Replace(mstr_NameOnCard, "'", "")
                obj_CCPayment.Notes = ""
                obj_CCPayment.PaymentDate = Replace(mstr_PaymentDate, "'", "")
                obj_CCPayment.PaymentHeaderID = mint_PaymentHeaderID
                obj_CCPayment.PhoneNum = Replace(mstr_PhoneNum, "'", "")
                obj_CCPayment.PIN = Replace(mstr_PIN, "'", "")
                ' The card row starts unprocessed. DeletePaymentHeader's final statement removes
                ' only CC_Payment rows with Processed = 0.
                obj_CCPayment.Processed = 0
                obj_CCPayment.ProfileID = mint_ProfileID
                obj_CCPayment.State = Replace(mstr_BillingState, "'", "")
                obj_CCPayment.ValidThrough = Replace(mstr_ValidThrough, "'", "")
                obj_CCPayment.ZipExt = Replace(mstr_BillingZipExt, "'", "")
                obj_CCPayment.TransactionResult = ""
                obj_CCPayment.Processed = 0

                ' The card row shares the header's transaction, so a rollback by the caller
                ' removes both.
                obj_CCPayment.InsertCCPayment(TransactionConnection, TransactionObject)

            End If


            'Add an audit trail entry
            'Starting in 22.04, if audit trails are on in the settings, audit all insertions

            Try
                ' Auditing runs in the caller's transaction inside its own Try. Any exception from
                ' it is discarded, and the method still returns success.
                Dim oAudit As New IG_Audit
                'manually call check
                If oAudit.AuditPayment = True Then
                    oAudit.CreateAuditRecordsForInsert("PaymentHeaderID", mint_PaymentHeaderID, "PaymentHeader", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
                End If


            Catch
                'continue, we want the inserts still in the DB
            End Try

            Return "Payment Header Saved"

        Catch ex As Exception
            ' Rethrows to the caller, which owns the transaction and decides whether to roll back.
            Throw ex

        Finally
            ' This method never opens SqlConnection1, so this only closes it if an earlier call
            ' left it open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs four guard queries, then audits, then deletes each invoice payment through
    ''' IG_InvoicePayment, and finally deletes the header and its unprocessed card rows in one
    ''' batch. The guards and deletes use the caller's transaction. If any guard throws, nothing has
    ''' been deleted yet.
    ''' </summary>
    Public Function DeletePaymentHeader(ByVal TransactionConnection As SqlClient.SqlConnection, _
        ByVal TransactionObject As SqlClient.SqlTransaction) As String
        '****************************************************
        ' Purpose: Permanently deletes a Payment Header record
        ' Inputs: TransactionConnection and TransactionObject, required if called within another function that has already opened a transaction
        '****************************************************        
        Try
            Dim str_SQLPayment, str_SQLCCPayment As String
            '1. Payment Header
            If mint_PaymentHeaderID < 1 Then Throw New Exception("Please have a valid Payment ID to delete")

            'Do NOT delete a payment header that has been posted
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            ' The row comes back only if the header is posted. With no row, ExecuteScalar returns
            ' Nothing, which converts to 0 for an Integer, so an unposted header passes the check.
            SqlCommand1.CommandText = "Select top 1 PaymentHeaderID From PaymentHeader Where Posted = 1 AND PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            Dim PaymentHeaderID As Integer = SqlCommand1.ExecuteScalar
            If PaymentHeaderID > 0 Then Throw New Exception("You cannot delete a Payment Header that has been posted.")

            'Test if we are deleting a payment that was created from an unapplied payment.
            SqlCommand1.CommandText = "Select top 1 InvoicePayments.PaymentID From  InvoicePayments Where InvoicePayments.AppliedFromUnappliedPaymentID <> 0 And InvoicePayments.PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            ' Any invoice payment in this header with a nonzero AppliedFromUnappliedPaymentID
            ' blocks the delete. No such row gives Nothing, which becomes 0.
            Dim AppliedFromUnappliedPaymentID As Integer = 0
            AppliedFromUnappliedPaymentID = SqlCommand1.ExecuteScalar
            If AppliedFromUnappliedPaymentID > 0 Then Throw New Exception("You cannot delete a payment that was created using an Unapplied Payment.  You must create Adjustment records for both the Unapplied Payment and the Invoice Payment to make any changes.")

            'Test if we are deleting a payment that has an associated adjustment
            SqlCommand1.CommandText = "Select top 1 InvoicePayments.PaymentID From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID where  InvoicePayments.PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            ' An adjustment joined to any invoice payment of this header blocks the delete.
            Dim PaymentID As Integer = 0
            PaymentID = SqlCommand1.ExecuteScalar
            If PaymentID > 0 Then Throw New Exception("You cannot delete a payment that has an associated adjustment record.")

            'Test if we are deleting a payment that has been processed
            SqlCommand1.CommandText = "Select top 1 CC_PaymentID From CC_Payment where  CC_Payment.PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            Dim CCPaymentID As Integer = 0
            CCPaymentID = SqlCommand1.ExecuteScalar
            ' The query matches any CC_Payment row for this header, whatever its Processed value.
            ' Any linked card row therefore stops the delete here.
            If CCPaymentID > 0 Then Throw New Exception("You cannot delete a payment that has an associated payment gateway transaction.")

            'Add an audit trail entry
            'Starting in 22.04, if audit trails are on in the settings, audit all deletions
            Dim oAudit As New IG_Audit
            'manually call check
            If oAudit.AuditPayment = True Then
                ' The audit runs before any row is removed, in the caller's transaction. Unlike in
                ' the insert it is not wrapped in its own Try, so an audit failure aborts the
                ' whole delete.
                oAudit.CreateAuditRecordsForDelete("PaymentHeaderID", mint_PaymentHeaderID, "PaymentHeader", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
            End If


            '1.1.  Invoice Payments within Header
            SqlCommand2.CommandText = "Select PaymentID, InvoiceNumber From InvoicePayments Where PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            ' The reader stays open on SqlConnection2 while DeleteInvoicePayment runs commands on
            ' the caller's connection. A single connection cannot run other commands while its
            ' reader is open unless multiple active result sets are enabled. This read happens
            ' outside the caller's transaction.
            SqlConnection2.Open()
            Dim dr_PaymentID As SqlDataReader = SqlCommand2.ExecuteReader
            While dr_PaymentID.Read = True
                ' Each invoice payment is deleted through its own object, using the caller's
                ' connection and transaction, with the ID and invoice number read from the row.
                Dim obj_InvoicePayment As New IG_InvoicePayment
                obj_InvoicePayment.PaymentID = dr_PaymentID.Item("PaymentID")
                obj_InvoicePayment.InvoiceNum = dr_PaymentID.Item("InvoiceNumber")
                obj_InvoicePayment.DeleteInvoicePayment(TransactionConnection, TransactionObject)
            End While
            ' The reader and SqlConnection2 are closed before the final batch. The Finally block
            ' also closes the connection if the loop throws.
            dr_PaymentID.Close()
            SqlConnection2.Close()

            ' The two DELETE strings are joined into one batch. The leading space on each keeps
            ' the statements apart. The header row is removed first, then any unprocessed card
            ' rows with the same header ID.
            str_SQLPayment = " Delete From PaymentHeader Where PaymentHeaderID = " & mint_PaymentHeaderID.ToString

            '2. CC Payments
            str_SQLCCPayment = " Delete From CC_Payment Where Processed = 0 AND PaymentHeaderID = " & mint_PaymentHeaderID.ToString

            SqlCommand1.CommandText = str_SQLPayment & str_SQLCCPayment
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            Return "Payment Deleted"

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            If SqlConnection2.State = ConnectionState.Open Then SqlConnection2.Close()
        End Try
    End Function

    ''' <summary>
    ''' Marks the header and all its invoice payments with the instance's posting values. Then, when
    ''' the cash-basis setting reads 0, it posts the cash-basis invoice line items paid by this
    ''' header. With no transaction passed, the method opens SqlConnection1 and relies on
    ''' SqlCommand1 still being bound to it, as InitializeComponent sets up.
    ''' </summary>
    Public Function PostPaymentHeader(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        'Mark the Record As posted and update the values for posting
        Try
            If mint_PaymentHeaderID < 1 Then Throw New Exception("Please have a valid Payment Header ID to Post")

            If TransactionConnection Is Nothing Then
                ' Closing first avoids the exception SqlConnection.Open throws on a connection
                ' that is already open.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlConnection1.Open()
            Else
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            End If

            'Update the Payment Header Record
            Dim str_SQLHeader, str_SQLPayment As String
            ' Posted, DatePosted, PostedBy and BatchPosting come straight from the fields, so the
            ' caller sets them before calling. Otherwise the defaults are written: Posted 0,
            ' today's date as of construction, and empty strings.
            str_SQLHeader = " Update PaymentHeader Set " & _
                    "Posted = " & mint_Posted.ToString & ", " & _
                    "DatePosted = " & mstr_DatePosted & ", " & _
                    "PostedBy = " & mstr_PostedBy & ", " & _
                    "Batch_Posting = " & mstr_BatchPosting & " " & _
                    "Where PaymentHeaderID = " & mint_PaymentHeaderID.ToString
            'Also Mark the Invoice Payments posted so these do not show as unposted
            str_SQLPayment = " Update InvoicePayments Set " & _
                    "Posted = " & mint_Posted.ToString & ", " & _
                    "DatePosted = " & mstr_DatePosted & ", " & _
                    "PostedBy = " & mstr_PostedBy & ", " & _
                    "Batch_Posting = " & mstr_BatchPosting & " " & _
                    "Where PaymentHeaderID = " & mint_PaymentHeaderID.ToString

            ' Both UPDATEs run as one batch. Without a caller transaction, each statement commits
            ' on its own.
            SqlCommand1.CommandText = str_SQLHeader & str_SQLPayment
            SqlCommand1.ExecuteNonQuery()

            '2011-5-22 Issue # 7929
            'This code is to handle the situations where the InvoicePayment and the Invoice
            'are both created and the payment posted on the same day, but then the invoice is
            'not posted until the next day. so the DoNotPostInvoiceWithPaymentOnCashBasis
            'setting is disallowing posting of the invoice.
            'This query will check for cash basis payments against which there is an invoice associated
            'that needed to be posted but was not able to be posted because of the posting restriction
            Dim datasettings As New IG_Settings
            ' The setting is read as text and converted with CInt. Invoice posting below happens
            ' only when the value is 0.
            If CInt(datasettings.GetSettingsValue("Revenue_DoNotPostInvoiceWithPaymentOnCashBasisTransactions")) = 0 Then

                Dim IGData As New IG_Data("")
                Dim dtInvoices As New DataTable
                ' Selects the line items of cash-basis revenue items that any invoice payment in
                ' this header pays. The transaction and connection are passed in that order. Both
                ' are Nothing on the no-transaction path. The table is filled before IGData is
                ' disposed, so the loop works on an in-memory copy.
                IGData.GetDataAdapter("Select InvoiceLineItem.LineItemID, InvoiceLineItem.InvoiceNum From InvoiceLineItem Inner Join RevenueItems on InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where RevenueItems.CashBasis = 1 AND InvoiceLineItem.LineItemID in (Select InvoicePayments.InvoiceLineItemID From InvoicePayments where InvoicePayments.PaymentHeaderID = " & mint_PaymentHeaderID.ToString & ")", TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(dtInvoices)
                IGData.Dispose()

                'Post these invoices
                For Each dr As DataRow In dtInvoices.Rows
                    ' Each matching line item is posted through IG_Invoice, using the header's
                    ' posting values with quotes removed. For example, a DatePosted of '5/1/2020'
                    ' is passed as 5/1/2020.
                    Dim objInvoice As New IG_Invoice
                    Dim LineItemID As Integer = dr.Item("LineItemID")
                    Dim InvoiceNum As Integer = dr.Item("InvoiceNum")
                    objInvoice.InvoiceNumber = InvoiceNum
                    objInvoice.Posted = 1
                    objInvoice.DatePosted = mstr_DatePosted.Replace("'", "")
                    objInvoice.PostedBy = mstr_PostedBy.Replace("'", "")
                    objInvoice.BatchPosting = mstr_BatchPosting.Replace("'", "")
                    objInvoice.PostInvoice(LineItemID, TransactionConnection, TransactionObject)

                Next
            End If

            ' Closes only the connection this method opened. A caller's connection is left open
            ' for its own commit.
            If TransactionConnection Is Nothing Then SqlConnection1.Close()

            ' The result text includes the ID, for example Payment 42 Posted when PaymentHeaderID
            ' is 42.
            Return "Payment " & mint_PaymentHeaderID.ToString & " Posted"

        Catch ex As Exception
            Throw ex

        Finally
            ' Closing SqlConnection1 when it is already closed does nothing, so this runs on every
            ' path.
            SqlConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Opens SqlConnection1 itself and runs through SqlCommand1, so it needs SqlCommand1 still
    ''' bound to that connection with no leftover transaction from an earlier call.
    ''' </summary>
    Public Function PaymentHeaderIsPosted(ByVal PaymentHeaderID As Integer) As Boolean
        'Takes a PaymentheaderID and Returns whether it has been posted
        Try
            Dim bool_Posted As Boolean = False

            SqlCommand1.CommandText = "Select Posted From PaymentHeader Where PaymentHeaderID = " & PaymentHeaderID.ToString
            SqlConnection1.Open()
            ' The scalar converts to Boolean: Posted 1 gives True, and no matching row gives
            ' Nothing, which becomes False.
            bool_Posted = SqlCommand1.ExecuteScalar
            SqlConnection1.Close()

            Return bool_Posted


        Catch ex As Exception
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try
    End Function

    ''' <summary>
    ''' Overwrites the type, check number, payment and apply dates, source and reference of the
    ''' given header from the parameters. It leaves Amount and every field of this instance
    ''' unchanged, and runs in the caller's transaction.
    ''' </summary>
    Public Function UpdatePaymentHeaderFromInvoicePaymentChange(ByVal TransactionConnection As SqlClient.SqlConnection, _
       ByVal TransactionObject As SqlClient.SqlTransaction, _
       ByVal PaymentHeaderID As Integer, _
       ByVal PaymentTypeID As Integer, _
       ByVal CheckNum As String, _
       ByVal PaymentDate As String, _
       ByVal applydate As String, _
       ByVal PaymentSource As String, _
       ByVal Refno As String) As String
        'This function is here because the changes to the payment header can come from changes in the invoicepayment.
        'In 20.04, with the inclusion of multiple payments and invoice payments, there is now an issue.
        'If on screen, people can change a payment type without affecting the amount
        'And the payment type and amount saved are not related.
        'Now, the PaymentType Combo box is updated and that changes the
        'variable mint_PaymentTypeID, but the amount is not.
        'This is a serious problem because otherwise if on screen, a user is only
        'able to change the amount for the existing payment type, but not change the payment type
        'so in 20.04 only the amount for a payment type can be updated here.
        Try

            ' These parameters are quoted here rather than through the setters, so callers pass
            ' raw text. Passing a getter's value such as '12' stores the quotes as well, because
            ' '12' becomes '''12''' in the SQL.
            SqlCommand1.CommandText = "Update PaymentHeader Set " & _
                        "PaymentTypeID = " & PaymentTypeID.ToString & ", " & _
                        "CheckNum = '" & Replace(CheckNum, "'", "''") & "', " & _
                        "Paymentdate = '" & Replace(PaymentDate, "'", "''") & "', " & _
                         "ApplyDate = '" & Replace(applydate, "'", "''") & "', " & _
                        "PaymentSource = '" & Replace(PaymentSource, "'", "''") & "', " & _
                         "Refno = '" & Replace(Refno, "'", "''") & "' " & _
                        "Where PaymentHeaderID = " & PaymentHeaderID.ToString
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            Return "Payment Header Updated"

        Catch ex As Exception
            Throw ex

        Finally
            ' Only SqlCommand1 on the caller's connection is used, so this just closes
            ' SqlConnection1 if something else left it open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Resets the header's Amount to the total of its invoice payments, reading and writing in the
    ''' caller's transaction, so the total includes changes that transaction has not yet committed.
    ''' </summary>
    Public Function UpdatePaymentHeaderAmountAfterInvoicePaymentChange(ByVal PaymentHeaderID As Integer, ByVal TransactionConnection As SqlConnection, _
        ByVal TransactionObject As SqlTransaction) As String
        Try
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.CommandText = " Select Sum(Amount) From InvoicePayments Where PaymentHeaderID = " & PaymentHeaderID.ToString
            ' The sum is read before the update. Invoice payments of 10.00 and 15.50 give an
            ' Amount of 25.50, written with a dot under the en-US culture.
            Dim dec_Amount As Decimal = SqlCommand1.ExecuteScalar

            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.CommandText = "Update PaymentHeader Set " & _
                        " Amount = " & dec_Amount.ToString & " " & _
                        "Where PaymentHeaderID = " & PaymentHeaderID.ToString
            SqlCommand1.ExecuteNonQuery()
            Return "Payment Header Updated"
        Catch ex As Exception
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try

    End Function

    ''' <summary>
    ''' Changes an invoice payment's type, and its header's type, without adjustments. It refuses
    ''' posted payments and any type whose accounting package differs from the one for the paid line
    ''' item's revenue item. When either ID is not positive it does nothing and raises no error.
    ''' </summary>
    Public Sub UpdatePaymentTypeID(ByVal PaymentID As Integer, ByVal ProposedPaymentTypeID As Integer,
                                   ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        'Allows users to edit the payment type WITHOUT requiring creation of adjustments 
        '2013-5-22 - The problem here is that the payment type contains the accounting package
        'and so payment types can only be changed within their own accounting packages.
        Try
            'check params
            If PaymentID > 0 And ProposedPaymentTypeID > 0 Then
                ' One IG_Data instance serves every lookup and the update. Some lookups pass
                ' Nothing for the connection and transaction, so they run outside the caller's
                ' transaction.
                Dim idata As New IG_Data("")

                'check if posted
                If CBool(idata.ExecuteScalarCommand("Select top 1 Posted From InvoicePayments Where PaymentID = " & PaymentID.ToString, IG_Data.ExpectedType.BooleanType, Nothing, Nothing)) = True Then Throw New Exception("You cannot modify a posted invoice payment (Payment ID" & PaymentID.ToString & ")")
                ' The type's name is looked up so the PaymentType text stored on the invoice
                ' payment matches the new PaymentTypeID.
                Dim ProposedPaymentType As String = idata.ExecuteScalarCommand("Select Top 1 PaymentType From PaymentTypes Where PaymentTypeID = " & ProposedPaymentTypeID.ToString, IG_Data.ExpectedType.StringType, TransactionConnection, TransactionObject).ToString
                ' Finds the revenue item number of the line item this invoice payment pays. That
                ' number feeds the accounting package check on the next lines.
                Dim ItemNum As Integer = idata.ExecuteScalarCommand("Select Top 1 ItemNum From InvoiceLineItem Where LineItemID in (Select Top 1 InvoiceLineItemID From InvoicePayments Where PaymentID = " & PaymentID.ToString & ")", IG_Data.ExpectedType.NumberType, Nothing, Nothing)

                Dim objAccountingPackage As New IG_AccountingPackages
                ' A mismatch throws before any update, so neither row changes.
                If Not IG_AccountingPackages.AccountingPackageIDForItemNumAndPaymentTypeIDMatch(ItemNum, ProposedPaymentTypeID) Then Throw New Exception("The accounting package ID for the associated revenue item (item num " & ItemNum.ToString & ") does not match the accounting package id for the proposed payment type (payment type id " & ProposedPaymentTypeID.ToString & ").")

                'Do Updates
                Dim strInvoicePayments As String = "UPDATE InvoicePayments " & _
                                                   "SET PaymentTypeID = " & ProposedPaymentTypeID & ", " & _
                                                   "PaymentType = '" & ProposedPaymentType.Replace("'", "''") & "' " & _
                                                   "WHERE PaymentID = " & PaymentID.ToString
                ' The leading semicolon joins both UPDATEs into one batch on the caller's
                ' transaction. The header updated is the one that holds this invoice payment, and
                ' it takes the proposed type even if other invoice payments in it keep their own.
                Dim strPaymentHeader As String = "; UPDATE PaymentHeader " & _
                                                 "SET PaymentTypeID = " & ProposedPaymentTypeID & " " & _
                                                 "WHERE PaymentHeaderID in (Select PaymentHeaderID From InvoicePayments Where PaymentID = " & PaymentID.ToString & ")"
                Dim InvoicePaymentsUpdated As Integer = idata.ExecuteUpdateCommand(strInvoicePayments & strPaymentHeader, TransactionConnection, TransactionObject)

                idata.Dispose()
            End If
        Catch ex As Exception
            ' Rethrows to the caller, which owns the transaction passed to the update.
            Throw ex
        End Try
    End Sub

End Class
