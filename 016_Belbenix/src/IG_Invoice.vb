' Wraps one Invoice row and a set of invoice operations on SQL Server behind a designer component.
' Property setters store text values as ready-made T-SQL string literals: the value is wrapped in
' single quotes and any embedded quote is doubled. This lets InsertInvoice and PostInvoice splice
' fields straight into SQL text, while numeric fields are kept raw and rendered with ToString.
' Write methods either take a caller's SqlConnection and SqlTransaction, so they commit or roll
' back with the caller's other work, or open and close the component's own SqlConnection1 around
' one statement. The collections region builds aging queries that work out each line item's open
' balance from amounts, adjustments and payments, and filter it by days past the due date. Every
' method reuses the single SqlCommand1, so calls on one instance must run one at a time.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Threading
Imports System.Globalization
Imports BelreNo

''' <summary>
''' Instances serve two roles: holders of one invoice's fields for InsertInvoice, DeleteInvoice and
''' PostInvoice, and service objects whose other methods take the invoice number as a parameter and
''' ignore the held fields.
''' </summary>
Public Class IG_Invoice
    Inherits Component

    ''' <summary>
    ''' The one command that every method reuses. Each call overwrites CommandText and, in many
    ''' methods, Connection and Transaction, so after a transactional call the command can still
    ''' point at the caller's connection until the next method reassigns it.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The component's own connection, used by the methods that run outside a caller's transaction;
    ''' they open it right before use and close it after reading or in Finally.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Runs the parameterless constructor first so the command and connection exist, then registers
    ''' with the container so the container's disposal also disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    ''' <summary>
    ''' VB runs the field initializers right after MyBase.New and before InitializeComponent, so
    ''' mstr_InvoiceDate is formatted with whatever culture the thread had before
    ''' InitializeComponent changes it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call and False from finalization, so
        ' managed members are touched only in the first case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        '----------------------------------------------
        'CHANGE: Added Culture to render monetry value with en-US format; 
        'REASON: Adding header details in Sales Note, Credit Note and 
        '        Purchase Tax Invoice in Dollar Format
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        '----------------------------------------------
        Dim AppSettingsReader As New System.Configuration.AppSettingsReader
        SqlCommand1 = New System.Data.SqlClient.SqlCommand
        SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#Region " BLPropertiesCreator properties "
    ''' <summary>
    ''' Zero means no invoice yet. InsertInvoice fills it with the new identity, and DeleteInvoice
    ''' and PostInvoice reject any value below 1.
    ''' </summary>
    Private mint_InvoiceNumber As Int32 = 0
    ''' <summary>
    ''' Defaults to today's short date already wrapped in quotes, so a new instance inserts today's
    ''' date unless InvoiceDate is set; the text follows the culture current when the field is
    ''' initialized.
    ''' </summary>
    Private mstr_InvoiceDate As String = "'" + Date.Today.ToShortDateString + "'"
    ''' <summary>
    ''' Numeric fields are stored unquoted and turned to text with ToString when SQL is built. With
    ''' the en-US culture set in InitializeComponent the decimal separator is a period, so 12.5
    ''' appears in the SQL as 12.5.
    ''' </summary>
    Private mdec_AmountPaid As Decimal = 0.0
    Private mint_ProfileID As Int32 = 0
    ''' <summary>
    ''' Every text field starts as the two-character literal '' (an empty string in quotes), so an
    ''' unset text field inserts an empty string.
    ''' </summary>
    Private mstr_BillToName As String = "''"
    Private mstr_BillToAddress1 As String = "''"
    Private mstr_BillToAddress2 As String = "''"
    Private mstr_BillToCity As String = "''"
    Private mstr_BillToState As String = "''"
    Private mstr_BillToZip As String = "''"
    Private mstr_BillToZipExt As String = "''"
    Private mstr_ShipToName As String = "''"
    Private mstr_ShipToAddress1 As String = "''"
    Private mstr_ShipToAddress2 As String = "''"
    Private mstr_ShipToCity As String = "''"
    Private mstr_ShipToState As String = "''"
    Private mstr_ShipToZip As String = "''"
    Private mstr_ShipToZipExt As String = "''"
    ''' <summary>
    ''' Date fields are held as text too: the setter quotes whatever string the caller supplies and
    ''' never parses it as a date.
    ''' </summary>
    Private mstr_DateDue As String = "''"
    Private mstr_Terms As String = "''"
    Private mstr_PO As String = "''"
    Private mstr_Rep As String = "''"
    Private mstr_ShipVia As String = "''"
    Private mstr_DiscountType As String = "''"
    Private mdec_DiscountAmount As Decimal = 0.0
    Private mstr_TaxType As String = "''"
    Private mdec_TaxAmount As Decimal = 0.0
    Private mdec_ShippingCost As Decimal = 0.0
    Private mdec_TotalCost As Decimal = 0.0
    Private mstr_ReferenceNumber As String = "''"
    Private mstr_Memo As String = "''"
    Private mstr_CustomerComments As String = "''"
    Private mstr_ChangedBy As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    ''' <summary>
    ''' Only PostInvoice writes this to the Posted column; InsertInvoice's column list includes
    ''' neither it nor DatePosted or PostedBy.
    ''' </summary>
    Private mint_Posted As Int32 = 0
    Private mstr_DatePosted As String = "''"
    Private mstr_BatchCreation As String = "''"
    Private mstr_BatchPosting As String = "''"
    Private mstr_Attention As String = "''"
    Private mstr_PostedBy As String = "''"
    ''' <summary>
    ''' Stored and inserted as a plain integer; CreateNewInvoiceRecord fills it with the main
    ''' contact's profile ID, or leaves 0.
    ''' </summary>
    Private mint_CommunicateWithProfileID As Int32 = 0

    ''' <summary>
    ''' Read only by PostInvoice, which writes it to the invoice and to one line item.
    ''' </summary>
    Public Property PostedBy() As String
        Get
            Return mstr_PostedBy
        End Get
        Set(ByVal Value As String)
            ' Doubling each apostrophe and then wrapping the result in quotes gives a T-SQL string
            ' literal, so O'Neil is stored as 'O''Neil'. Every string getter returns this quoted
            ' form, so reading a property back does not give the original text.
            mstr_PostedBy = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' Set this directly to target an existing invoice before DeleteInvoice or PostInvoice;
    ''' InsertInvoice overwrites it with the new number.
    ''' </summary>
    Public Property InvoiceNumber() As Int32
        Get
            Return mint_InvoiceNumber
        End Get
        Set(ByVal Value As Int32)
            mint_InvoiceNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the only date property with a non-empty default, as noted on its field.
    ''' </summary>
    Public Property InvoiceDate() As String
        Get
            Return mstr_InvoiceDate
        End Get
        Set(ByVal Value As String)
            mstr_InvoiceDate = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    ''' <summary>
    ''' Inserted as given; UpdateAmountPaidField later rewrites the stored column from the payment
    ''' total.
    ''' </summary>
    Public Property AmountPaid() As Decimal
        Get
            Return mdec_AmountPaid
        End Get
        Set(ByVal Value As Decimal)
            mdec_AmountPaid = Value
        End Set
    End Property

    ''' <summary>
    ''' CreateNewInvoiceRecord passes its profile parameter through unchanged, including 0 when no
    ''' profile is given.
    ''' </summary>
    Public Property ProfileID() As Int32
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Int32)
            mint_ProfileID = Value
        End Set
    End Property
    ''' <summary>
    ''' CreateNewInvoiceRecord fills this and ShipToName from the profile's ReportName column.
    ''' </summary>
    Public Property BillToName() As String
        Get
            Return mstr_BillToName
        End Get
        Set(ByVal Value As String)
            mstr_BillToName = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' In CreateNewInvoiceRecord the address fields first take the profile's own address, and a
    ''' billing-default ProfileAddress row replaces them when one exists.
    ''' </summary>
    Public Property BillToAddress1() As String
        Get
            Return mstr_BillToAddress1
        End Get
        Set(ByVal Value As String)
            mstr_BillToAddress1 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property BillToAddress2() As String
        Get
            Return mstr_BillToAddress2
        End Get
        Set(ByVal Value As String)
            mstr_BillToAddress2 = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    Public Property BillToCity() As String
        Get
            Return mstr_BillToCity
        End Get
        Set(ByVal Value As String)
            mstr_BillToCity = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property BillToState() As String
        Get
            Return mstr_BillToState
        End Get
        Set(ByVal Value As String)
            mstr_BillToState = "'" + Replace(Value, "'", "''") + "'"

        End Set
    End Property
    ''' <summary>
    ''' Zip and ZipExt are kept as separate quoted literals and map to separate columns, for both
    ''' the bill-to and the ship-to address.
    ''' </summary>
    Public Property BillToZip() As String
        Get
            Return mstr_BillToZip
        End Get
        Set(ByVal Value As String)
            mstr_BillToZip = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property BillToZipExt() As String
        Get
            Return mstr_BillToZipExt
        End Get
        Set(ByVal Value As String)
            mstr_BillToZipExt = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' CreateNewInvoiceRecord gives the ship-to fields the same values as the bill-to fields.
    ''' </summary>
    Public Property ShipToName() As String
        Get
            Return mstr_ShipToName
        End Get
        Set(ByVal Value As String)
            mstr_ShipToName = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    Public Property ShipToAddress1() As String
        Get
            Return mstr_ShipToAddress1
        End Get
        Set(ByVal Value As String)
            mstr_ShipToAddress1 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property ShipToAddress2() As String
        Get
            Return mstr_ShipToAddress2
        End Get
        Set(ByVal Value As String)
            mstr_ShipToAddress2 = "'" + Replace(Value, "'", "''") + "'"

        End Set

    End Property
    Public Property ShipToCity() As String
        Get
            Return mstr_ShipToCity
        End Get
        Set(ByVal Value As String)
            mstr_ShipToCity = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    Public Property ShipToState() As String
        Get
            Return mstr_ShipToState
        End Get
        Set(ByVal Value As String)
            mstr_ShipToState = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property ShipToZip() As String
        Get
            Return mstr_ShipToZip
        End Get
        Set(ByVal Value As String)
            mstr_ShipToZip = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property ShipToZipExt() As String
        Get
            Return mstr_ShipToZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ShipToZipExt = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' Every aging query measures days past due from the DateDue column. CreateNewInvoiceRecord
    ''' sets it to today, and UpdateInvoiceDateDue changes the stored column later without going
    ''' through this property.
    ''' </summary>
    Public Property DateDue() As String
        Get
            Return mstr_DateDue
        End Get
        Set(ByVal Value As String)
            mstr_DateDue = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    Public Property Terms() As String
        Get
            Return mstr_Terms
        End Get
        Set(ByVal Value As String)
            mstr_Terms = "'" + Replace(Value, "'", "''") + "'"
        End Set

    End Property
    Public Property PO() As String
        Get
            Return mstr_PO
        End Get
        Set(ByVal Value As String)
            mstr_PO = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property Rep() As String
        Get
            Return mstr_Rep
        End Get
        Set(ByVal Value As String)
            mstr_Rep = "'" + Replace(Value, "'", "''") + "'"

        End Set

    End Property
    Public Property ShipVia() As String
        Get
            Return mstr_ShipVia
        End Get
        Set(ByVal Value As String)
            mstr_ShipVia = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Held as a label only; nothing in this class computes a discount from it or from
    ''' DiscountAmount.
    ''' </summary>
    Public Property DiscountType() As String
        Get
            Return mstr_DiscountType
        End Get
        Set(ByVal Value As String)
            mstr_DiscountType = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property DiscountAmount() As Decimal
        Get
            Return mdec_DiscountAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_DiscountAmount = Value
        End Set

    End Property
    Public Property TaxType() As String
        Get
            Return mstr_TaxType
        End Get
        Set(ByVal Value As String)
            mstr_TaxType = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property TaxAmount() As Decimal
        Get
            Return mdec_TaxAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_TaxAmount = Value
        End Set
    End Property

    Public Property ShippingCost() As Decimal
        Get
            Return mdec_ShippingCost
        End Get
        Set(ByVal Value As Decimal)
            mdec_ShippingCost = Value
        End Set
    End Property

    ''' <summary>
    ''' InsertInvoice stores the value as given; UpdateTotalCostField later replaces the column with
    ''' the sum of the line-item amounts.
    ''' </summary>
    Public Property TotalCost() As Decimal
        Get
            Return mdec_TotalCost
        End Get
        Set(ByVal Value As Decimal)
            mdec_TotalCost = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps to the ReferenceNum column, just as Memo and CustomerComments map to Memo and
    ''' CustComments.
    ''' </summary>
    Public Property ReferenceNumber() As String
        Get
            Return mstr_ReferenceNumber
        End Get
        Set(ByVal Value As String)
            mstr_ReferenceNumber = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Public Property Memo() As String
        Get
            Return mstr_Memo
        End Get
        Set(ByVal Value As String)
            mstr_Memo = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property CustomerComments() As String
        Get
            Return mstr_CustomerComments
        End Get
        Set(ByVal Value As String)
            mstr_CustomerComments = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' CreateNewInvoiceRecord sets this from the current application user name.
    ''' </summary>
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' DateCreated and DateChanged are inserted as given; CreateNewInvoiceRecord passes today's
    ''' short date for both.
    ''' </summary>
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' An integer flag that PostInvoice writes to the invoice and one line item. DeleteInvoice
    ''' treats a stored 1 as posted, and DeleteInvoiceByCreationBatchNumber selects only rows with a
    ''' stored 0.
    ''' </summary>
    Public Property Posted() As Int32
        Get
            Return mint_Posted
        End Get
        Set(ByVal Value As Int32)
            mint_Posted = Value
        End Set
    End Property
    Public Property DatePosted() As String
        Get
            Return mstr_DatePosted
        End Get
        Set(ByVal Value As String)
            mstr_DatePosted = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' Batch_Creation is the column that FlagInvoicesAsSent and DeleteInvoiceByCreationBatchNumber
    ''' match on.
    ''' </summary>
    Public Property BatchCreation() As String
        Get
            Return mstr_BatchCreation
        End Get
        Set(ByVal Value As String)
            mstr_BatchCreation = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Batch_Posting is written at insert time and again by PostInvoice.
    ''' </summary>
    Public Property BatchPosting() As String
        Get
            Return mstr_BatchPosting
        End Get
        Set(ByVal Value As String)
            mstr_BatchPosting = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Filled by CreateNewInvoiceRecord from the profile's main-contact relation.
    ''' </summary>
    Public Property Attention() As String
        Get
            Return mstr_Attention
        End Get
        Set(ByVal Value As String)
            mstr_Attention = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Public Property CommunicateWithProfileID() As Int32
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal Value As Int32)
            mint_CommunicateWithProfileID = Value
        End Set
    End Property

#End Region

#Region " Methods  "

    ''' <summary>
    ''' Inserts the held fields as a new Invoice row inside the caller's transaction and returns a
    ''' message naming the new number; the caller decides whether to commit or roll back.
    ''' </summary>
    Public Function InsertInvoice(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try


            Dim sSQLInsertinvoice, sSQLCommand As String

            Dim iNewlyInsertedInvoiceNumber As Integer

            ' The column list here and the VALUES list below match by position: both hold 38
            ' entries in the same order, so adding or moving a field means changing both together.
            sSQLInsertinvoice = " INSERT INTO Invoice(InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, " & _
            "BillToCity, BillToState, BillToZip, BillToZipExt, ShipToName, ShipToAddress1, " & _
            "ShipToAddress2, ShipToCity, ShipToSTate, ShipToZip, ShipToZipExt, " & _
            "DateDue, Terms, PO, Rep, ShipVia, DiscountType, " & _
            "DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, " & _
            "ReferenceNum, Memo, CustComments, DateCreated, DateChanged, " & _
            "ChangedBy, Batch_Creation, Batch_Posting, Attention, CommunicateWithProfileID)"
            ' String fields go in already quoted by their setters, while numbers go through
            ' ToString unquoted: an AmountPaid of 99.95 and a ProfileID of 7 appear as 99.95, 7.
            sSQLCommand = " VALUES(" & mstr_InvoiceDate & ", " & mdec_AmountPaid.ToString & ", " & mint_ProfileID.ToString & ", " & mstr_BillToName & ", " & mstr_BillToAddress1 & ", " & mstr_BillToAddress2 & ", " & mstr_BillToCity & ", " & mstr_BillToState & ", " & mstr_BillToZip & ", " & mstr_BillToZipExt & ", " & mstr_ShipToName & ", " & mstr_ShipToAddress1 & ", " & mstr_ShipToAddress2 & ", " & mstr_ShipToCity & ", " & _
                             mstr_ShipToState & ", " & mstr_ShipToZip & ", " & mstr_ShipToZipExt & ", " & mstr_DateDue & ", " & mstr_Terms & ", " & mstr_PO & ", " & mstr_Rep & ", " & mstr_ShipVia & ", " & mstr_DiscountType & ", " & mdec_DiscountAmount.ToString & ", " & mstr_TaxType & _
                             ", " & mdec_TaxAmount.ToString & ", " & mdec_ShippingCost.ToString & ", " & mdec_TotalCost.ToString & ", " & mstr_ReferenceNumber & ", " & mstr_Memo & ", " & mstr_CustomerComments & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & _
                             ", " & mstr_BatchCreation & ", " & mstr_BatchPosting & ", " & mstr_Attention & ", " & mint_CommunicateWithProfileID.ToString & ")"
            SqlCommand1.CommandText = sSQLInsertinvoice + sSQLCommand
            ' ADO.NET will not execute a command on a connection with a pending local transaction
            ' unless the command is enlisted in that transaction, so Transaction is set together
            ' with Connection.
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            ' The insert runs inside the caller's transaction, so the row stays uncommitted until
            ' the caller commits.
            SqlCommand1.ExecuteNonQuery()
            ' @@identity is read in a second statement on the same connection and transaction. It
            ' returns the last identity value produced in that session, which is the key the
            ' insert just generated.
            SqlCommand1.CommandText = "Select @@identity"
            ' CInt converts the scalar, which SQL Server returns as a numeric value.
            iNewlyInsertedInvoiceNumber = CInt(SqlCommand1.ExecuteScalar)
            ' Storing the number on the instance lets the audit call and the return message below
            ' use it, and lets callers such as CreateNewInvoiceRecord read InvoiceNumber
            ' afterwards.
            mint_InvoiceNumber = iNewlyInsertedInvoiceNumber

            Dim myAudit As New IG_Audit
            ' The audit is written only when IG_Audit reports invoice auditing as on, and it is
            ' given the same connection and transaction as the insert.
            If myAudit.AuditInvoice = True Then
                myAudit.CreateAuditRecordsForInsert("InvoiceNum", mint_InvoiceNumber, "Invoice", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
            End If

            ' Callers get a display message rather than the number; the number itself is on
            ' InvoiceNumber.
            Return "Saved Invoice Number " & mint_InvoiceNumber.ToString

        Catch Exc As Exception
            ' Rethrowing leaves rollback to whoever owns the transaction; nothing is undone here.
            Throw Exc
        End Try
    End Function

    ''' <summary>
    ''' Deletes the invoice in InvoiceNumber and each of its line items, writing a delete audit, all
    ''' on the caller's connection and transaction, and refuses posted invoices.
    ''' </summary>
    Public Function DeleteInvoice(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' 0 is the unset default, so this stops a delete from running before InvoiceNumber has
            ' been set.
            If mint_InvoiceNumber < 1 Then
                Throw New Exception("Please have a valid Invoice Number to delete")
            End If
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            'MAKE SURE THE INVOICE HAS NOT BEEN POSTED
            Dim iCount As Integer
            ' COUNT returns 0 rather than NULL when nothing matches, so iCount is 0 for an
            ' unposted or nonexistent invoice and the delete goes on.
            SqlCommand1.CommandText = "Select Count(InvoiceNum) From Invoice Where Posted = 1 AND InvoiceNum = " & mint_InvoiceNumber.ToString
            iCount = CInt(SqlCommand1.ExecuteScalar)
            ' A posted invoice aborts the whole method before any line item is touched.
            If iCount > 0 Then
                Throw New Exception("You cannot delete an invoice that has been posted")
            End If

            Dim iNumberOfLineItemsReturned As Integer = 0
            ' The line-item count fixes how many times the loop below fetches one line-item ID.
            SqlCommand1.CommandText = "Select Count(LineItemID) From InvoiceLineItem Where InvoiceLineItem.InvoiceNum = " & mint_InvoiceNumber.ToString
            iNumberOfLineItemsReturned = CInt(SqlCommand1.ExecuteScalar)
            If iNumberOfLineItemsReturned > 0 Then
                Dim X As Integer = 0
                Dim aryLineItems As New ArrayList
                Dim sLineItemsWhereClause As String = ""
                ' The base query returns one line item of the invoice. Each pass appends an
                ' exclusion clause, so the next ExecuteScalar returns an ID not yet collected.
                SqlCommand1.CommandText = "Select top 1 LineItemID From InvoiceLineItem Where InvoiceLineItem.InvoiceNum = " & mint_InvoiceNumber.ToString
                Dim iLineItem As Integer = 0
                ' Seeded with 0, so the first pass excludes only ID 0.
                sLineItemsWhereClause = " AND LineItemID NOT IN(" & iLineItem.ToString & ")"
                Dim sLineItemToAdd As String
                For X = 0 To iNumberOfLineItemsReturned - 1
                    ' CommandText grows by one clause on each pass. Each earlier clause lists a
                    ' subset of the latest one, so the combined AND still excludes every ID
                    ' already collected.
                    SqlCommand1.CommandText = SqlCommand1.CommandText & sLineItemsWhereClause
                    iLineItem = CInt(SqlCommand1.ExecuteScalar)
                    aryLineItems.Add(iLineItem)
                    sLineItemToAdd = "," & iLineItem.ToString & ")"
                    ' Replacing the closing parenthesis puts the new ID inside the list. With line
                    ' items 5 and 8: pass 0 runs ...NOT IN(0) and gets, say, 5, and the clause
                    ' becomes NOT IN(0,5); pass 1 then gets 8, and the clause becomes NOT
                    ' IN(0,5,8).
                    sLineItemsWhereClause = Replace(sLineItemsWhereClause, ")", sLineItemToAdd)
                Next

                ' The IDs are collected first and deleted afterwards, so the fetch loop's NOT IN
                ' logic is never run against rows that have already been removed.
                If aryLineItems.Count > 0 Then
                    ' One line-item object is reused for every ID, with only LineItemNum changed
                    ' between calls.
                    Dim myLineItem As New IG_InvoiceLineItem
                    For Each iLineItem In aryLineItems
                        myLineItem.LineItemNum = iLineItem
                        ' Each line-item delete receives False and the caller's connection and
                        ' transaction, so it belongs to the same unit of work as the invoice
                        ' delete.
                        myLineItem.DeleteInvoiceLineItem(False, TransactionConnection, TransactionObject)
                    Next
                    myLineItem = Nothing
                End If

                iLineItem = 0
                X = 0
                iNumberOfLineItemsReturned = 0
                aryLineItems = Nothing

            End If

            ' The audit is written before the Delete statement, while the invoice row still exists
            ' inside the transaction.
            Dim myAudit As New IG_Audit
            If myAudit.AuditInvoice Then
                myAudit.CreateAuditRecordsForDelete("InvoiceNum", mint_InvoiceNumber, "Invoice", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
            End If

            Dim sSQL As String

            ' The invoice row is removed last, after all of its line items.
            sSQL = " Delete From Invoice Where InvoiceNum = " & _
                   mint_InvoiceNumber.ToString
            SqlCommand1.CommandText = sSQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            ' Because the command is still enlisted in the caller's transaction, nothing is final
            ' until the caller commits.
            SqlCommand1.ExecuteNonQuery()
            Return "Invoice Deleted"

        Catch Exc As Exception
            Throw Exc


        End Try
    End Function


    ''' <summary>
    ''' Deletes every unposted invoice whose trimmed Batch_Creation equals the trimmed batch number.
    ''' Each one goes through DeleteInvoice on the caller's connection and transaction, so the whole
    ''' batch commits or rolls back together.
    ''' </summary>
    Public Function DeleteInvoiceByCreationBatchNumber(ByVal sBatchNumber As String, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try

            ' Closing first means the Open below cannot fail because of a connection left open
            ' earlier.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            ' The lookup runs on the component's own connection, outside the caller's transaction.
            ' ltrim/rtrim on the column lets padded stored values match, the parameter is trimmed
            ' and quote-escaped, and Posted = 0 leaves out posted invoices.
            SqlCommand1.CommandText = "select InvoiceNum, Batch_Creation from Invoice Where Posted = 0 AND ltrim(rtrim(batch_creation)) = '" & Replace(Trim(sBatchNumber), "'", "''") & "'" ' Return invoice details
            Dim iInvoiceCount As Integer = 0
            Dim aryInvoiceNumbers As New ArrayList
            Dim iInvoiceNumber As Integer
            Dim dr As SqlDataReader
            ' Opened only for this read; the Finally block closes it.
            SqlConnection1.Open()
            dr = SqlCommand1.ExecuteReader
            While dr.Read
                iInvoiceCount = iInvoiceCount + 1
                ' The invoice numbers are buffered in the ArrayList so the reader can be closed
                ' before any delete runs.
                aryInvoiceNumbers.Add(CInt(dr("InvoiceNum")))
            End While
            dr.Close()
            ' An empty batch is raised as an exception rather than returned as a message, so the
            ' caller's transaction handling sees it as a failure.
            If iInvoiceCount = 0 Then
                Throw New Exception("There are no unposted invoices with the creation batch number " & sBatchNumber)
            End If

            Dim myInvoice As IG_Invoice

            For Each iInvoiceNumber In aryInvoiceNumbers
                ' A fresh IG_Invoice for each number keeps every delete's InvoiceNumber separate.
                ' Each delete still runs its own posted check, which passes because only Posted =
                ' 0 rows were selected.
                myInvoice = New IG_Invoice
                myInvoice.InvoiceNumber = iInvoiceNumber
                myInvoice.DeleteInvoice(TransactionConnection, TransactionObject)
            Next
            ' The message repeats the untrimmed batch number as the caller passed it.
            Return "Unposted invoice entries for batch " & sBatchNumber & " have been Deleted"

        Catch Exc As Exception
            Throw Exc

        Finally
            ' Runs after an error as well, so the component's connection is not left open; the
            ' caller's connection is not touched.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Writes the posted flag, date, user and posting batch held on this instance to the invoice
    ''' and to one line item, as two statements in one batch.
    ''' </summary>
    Public Function PostInvoice(ByVal LineItemID As Integer, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            ' Guards against posting before InvoiceNumber has been set.
            If mint_InvoiceNumber < 1 Then
                Throw New Exception("Please have a valid Invoice Number to Post")
            End If

            Dim sSQLInvoice As String

            ' Posted, DatePosted, PostedBy and BatchPosting must be set on the instance first,
            ' because an unset text field goes in as the empty literal ''. The quoting done by the
            ' setters is what makes this concatenation form valid SQL.
            sSQLInvoice = " Update Invoice Set Posted = " & mint_Posted.ToString & ", DatePosted = " & _
                   mstr_DatePosted & ", PostedBy = " & mstr_PostedBy & ", Batch_Posting = " & mstr_BatchPosting & " Where InvoiceNum = " & mint_InvoiceNumber

            Dim sSQLInvoiceLineItem As String
            ' The leading semicolon joins this statement to the invoice update, so one
            ' ExecuteNonQuery runs both. Only the line item with the given LineItemID is changed,
            ' not every line of the invoice.
            sSQLInvoiceLineItem = "; Update InvoiceLineItem Set Posted = " & mint_Posted.ToString & ", DatePosted = " & _
                   mstr_DatePosted & ", PostedBy = " & mstr_PostedBy & ", Batch_Posting = " & mstr_BatchPosting & " Where InvoiceLineItem.LineItemID = " & LineItemID.ToString
            ' With no caller connection, the batch runs on SqlConnection1 in autocommit mode, so
            ' each of the two updates commits on its own.
            If TransactionConnection Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                ' Closing any open state first lets this Open succeed even if an earlier call left
                ' the connection open.
                SqlConnection1.Open()
            Else
                ' In transactional mode the caller's connection is expected to be open already;
                ' this method never opens it.
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            End If

            SqlCommand1.CommandText = sSQLInvoice + sSQLInvoiceLineItem
            SqlCommand1.ExecuteNonQuery()
            ' In transactional mode the caller's connection stays open for the rest of its work.
            If TransactionConnection Is Nothing Then
                SqlConnection1.Close()
            End If

            ' The invoice number is concatenated here without ToString; VB converts it to text.
            Return "Invoice " & mint_InvoiceNumber & " Posted"

        Catch Exc As Exception
            Throw Exc

        Finally

            ' This closes only the component's own connection. Closing one that is already closed
            ' does nothing, so in transactional mode the caller's connection is unaffected.
            SqlConnection1.Close()

        End Try
    End Function

    ''' <summary>
    ''' Returns the invoice's stored TotalCost plus its adjustments that are not tied to a payment
    ''' (PaymentID = 0). Each of the two reads opens and closes SqlConnection1 for itself.
    ''' </summary>
    Public Function GetAdjustedInvoiceAmount(ByVal iInvoiceNumber As Integer) As Decimal
        Try
            ' This function should be called, only when the invoice is still not posted or does not have any details
            ' and the total cost and adjustment amount total determine the adjusted invoice amount
            Dim sSQLInvoice As String
            ' If no invoice row matches, the loop never runs and the cost stays 0.
            sSQLInvoice = "Select TotalCost From Invoice Where InvoiceNum = " & iInvoiceNumber.ToString
            SqlCommand1.CommandText = sSQLInvoice
            Dim dr As SqlDataReader
            Dim decTotalCost As Decimal = 0.0

            ' Closing before opening keeps Open from failing when an earlier call left the
            ' connection open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()

            dr = SqlCommand1.ExecuteReader
            While dr.Read
                decTotalCost = CDec(dr("TotalCost"))
            End While
            dr.Close()
            SqlConnection1.Close()

            Dim sSQLTotalAdjustments As String
            ' PaymentID = 0 selects invoice-level adjustments only. Adjustments linked to payments
            ' are left out here; GetAdjustedAmountDue counts them through IG_Adjustment.
            sSQLTotalAdjustments = "Select AdjustmentAmount From Adjustments Where PaymentID = 0 and InvoiceNum = " & iInvoiceNumber.ToString
            SqlCommand1.CommandText = sSQLTotalAdjustments
            Dim dr2 As SqlDataReader
            Dim decTotalAdjustments As Decimal = 0.0
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()

            dr2 = SqlCommand1.ExecuteReader
            While dr2.Read
                decTotalAdjustments = CDec(dr2("AdjustmentAmount"))
            End While
            ' With no adjustment rows, decTotalAdjustments stays 0 and the stored TotalCost is
            ' returned as it is.
            dr2.Close()
            SqlConnection1.Close()

            ' Adjustments are added, so a credit has to be stored as a negative amount: a
            ' TotalCost of 200 with an adjustment of -25 returns 175.
            Return decTotalCost + decTotalAdjustments

        Catch Exc As Exception
            Throw Exc
        Finally
            SqlConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Sums Amount over an invoice's line items, either in the caller's transaction
    ''' (IsInTransaction True) or on the component's own connection.
    ''' </summary>
    Public Function GetInvoiceLineItemTotalForAnInvoice(ByVal iInvoiceNumber As Integer, ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Decimal
        Try
            Dim sSQLLineItemTotal As String
            ' SUM returns NULL when there are no line items, and ISNULL turns that into 0, so CDec
            ' below never sees DBNull. Lines of 100 and 25.50 give 125.50.
            sSQLLineItemTotal = "Select ISNULL(sum(Amount), 0) From InvoiceLineItem Where InvoiceNum = " & iInvoiceNumber.ToString
            If IsInTransaction = True Then
                ' In this branch the command is enlisted in the caller's transaction, so it sees
                ' that transaction's uncommitted line-item changes.
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            Else
                ' The connection is reassigned here because an earlier transactional call may have
                ' left the command pointing at a caller's connection.
                SqlCommand1.Connection = SqlConnection1
                SqlCommand1.Connection.Open()
            End If

            SqlCommand1.CommandText = sSQLLineItemTotal
            Dim decLineItemTotal As Decimal = 0.0
            decLineItemTotal = CDec(SqlCommand1.ExecuteScalar)

            ' Only the connection this method opened is closed; the caller owns the transactional
            ' one.
            If IsInTransaction = False Then
                SqlConnection1.Close()
            End If

            Return decLineItemTotal
        Catch Exc As Exception
            Throw Exc
        Finally
            ' The same ownership rule applies on error: in transactional mode the caller's
            ' connection is left open.
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Works out what is still owed on an invoice from current data: the line-item total plus
    ''' invoice adjustments, minus payments and payment adjustments.
    ''' </summary>
    Public Function GetAdjustedAmountDue(ByVal iInvoiceNumber As Integer) As Decimal
        Try
            ' False means the line total is read on SqlConnection1 outside any caller transaction.
            Dim decLineItemTotal As Decimal = GetInvoiceLineItemTotalForAnInvoice(iInvoiceNumber, False, Nothing, Nothing)
            Dim decAmountPaid As Decimal = 0.0
            Dim decInvoiceAdjustmentTotal As Decimal = 0.0
            Dim decPaymentAdjustmentTotal As Decimal = 0.0

            Dim myPayment As New IG_InvoicePayment

            myPayment.InvoiceNum = iInvoiceNumber
            ' IG_InvoicePayment reads the payment total for the invoice number set just above.
            decAmountPaid = myPayment.GetPaymentsAgainstAnInvoice

            Dim myAdjustment As New IG_Adjustment
            myAdjustment.InvoiceNum = iInvoiceNumber
            ' Both adjustment totals come from one IG_Adjustment object, keyed by the invoice
            ' number set just above.
            decInvoiceAdjustmentTotal = myAdjustment.GetInvoiceAdjustmentsAgainstAnInvoice
            decPaymentAdjustmentTotal = myAdjustment.GetPaymentAdjustmentsAgainstAnInvoice

            ' Example: line items 125.50, invoice adjustments -10, payments 60 and payment
            ' adjustments 5 give 125.50 - 10 - (60 + 5) = 50.50.
            Return decLineItemTotal + decInvoiceAdjustmentTotal - (decAmountPaid + decPaymentAdjustmentTotal)
        Catch Exc As Exception
            Throw Exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns the stored TotalCost minus the amount still due, which is the part of the cost
    ''' counted as settled.
    ''' </summary>
    Public Function GetAdjustedAmountPaid(ByVal iInvoiceNumber As Integer) As Decimal
        Try
            Dim decAdjustedAmountPaid As Decimal = 0.0
            Dim decInvoiceTotalCost As Decimal = 0.0
            ' Reads the stored column rather than recomputing it, so the result depends on
            ' TotalCost having been kept current by UpdateTotalCostField.
            SqlCommand1.CommandText = "Select TotalCost From Invoice Where InvoiceNum = " & iInvoiceNumber.ToString
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()

            Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
            While dr.Read
                ' Rows are summed, and with no matching invoice the total stays 0.
                decInvoiceTotalCost = decInvoiceTotalCost + CDec(dr(0))
            End While
            dr.Close()
            ' The connection is closed before GetAdjustedAmountDue runs, because that method opens
            ' SqlConnection1 again through GetInvoiceLineItemTotalForAnInvoice.
            SqlConnection1.Close()
            ' Continuing the example above, a TotalCost of 125.50 with 50.50 still due gives
            ' 75.00.
            decAdjustedAmountPaid = decInvoiceTotalCost - Me.GetAdjustedAmountDue(iInvoiceNumber)

            Return decAdjustedAmountPaid

        Catch Exc As Exception
            Throw Exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Recomputes Invoice.AmountPaid in the caller's transaction as the total of its payments,
    ''' capped at TotalCost, and writes an audit detail when the value changes at cent precision.
    ''' </summary>
    Public Function UpdateAmountPaidField(ByVal iInvoiceNum As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            'this code is run under a transaction that may contain several other processes.
            'the commit or rollback occurs at the transaction level
            'if this function is called from outside of a transaction it willl fail
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject
            Dim decInvoiceTotal As Decimal = 0.0
            Dim decAmountPaid As Decimal = 0.0
            Dim decTotalPayments As Decimal = 0.0

            ' ISNULL gives 0 for an invoice with no payments, so CDec never receives DBNull.
            SqlCommand1.CommandText = "Select ISNULL(Sum(Amount), 0) From InvoicePayments Where InvoiceNumber = " & iInvoiceNum.ToString
            decTotalPayments = CDec(SqlCommand1.ExecuteScalar)

            SqlCommand1.CommandText = "Select ISNULL(TotalCost, 0) From Invoice Where InvoiceNum = " & iInvoiceNum.ToString
            ' A NULL TotalCost reads as 0, which caps AmountPaid at 0 as well.
            decInvoiceTotal = CDec(SqlCommand1.ExecuteScalar)
            ' Caps the stored amount at the invoice total: payments of 150 on a 125.50 invoice
            ' store 125.50, while payments of 60 store 60. When the two are equal the Else branch
            ' stores the total, which is the same number.
            If decTotalPayments < decInvoiceTotal Then
                decAmountPaid = decTotalPayments
            Else
                decAmountPaid = decInvoiceTotal
            End If

            Dim myAudit As New IG_Audit
            Dim sSQL As String
            ' The old value is read only when invoice auditing is on, because it is needed only
            ' for the comparison.
            If myAudit.AuditInvoice = True Then
                Dim decOldAmountPaid As Decimal = 0.0
                SqlCommand1.CommandText = "Select ISNULL(AmountPaid, 0) From Invoice Where InvoiceNum = " & iInvoiceNum.ToString
                decOldAmountPaid = CDec(SqlCommand1.ExecuteScalar)
                ' Rounding both sides to cents keeps sub-cent differences from creating an audit
                ' entry: 60.004 and 60.001 both round to 60.00, so nothing is logged.
                If Math.Round(decOldAmountPaid, 2) <> Math.Round(decAmountPaid, 2) Then
                    ' These fields describe one Update entry keyed by InvoiceNum on the Invoice
                    ' table, attributed to the current application user.
                    myAudit.AuditAction = "Update"
                    myAudit.AuditDate = Date.Now.ToString
                    myAudit.KeyName = "InvoiceNum"
                    myAudit.KeyValue = iInvoiceNum
                    myAudit.Notes = ""
                    myAudit.TableName = "Invoice"
                    myAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                    ' The detail record below copies myAudit.AuditID after InsertAudit, so this
                    ' call has to come before it.
                    myAudit.InsertAudit(True, TransactionConnection, TransactionObject)
                    Dim iAuditID As Integer = 0
                    Dim myAuditDetails As New IG_AuditDetails
                    ' The detail object is opened and closed around its insert with the caller's
                    ' connection and transaction.
                    myAuditDetails.OpenConnection(True, TransactionConnection, TransactionObject)
                    myAuditDetails.AuditID = myAudit.AuditID
                    myAuditDetails.FieldName = "AmountPaid"
                    myAuditDetails.NewValue = decAmountPaid.ToString
                    myAuditDetails.OldValue = decOldAmountPaid.ToString
                    myAuditDetails.InsertAuditDetails()
                    myAuditDetails.CloseConnection(True, TransactionConnection, TransactionObject)
                End If
            End If

            ' The Decimal is turned into text by concatenation under the thread culture, which
            ' InitializeComponent sets to en-US, so the SQL gets a period as the decimal
            ' separator.
            sSQL = "Update Invoice Set AmountPaid = " & decAmountPaid & " Where InvoiceNum = " & iInvoiceNum.ToString

            SqlCommand1.CommandText = sSQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            ' The update runs whether or not auditing is on or anything changed.
            SqlCommand1.ExecuteNonQuery()
            Return "Invoice Amount Paid Updated"

        Catch Exc As Exception
            Throw Exc
        Finally
            ' The work ran on the caller's connection, so this closes SqlConnection1 only if
            ' something else left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Sets Invoice.TotalCost in the caller's transaction to the sum of the invoice's line-item
    ''' amounts, and audits the change when the two values differ at cent precision.
    ''' </summary>
    Public Function UpdateTotalCostField(ByVal iInvoiceNum As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            'this code is run under a transaction that may contain several other processes.
            'the commit or rollback occurs at the transaction level
            'if this function is called from outside of a transaction it willl fail

            Dim decInvoiceTotalCost As Decimal = GetInvoiceLineItemTotalForAnInvoice(iInvoiceNum, True, TransactionConnection, TransactionObject)

            Dim myAudit As New IG_Audit
            Dim sSQL As String
            ' The old total is fetched only for the audit comparison.
            If myAudit.AuditInvoice = True Then
                Dim decOldTotalCost As Decimal = 0.0
                SqlCommand1.CommandText = "Select TotalCost From Invoice Where InvoiceNum = " & iInvoiceNum.ToString
                ' The line-total call already made these assignments; repeating them keeps the
                ' old-value query on the caller's transaction no matter what that call left
                ' behind.
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
                decOldTotalCost = CDec(SqlCommand1.ExecuteScalar)
                ' An old TotalCost of 120.00 against a new line total of 125.50 differs, so one
                ' Update audit and one TotalCost detail are written; 125.501 against 125.50 logs
                ' nothing.
                If Math.Round(decOldTotalCost, 2) <> Math.Round(decInvoiceTotalCost, 2) Then
                    myAudit.AuditAction = "Update"
                    myAudit.AuditDate = Date.Now.ToString
                    myAudit.KeyName = "InvoiceNum"
                    myAudit.KeyValue = iInvoiceNum
                    myAudit.Notes = ""
                    myAudit.TableName = "Invoice"
                    myAudit.UserNum = WC_ApplicationManager.ApplicationInstance.WC_UserNum
                    ' As in UpdateAmountPaidField, the detail below depends on the AuditID that
                    ' this insert leaves on myAudit.
                    myAudit.InsertAudit(True, TransactionConnection, TransactionObject)
                    Dim iAuditID As Integer = 0
                    Dim myAuditDetails As New IG_AuditDetails
                    myAuditDetails.OpenConnection(True, TransactionConnection, TransactionObject)
                    myAuditDetails.AuditID = myAudit.AuditID
                    myAuditDetails.FieldName = "TotalCost"
                    myAuditDetails.NewValue = decInvoiceTotalCost.ToString
                    myAuditDetails.OldValue = decOldTotalCost.ToString
                    myAuditDetails.InsertAuditDetails()
                    myAuditDetails.CloseConnection(True, TransactionConnection, TransactionObject)
                End If
            End If

            ' The column is written unconditionally, even when the audit check found no change.
            sSQL = "Update Invoice Set TotalCost = " & decInvoiceTotalCost.ToString & " Where InvoiceNum = " & iInvoiceNum.ToString
            SqlCommand1.CommandText = sSQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()
            Return "Total Cost Updated"

        Catch Exc As Exception
            Throw Exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Marks every invoice in a creation batch as sent, with the given date and user, in one
    ''' autocommitted update on the component's own connection.
    ''' </summary>
    Public Function FlagInvoicesAsSent(ByVal CreationBatchNum As String, ByVal DateSent As String, ByVal SentBy As String) As String
        Try
            ' Batch_Creation is matched exactly, without the trimming that
            ' DeleteInvoiceByCreationBatchNumber applies, and posted and unposted invoices are
            ' updated alike. DateSent is passed through as quoted text.
            SqlCommand1.CommandText = "Update Invoice Set InvoiceSent = 1, DateSent = '" & Replace(DateSent, "'", "''") & "', SentBy = '" & Replace(SentBy, "'", "''") & "'  Where Batch_Creation = '" & Replace(CreationBatchNum, "'", "''") & "'"
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            ' The message reports success even when no row matched the batch.
            Return "Batch Number " & CreationBatchNum & " has been flagged as sent"

        Catch Exc As Exception
            Throw Exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Applies the same sent flag, date and user to an explicit list of invoice numbers through
    ''' IG_Data. An empty list skips the database altogether.
    ''' </summary>
    Public Sub FlagInvoicesAsSent(ByVal aryInvoiceNumbers As ArrayList, ByVal DateSent As String, ByVal SentBy As String)
        If aryInvoiceNumbers.Count > 0 Then
            Try
                ' IG_Data is built with an empty string and run with no transaction. Its helper
                ' produces the text placed inside the IN list.
                Dim myData As New IG_Data("")
                myData.ExecuteUpdateCommand("Update Invoice Set InvoiceSent = 1, DateSent = '" & Replace(DateSent, "'", "''") & "', SentBy = '" & Replace(SentBy, "'", "''") & "'  Where InvoiceNum in (" & myData.ConvertArraylistToCommaSeperatedString(aryInvoiceNumbers) & ")", Nothing, Nothing)
                myData.Dispose()

            Catch Exc As Exception
                Throw Exc

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Assigns a collection rep user number to one invoice in its own autocommitted update.
    ''' </summary>
    Public Sub UpdateCollectionRep(ByVal InvoiceNum As Integer, ByVal UserNum As Integer)
        Try
            SqlCommand1.CommandText = "Update Invoice Set CollectionRep = " & UserNum.ToString & " Where InvoiceNum = " & InvoiceNum.ToString
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
        Catch Exc As Exception
            Throw Exc
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Collections"

    ''' <summary>
    ''' Chooses which line items the aging methods count, using RevenueItems.DuesType: All adds no
    ''' filter, DuesRevenueItems keeps DuesType = 1, and NonDuesRevenueItems keeps DuesType = 0.
    ''' </summary>
    Public Enum AgingRevenueType
        All = 0
        DuesRevenueItems = 1
        NonDuesRevenueItems = 2
    End Enum

    ''' <summary>
    ''' Aging buckets measured by DateDiff(day, DateDue, GetDate()), which is positive once the due
    ''' date has passed: an invoice due 35 days ago gives 35 and falls in Thirty (30 to 59), and one
    ''' due today gives 0. Fifteen (15 to 44) overlaps both Current and Thirty. Each method below
    ''' reads All and Current in its own way.
    ''' </summary>
    Public Enum PastDuePeriod
        Current = 0
        Thirty = 1
        Sixty = 2
        Ninety = 3
        OneHundredTwenty = 4
        All = 5
        ''' <summary>
        ''' The None... values select invoices due from today up to N days ahead: an invoice due in
        ''' 5 days gives -5, which lies inside the -7 to 0 range of None7DaysInFuture.
        ''' </summary>
        None7DaysInFuture = 6
        None14DaysInFuture = 7
        None30DaysInFuture = 8
        None60DaysInFuture = 9
        Fifteen = 10
    End Enum

    ''' <summary>
    ''' Builds, without running it, a full SELECT of Invoice rows with an open balance, for one
    ''' profile or all profiles, in the chosen aging bucket.
    ''' </summary>
    Public Function GetPastDueInvoiceTableSQL(ByVal iProfileID As Integer, ByVal PastDuePeriod As IG_Invoice.PastDuePeriod) As String
        Dim sTimeWhereClause As String
        Try
            ' In this method Current means any count under 30, which includes invoices not yet
            ' due, whose counts are negative.
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                ' Fifteen spans 15 to 44 days, so its results overlap those of Current and Thirty.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                ' This bucket has no upper bound, so everything 120 or more days past due falls in
                ' it.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' In this method All requires a positive count, meaning a due date strictly before
                ' today; the other methods in this region use All to mean no date filter.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) > 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None7DaysInFuture Then
                ' The -7 is added because we are pulling from today forward until 7 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -7 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None14DaysInFuture Then
                ' The -14 is added because we are pulling from today forward until 14 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -14 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None30DaysInFuture Then
                ' The -30 is added because we are pulling from today forward until 30 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -30 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture Then
                ' The -60 is added because we are pulling from today forward until 60 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -60 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If

            ' Empty unless a profile is given, so with 0 the query covers every profile.
            Dim sProfileWhereClause As String = ""
            If iProfileID <> 0 Then
                sProfileWhereClause = " AND Profile.ProfileID = " & iProfileID.ToString
            End If
            ' Each line's balance is its Amount plus every adjustment on that line, minus the
            ' payments on that line and the adjustments attached to those payments: 100 + (-10) -
            ' (50 + 5) = 35. ROUND to two places stops a residue such as 0.001 from counting as
            ' open. Distinct is needed because the line-item join repeats an invoice once per
            ' line.
            Dim sSQLForPastDueInvoiceTable As String = "Select Distinct Invoice.*, Profile.ASF, Profile.PreferredBillingMethod From Invoice Inner Join InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " & _
            "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " & _
            " Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " & _
            " Where  " & _
            "ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) <> 0 " & sProfileWhereClause & " " & sTimeWhereClause
            ' The caller runs the SQL; this method never touches the database.
            Return sSQLForPastDueInvoiceTable
        Catch Exc As Exception
            Throw Exc
        End Try
    End Function

    ''' <summary>
    ''' Returns only the tail of a FROM clause, starting at an Inner Join from Profile, so the
    ''' caller must put the SELECT list and From Profile in front of it.
    ''' </summary>
    Public Function GetAllProfilesWithPastDueInvoicesProfileFromTableSQL(ByVal PastDuePeriod As IG_Invoice.PastDuePeriod, Optional ByVal DuesInvoicesOnly As Boolean = False) As String
        Dim sTimeWhereClause As String
        Try
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' In this method All adds no date filter.
                sTimeWhereClause = ""
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None7DaysInFuture Then
                ' The -7 is added because we are pulling from today forward until 7 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -7 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None14DaysInFuture Then
                ' The -14 is added because we are pulling from today forward until 14 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -14 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None30DaysInFuture Then
                ' The -30 is added because we are pulling from today forward until 30 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -30 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture Then
                ' The -60 is added because we are pulling from today forward until 60 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -60 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            ' Appended after the date clause. Because it tests a column of the left-joined
            ' RevenueItems, lines with no matching revenue item drop out when this option is used.
            If DuesInvoicesOnly Then
                sTimeWhereClause = sTimeWhereClause & " AND (RevenueItems.DuesType = 1)"
            End If
            ' This query uses > 0 rather than <> 0, so negative (credit) balances are not counted
            ' as past due here, unlike the other aging queries.
            Dim sProfilesWithPastDueInvoicesFromTable As String = " Inner Join Invoice ON Profile.ProfileID = Invoice.ProfileID Inner Join InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " & _
            "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum  " & _
            " Where  " & _
            "ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 " & sTimeWhereClause
            Return sProfilesWithPastDueInvoicesFromTable

        Catch Exc As Exception
            Throw Exc

        End Try

    End Function

    ''' <summary>
    ''' Sums the open balances of one profile's line items in the chosen bucket, reading one balance
    ''' per row and rounding the total to cents.
    ''' </summary>
    Public Function GetPastDueAmount(ByVal ProfileID As Integer, ByVal PastDuePeriod As IG_Invoice.PastDuePeriod) As Decimal

        Dim sTimeWhereClause As String
        Try
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' All adds no date filter, so every open line of the profile is summed.
                sTimeWhereClause = ""
            End If

            ' The same balance expression is both selected and tested, unrounded, against 0, so a
            ' line balance of 0.004 is included and adds to the sum before the final rounding.
            Dim sSQLForAdjustedAmountDueAndAmountPaid As String = "Select (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) As AdjustedAmountDue From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " & _
            "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " & _
            " Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " & _
            " Where  " & _
            "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) <> 0 AND Profile.ProfileID = " & ProfileID.ToString & sTimeWhereClause
            ' Starts at 0, so a profile with no open lines returns 0.
            Dim decPastDueAmount As Decimal = 0.0

            SqlCommand1.CommandText = sSQLForAdjustedAmountDueAndAmountPaid
            SqlConnection1.Open()
            Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
            While dr.Read
                ' dr(0) is the AdjustedAmountDue column, the first and only one selected.
                decPastDueAmount = decPastDueAmount + CDec(dr(0))
            End While
            dr.Close()
            SqlConnection1.Close()
            ' Rounding happens once, on the total: line balances of 10.004 and 5.003 sum to
            ' 15.007, and 15.01 is returned.
            Return Math.Round(decPastDueAmount, 2)

        Catch Exc As Exception
            Throw Exc

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Fixed-bucket shortcuts over GetPastDueAmount for one profile; the five below follow the same
    ''' pattern.
    ''' </summary>
    Public Function GetTotalCurrentPastDueInvoiceAmount(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.Current)
    End Function

    Public Function GetTotal30DaysPastDueInvoiceAmount(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.Thirty)
    End Function

    Public Function GetTotal60DaysPastDueInvoiceAmount(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.Sixty)
    End Function

    Public Function GetTotal90DaysPastDueInvoiceAmount(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.Ninety)
    End Function

    Public Function GetTotal120DaysPastDueInvoiceAmount(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.OneHundredTwenty)
    End Function

    Public Function GetTotalOfAllPastDueInvoiceAmounts(ByVal iProfileID As Integer) As Decimal
        Return GetPastDueAmount(iProfileID, IG_Invoice.PastDuePeriod.All)
    End Function

    ''' <summary>
    ''' All-profiles version that returns a Double and adds a dues/non-dues filter; it reads through
    ''' IG_Data and adds up each row's first column.
    ''' </summary>
    Public Function GetPastDueAmount_AllProfiles(ByVal PastDuePeriod As IG_Invoice.PastDuePeriod, ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Dim dblPastDueAmount As Double = 0.0
        Dim sTimeWhereClause As String
        Dim sRevenueItemsWhereClause As String
        Try

            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' All adds no date filter in this method.
                sTimeWhereClause = ""
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None7DaysInFuture Then
                ' The -7 is added because we are pulling from today forward until 7 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -7 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None14DaysInFuture Then
                ' The -14 is added because we are pulling from today forward until 14 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -14 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None30DaysInFuture Then
                ' The -30 is added because we are pulling from today forward until 30 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -30 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture Then
                ' The -60 is added because we are pulling from today forward until 60 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -60 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            ' An AgingRevenueType outside the three cases leaves the clause as Nothing, which &
            ' joins as an empty string, so no revenue filter is applied.
            Select Case AgingRevenueType
                Case IG_Invoice.AgingRevenueType.All
                    sRevenueItemsWhereClause = ""
                Case IG_Invoice.AgingRevenueType.DuesRevenueItems
                    ' As with the dues-only option above, testing DuesType on the left-joined
                    ' table drops lines that have no revenue item, for both the dues and the
                    ' non-dues choice.
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 1 "
                Case IG_Invoice.AgingRevenueType.NonDuesRevenueItems
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 0 "
            End Select
            ' The unrounded <> 0 test matches GetPastDueAmount, but there is no profile filter and
            ' the total is not rounded.
            Dim sSQL As String = "Select (InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
           "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) As AdjustedAmountDue From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " & _
           "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " & _
           " Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " & _
           " Where  " & _
           "(InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
           "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)) <> 0 " & sRevenueItemsWhereClause & sTimeWhereClause
            Dim myData As New IG_Data("")
            myData.OpenDataReader(sSQL)
            While myData.DataReader.Read
                ' GetDouble does no conversion, so the selected expression's SQL type has to map
                ' to Double.
                dblPastDueAmount = dblPastDueAmount + myData.DataReader.GetDouble(0)
            End While
            myData.CloseDataReader()
            myData.Dispose()
        Catch Exc As Exception
            Throw Exc
        End Try
        ' Returned after the Try block, so a query with no rows gives 0.
        Return dblPastDueAmount
    End Function
    ''' <summary>
    ''' Lists the invoice number of every line item with a rounded non-zero balance in the bucket.
    ''' There is no Distinct, so an invoice with three open lines appears three times.
    ''' </summary>
    Public Function GetPastDueInvoiceNumbers_AllProfiles(ByVal PastDuePeriod As IG_Invoice.PastDuePeriod, ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As ArrayList
        Dim aryPastDueInvoiceNumbers As New ArrayList
        Dim sTimeWhereClause As String
        Dim sRevenueItemsWhereClause As String
        Try
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' All adds no date filter here, as in the other all-profile methods.
                sTimeWhereClause = ""
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None7DaysInFuture Then
                ' The -7 is added because we are pulling from today forward until 7 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -7 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None14DaysInFuture Then
                ' The -14 is added because we are pulling from today forward until 14 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -14 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None30DaysInFuture Then
                ' The -30 is added because we are pulling from today forward until 30 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -30 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture Then
                ' The -60 is added because we are pulling from today forward until 60 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -60 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            Select Case AgingRevenueType
                Case IG_Invoice.AgingRevenueType.All
                    sRevenueItemsWhereClause = ""
                Case IG_Invoice.AgingRevenueType.DuesRevenueItems
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 1 "
                Case IG_Invoice.AgingRevenueType.NonDuesRevenueItems
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 0 "
            End Select
            ' Selects InvoiceLineItem.InvoiceNum, one row per matching line, under the same
            ' ROUND(..., 2) <> 0 balance test as GetPastDueInvoiceTableSQL.
            Dim sSQL As String = "Select InvoiceLineItem.InvoiceNum From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " & _
            "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " & _
            " Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " & _
            " Where " & _
            "ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) <> 0 " & sRevenueItemsWhereClause & sTimeWhereClause
            Dim myData As New IG_Data("")
            myData.OpenDataReader(sSQL)
            While myData.DataReader.Read
                ' GetInt32 reads the invoice number without conversion.
                aryPastDueInvoiceNumbers.Add(myData.DataReader.GetInt32(0))
            End While
            myData.CloseDataReader()
            myData.Dispose()

        Catch Exc As Exception
            Throw Exc

        End Try

        ' When nothing matches, an empty ArrayList is returned rather than Nothing.
        Return aryPastDueInvoiceNumbers

    End Function

    ''' <summary>
    ''' Returns the distinct profile IDs that have at least one open line in the bucket, across all
    ''' profiles.
    ''' </summary>
    Public Function GetPastDueProfileIDs_AllProfiles(ByVal PastDuePeriod As IG_Invoice.PastDuePeriod, ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As ArrayList
        Dim aryPastDueProfileIDs As New ArrayList
        Dim sTimeWhereClause As String
        Dim sRevenueItemsWhereClause As String
        Try
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Current Then
                ' In this method Current covers 0 to 29 days only, so invoices not yet due are
                ' left out, unlike the Current clause in the other aging methods.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 0 AND DateDiff(day, Invoice.DateDue, GetDate()) < 30) "
            End If

            If PastDuePeriod = IG_Invoice.PastDuePeriod.Fifteen Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 15 AND DateDiff(day, Invoice.DateDue, GetDate()) < 45) "
            End If

            If PastDuePeriod = IG_Invoice.PastDuePeriod.Thirty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 30 AND DateDiff(day, Invoice.DateDue, GetDate()) < 60) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Sixty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 60 AND DateDiff(day, Invoice.DateDue, GetDate()) < 90) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.Ninety Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 90 AND DateDiff(day, Invoice.DateDue, GetDate()) < 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.OneHundredTwenty Then
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= 120) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.All Then
                ' All adds no date filter.
                sTimeWhereClause = ""
            End If

            If PastDuePeriod = IG_Invoice.PastDuePeriod.None7DaysInFuture Then
                ' The -7 is added because we are pulling from today forward until 7 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -7 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None14DaysInFuture Then
                ' The -14 is added because we are pulling from today forward until 14 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -14 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None30DaysInFuture Then
                ' The -30 is added because we are pulling from today forward until 30 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -30 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If
            If PastDuePeriod = IG_Invoice.PastDuePeriod.None60DaysInFuture Then
                ' The -60 is added because we are pulling from today forward until 60 days in
                'the future, but we need to show the records that where passed due one, two, three, four, five, six days ago because those invoices where already past due.
                sTimeWhereClause = " AND (DateDiff(day, Invoice.DateDue, GetDate()) >= -60 AND DateDiff(day, Invoice.DateDue, GetDate()) <= 0) "
            End If

            Select Case AgingRevenueType
                Case IG_Invoice.AgingRevenueType.All
                    sRevenueItemsWhereClause = ""
                Case IG_Invoice.AgingRevenueType.DuesRevenueItems
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 1 "
                Case IG_Invoice.AgingRevenueType.NonDuesRevenueItems
                    sRevenueItemsWhereClause = " AND RevenueItems.DuesType = 0 "
            End Select

            ' Distinct reduces a profile with many open lines or invoices to a single entry.
            Dim sSQL As String = "Select Distinct Invoice.ProfileID From Invoice Inner Join InvoiceLineItem ON Invoice.InvoicenUm = InvoiceLineItem.InvoiceNum " & _
            "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " & _
            " Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " & _
            " Where " & _
            "ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) - (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) + " & _
            "ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) <> 0 " & sRevenueItemsWhereClause & sTimeWhereClause


            Dim myData As New IG_Data("")
            myData.OpenDataReader(sSQL)
            While myData.DataReader.Read
                aryPastDueProfileIDs.Add(myData.DataReader.GetInt32(0))
            End While
            myData.CloseDataReader()
            myData.Dispose()

        Catch Exc As Exception
            Throw Exc

        End Try
        ' Empty when no profile qualifies.
        Return aryPastDueProfileIDs

    End Function

    ''' <summary>
    ''' Fixed-bucket shortcuts over GetPastDueAmount_AllProfiles with the revenue filter passed
    ''' through; the ...InFuture variants below total the balances coming due within the next 7, 14,
    ''' 30 or 60 days.
    ''' </summary>
    Public Function GetTotalCurrentPastDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.Current, AgingRevenueType)
    End Function

    Public Function GetTotal30DaysPastDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.Thirty, AgingRevenueType)
    End Function

    Public Function GetTotal60DaysPastDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.Sixty, AgingRevenueType)
    End Function

    Public Function GetTotal90DaysPastDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.Ninety, AgingRevenueType)
    End Function

    Public Function GetTotal120DaysPastDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.OneHundredTwenty, AgingRevenueType)
    End Function

    Public Function GetTotalOfAllPastDueInvoiceAmounts_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.All, AgingRevenueType)
    End Function

    Public Function GetTotal7DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.None7DaysInFuture, AgingRevenueType)
    End Function

    Public Function GetTotal14DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.None14DaysInFuture, AgingRevenueType)
    End Function

    Public Function GetTotal30DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.None30DaysInFuture, AgingRevenueType)
    End Function

    Public Function GetTotal60DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(ByVal AgingRevenueType As IG_Invoice.AgingRevenueType) As Double
        Return GetPastDueAmount_AllProfiles(IG_Invoice.PastDuePeriod.None60DaysInFuture, AgingRevenueType)
    End Function

    ''' <summary>
    ''' Creates an empty invoice for a profile, addressed from the profile's data, inserts it in its
    ''' own transaction and then opens the invoice editor on it as an MDI child of the given form.
    ''' </summary>
    Public Sub CreateNewInvoiceRecord(ByVal MdiParentForm As Form, ByVal iProfileID As Integer, ByVal iPledgeID As Integer)
        Dim sBillToName, sAddress1, sAddress2, sCity, sState, sZip, sZipExt, sShipToName, sShipAddress1, sShipAddress2, sShipCity, sShipState, sShipZip, sShipZipExt, sAttention As String
        ' Every field starts empty, so a profile ID of 0 or less, or a profile with no row, gives
        ' an invoice with blank bill-to and ship-to fields.
        sBillToName = ""
        sAddress1 = ""
        sAddress2 = ""
        sCity = ""
        sState = ""
        sZip = ""
        sZipExt = ""
        sShipToName = ""
        sShipAddress1 = ""
        sShipAddress2 = ""
        sShipCity = ""
        sShipState = ""
        sShipZip = ""
        sShipZipExt = ""
        sAttention = ""
        ' Stays 0 unless a main-contact relation with a non-blank name is found.
        Dim iCommunicateWithProfileID As Integer = 0
        Dim myTransaction As SqlTransaction
        ' All three lookups are skipped for a profile ID of 0 or less.
        If iProfileID > 0 Then
            ' First source: the profile row itself, copied to both bill-to and ship-to, with
            ' ReportName used as both names.
            SqlCommand1.CommandText = "Select * From Profile Where ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
            While dr.Read
                sBillToName = dr("ReportName").ToString
                sAddress1 = dr("Address1").ToString
                sAddress2 = dr("Address2").ToString
                sCity = dr("City").ToString
                sState = dr("State").ToString
                sZip = dr("Zip").ToString
                sZipExt = dr("ZipExt").ToString
                sShipToName = dr("ReportName").ToString
                sShipAddress1 = dr("Address1").ToString
                sShipAddress2 = dr("Address2").ToString
                sShipCity = dr("City").ToString
                sShipState = dr("State").ToString
                sShipZip = dr("Zip").ToString
                sShipZipExt = dr("ZipExt").ToString
            End While
            dr.Close()
            SqlConnection1.Close()
            ' Second source: an address whose type is flagged BillingDefault replaces the address
            ' lines taken from the profile, but not the names. If several such rows exist the last
            ' one read wins; if none exist the profile's own address stays.
            SqlCommand1.CommandText = "Select Address1, Address2, City, State, Zip, ZipExt From ProfileAddress Inner Join AddressType On ProfileAddress.AddressType = AddressType.AddressType Where AddressType.BillingDefault = 1 AND ProfileAddress.ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr1 As SqlDataReader = SqlCommand1.ExecuteReader
            While dr1.Read
                sAddress1 = dr1("Address1").ToString
                sAddress2 = dr1("Address2").ToString
                sCity = dr1("City").ToString
                sState = dr1("State").ToString
                sZip = dr1("Zip").ToString
                sZipExt = dr1("ZipExt").ToString
                sShipAddress1 = dr1("Address1").ToString
                sShipAddress2 = dr1("Address2").ToString
                sShipCity = dr1("City").ToString
                sShipState = dr1("State").ToString
                sShipZip = dr1("Zip").ToString
                sShipZipExt = dr1("ZipExt").ToString
            End While
            dr1.Close()
            SqlConnection1.Close()

            ' Columns are read by position, so the alias on the second column has no effect:
            ' column 0 is the related profile's name with NULL turned into '', and column 1 is its
            ' ProfileID.
            SqlCommand1.CommandText = "Select ISNULL(ReportName, ''), Profile.ProfileID as ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelprofileID = profile.profileiD Where MainContact = 1 and ProfileRelations.ProfileID = " & iProfileID.ToString
            SqlConnection1.Open()
            Dim dr3 As SqlDataReader = SqlCommand1.ExecuteReader
            While dr3.Read
                ' Blank names are skipped. Among several main contacts, the last non-blank one
                ' read sets both Attention and CommunicateWithProfileID.
                If dr3.GetString(0).Trim <> "" Then
                    sAttention = dr3.GetString(0).Trim
                    iCommunicateWithProfileID = dr3.GetInt32(1)
                End If
            End While
            dr3.Close()
            SqlConnection1.Close()

        End If
        SqlConnection1.Open()
        ' The insert runs in a transaction on this component's own connection. ReadUncommitted
        ' lets reads inside that transaction see uncommitted rows from other sessions.
        myTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        ' A separate IG_Invoice holds the new invoice's fields, while this instance only supplies
        ' the connection and transaction; the setters quote each text value as they store it.
        Dim myInvoice As New IG_Invoice

        Try
            myInvoice.ProfileID = iProfileID
            myInvoice.BillToName = sBillToName
            myInvoice.BillToAddress1 = sAddress1
            myInvoice.BillToAddress2 = sAddress2
            myInvoice.BillToCity = sCity
            myInvoice.BillToState = sState
            myInvoice.BillToZip = sZip
            myInvoice.BillToZipExt = sZipExt
            myInvoice.ShipToName = sShipToName
            myInvoice.ShipToAddress1 = sShipAddress1
            myInvoice.ShipToAddress2 = sShipAddress2
            myInvoice.ShipToCity = sShipCity
            myInvoice.ShipToState = sShipState
            myInvoice.ShipToZip = sShipZip
            myInvoice.ShipToZipExt = sShipZipExt
            myInvoice.Attention = sAttention
            myInvoice.CommunicateWithProfileID = iCommunicateWithProfileID
            ' The due, created and changed dates are all set to today's short date, so a new
            ' invoice starts with a day count of 0.
            myInvoice.DateDue = Date.Today.ToShortDateString
            myInvoice.DateCreated = Date.Today.ToShortDateString
            myInvoice.DateChanged = Date.Today.ToShortDateString
            ' ChangedBy takes the application user name, while the audit inside InsertInvoice
            ' records the user number.
            myInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            ' InsertInvoice writes the new identity into myInvoice.InvoiceNumber, which the form
            ' query below depends on.
            myInvoice.InsertInvoice(SqlConnection1, myTransaction)
            ' The commit happens only after both the insert and its audit have succeeded.
            myTransaction.Commit()

        Catch Exc As Exception
            'Roll back the transaction when the insert fails
            IG_SQLTransaction.RollBackTransaction(myTransaction, Exc)

        Finally
            ' Closes the connection whether the insert was committed or rolled back.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        ' The editor is opened in edit mode with the pledge ID and a query for the new invoice
        ' number; it does not reuse this component.
        Dim myInvoiceForm As New frmInvoicesMain
        myInvoiceForm.MdiParent = MdiParentForm
        myInvoiceForm.PledgeID = iPledgeID
        myInvoiceForm.WindowState = FormWindowState.Maximized
        myInvoiceForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
        ' The form receives its record selection as SQL text.
        myInvoiceForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum = " & myInvoice.InvoiceNumber.ToString
        myInvoiceForm.ClearAttentionTo()
        myInvoiceForm.ShowInSelvaTix()
        myInvoice = Nothing

    End Sub

    ''' <summary>
    ''' Stores one message on every listed invoice. The message is quoted with apostrophes doubled,
    ''' so Don't pay becomes 'Don''t pay'.
    ''' </summary>
    Public Sub SetInvoiceNotificationMessage(ByVal InvoiceNumbers As ArrayList, ByVal NotificationMessage As String)

        Try
            Dim myData As New IG_Data("")
            ' The helper produces the text placed inside the IN list below.
            Dim sCommaSeperatedInvoiceNumbers As String = myData.ConvertArraylistToCommaSeperatedString(InvoiceNumbers)
            Dim sNotificationMessage As String = "'" & NotificationMessage.Replace("'", "''") & "'"
            Dim sSQL As String = "Update Invoice Set NotificationMessage = " & sNotificationMessage & " Where InvoiceNum in (" & sCommaSeperatedInvoiceNumbers & ")"
            myData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            myData.Dispose()
        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub

    ''' <summary>
    ''' Writes True as 1 and False as 0 to ShowMessage on every listed invoice.
    ''' </summary>
    Public Sub SetInvoiceNotificatioShowMessageValue(ByVal InvoiceNumbers As ArrayList, ByVal Value As Boolean)

        Try
            Dim myData As New IG_Data("")
            Dim sCommaSeperatedInvoiceNumbers As String = myData.ConvertArraylistToCommaSeperatedString(InvoiceNumbers)
            Dim iValue As Integer = 0
            If Value Then
                iValue = 1
            End If
            Dim sSQL As String = "Update Invoice Set ShowMessage = " & iValue.ToString & " Where InvoiceNum in (" & sCommaSeperatedInvoiceNumbers & ")"
            myData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            myData.Dispose()
        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub

    ''' <summary>
    ''' Same 1/0 pattern as above, applied to ShowPayLink.
    ''' </summary>
    Public Sub SetInvoiceNotificatioShowPayLinkValue(ByVal InvoiceNumbers As ArrayList, ByVal Value As Boolean)

        Try
            Dim myData As New IG_Data("")
            Dim sCommaSeperatedInvoiceNumbers As String = myData.ConvertArraylistToCommaSeperatedString(InvoiceNumbers)
            Dim iValue As Integer = 0
            If Value Then
                iValue = 1
            End If
            Dim sSQL As String = "Update Invoice Set ShowPayLink = " & iValue.ToString & " Where InvoiceNum in (" & sCommaSeperatedInvoiceNumbers & ")"
            myData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            myData.Dispose()

        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub
    ''' <summary>
    ''' Same 1/0 pattern, applied to DisableAccess.
    ''' </summary>
    Public Sub SetInvoiceNotificationDisableAccessValue(ByVal InvoiceNumbers As ArrayList, ByVal Value As Boolean)

        Try
            Dim myData As New IG_Data("")
            Dim sCommaSeperatedInvoiceNumbers As String = myData.ConvertArraylistToCommaSeperatedString(InvoiceNumbers)
            Dim iValue As Integer = 0
            If Value Then
                iValue = 1
            End If
            Dim sSQL As String = "Update Invoice Set DisableAccess = " & iValue.ToString & " Where InvoiceNum in (" & sCommaSeperatedInvoiceNumbers & ")"
            myData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            myData.Dispose()
        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub

    ''' <summary>
    ''' Marks one invoice as sent with its tracking number, sent date and sender, and stamps who
    ''' changed it and on what date.
    ''' </summary>
    Public Sub UpdateTrackingInformation(ByVal InvoiceNumber As Integer, ByVal SentDate As Date, ByVal TrackingNumber As String, ByVal SentBy As String, ByVal ChangedBy As String)

        Try
            Dim myData As New IG_Data("")
            Dim InvoiceNum As Integer = InvoiceNumber
            ' Dates are written as short-date text, in a format that follows the thread culture
            ' set in InitializeComponent.
            Dim sSentDate As String = "'" & SentDate.ToShortDateString & "'"
            ' Each text value is quoted with apostrophes doubled, the same way the property
            ' setters do it.
            Dim sTrackingNumber As String = "'" & TrackingNumber.Replace("'", "''") & "'"
            Dim sSentBy As String = "'" & SentBy.Replace("'", "''") & "'"
            Dim sChangedBy As String = "'" & ChangedBy.Replace("'", "''") & "'"

            ' DateChanged gets today's date with no time, unlike UpdateInvoiceDateDue, which
            ' writes the full date and time.
            Dim sDateChanged As String = "'" & Date.Now.ToShortDateString & "'"
            Dim sSQL As String = "Update Invoice Set InvoiceSent = 1, TrackingNumber = " & sTrackingNumber & ", DateSent = " & sSentDate & _
                                 ", SentBy = " & sSentBy & ", ChangedBy = " & sChangedBy & ", DateChanged = " & sDateChanged & " Where InvoiceNum = " _
                                 & InvoiceNum.ToString

            myData.ExecuteUpdateCommand(sSQL, Nothing, Nothing)
            myData.Dispose()
        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub

    ''' <summary>
    ''' Changes the due date of an unposted invoice; the posted check and the update both run on the
    ''' caller's connection and transaction.
    ''' </summary>
    Public Sub UpdateInvoiceDateDue(ByVal iInvoiceNum As Integer, ByVal DateDue As Date, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)

        Try
            Dim myData As New IG_Data("")
            Dim sSQLIsPosted As String
            sSQLIsPosted = "Select Invoice.Posted From Invoice Where InvoiceNum = " & iInvoiceNum.ToString
            ' The posted flag is read inside the same transaction as the update, so a change made
            ' earlier in that transaction is seen here.
            Dim blnIsPosted As Boolean = CBool(myData.ExecuteScalarCommand(sSQLIsPosted, IG_Data.ExpectedType.BooleanType, TransactionConnection, TransactionObject))
            ' A posted invoice aborts the change before any update runs.
            If blnIsPosted Then
                Throw New Exception("You cannot update a posted invoice's date due.")
            End If
            ' Moving DateDue also moves the invoice between aging buckets, because every bucket
            ' measures from this column.
            Dim sSQL As String = "Update Invoice Set DateDue = '" & DateDue.ToShortDateString & "', DateChanged = '" & System.DateTime.Now.ToString & "', ChangedBy = '" & WC_ApplicationManager.ApplicationInstance.WC_Username.Replace("'", "''") & "' Where InvoiceNum = " & iInvoiceNum.ToString
            myData.ExecuteUpdateCommand(sSQL, TransactionConnection, TransactionObject)
            myData.Dispose()

        Catch Exc As Exception
            Throw Exc
        End Try

    End Sub

    ''' <summary>
    ''' Prints or previews the invoice report for the listed invoice numbers by passing a where
    ''' clause as a report parameter.
    ''' </summary>
    Public Sub PrintInvoices(ByVal aryInvoiceNumbers As ArrayList, ByVal PrintDirectly As Boolean)
        Try
            Dim sInvoiceNumbersWhereClause As String = ""
            For Each iInvoiceNumber As Integer In aryInvoiceNumbers
                ' Builds a comma-separated list: for 12 and 15 the result is 12,15, and the clause
                ' below becomes Invoice.InvoiceNum in (12,15).
                If sInvoiceNumbersWhereClause.Trim = "" Then
                    sInvoiceNumbersWhereClause = iInvoiceNumber.ToString
                Else
                    sInvoiceNumbersWhereClause = sInvoiceNumbersWhereClause & "," & iInvoiceNumber.ToString
                End If
            Next
            sInvoiceNumbersWhereClause = " Invoice.InvoiceNum in (" & sInvoiceNumbersWhereClause & ")"



            Dim myParameterArray As New ArrayList
            ' The report path is relative and begins with a backslash.
            Dim sReportName As String = "\Reports\Revenue_InvoicesWhereClauseParam.rpt"
            ' Each parameter is an object array holding the parameter name, an empty second
            ' element and the value.
            myParameterArray.Add(New Object() {"WhereClause", "", sInvoiceNumbersWhereClause})

            ' PrintDirectly is passed through, and the skipped optional arguments take their
            ' defaults.
            WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(sReportName, myParameterArray, , , PrintDirectly)
        Catch Exc As Exception
            Throw Exc
        End Try
    End Sub
#End Region

End Class
