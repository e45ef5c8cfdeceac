' Holds one unapplied-payment record and reads or writes it with SQL built by joining its fields
' into the statement text. SqlCommand1 starts bound to SqlConnection1, whose connection string
' comes from the application manager. The insert, delete and apply methods repoint SqlCommand1 at
' the caller's connection and transaction, so their writes commit or roll back with the caller's
' work. Batch deletion reads IDs on this component's command, then deletes each one through a new
' instance inside the caller's transaction. SqlCommand1 is shared by every method and keeps
' whatever Connection and Transaction the previous call gave it, so the order of calls on one
' instance matters.
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading


Public Class IG_UnappliedPayment
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor, then registers with the container, so disposing the
    ''' container disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' InitializeComponent never assigns components, so it stays Nothing and only the base
        ' dispose runs.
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent below sets the thread culture to en-US, so mdec_Amount.ToString writes
    ''' 12.5 rather than 12,5 into the SQL. It also reads the connection string once, when the
    ''' component is built.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString


    End Sub

#End Region

    'Class variables
    Private mint_UnappliedPaymentID As Integer = 0
    Private mint_InvoiceNum As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Like the other quoted string fields, this starts as an empty SQL literal, so an unset
    ''' property still fits into the INSERT.
    ''' </summary>
    Private mstr_PaymentDate As String = "''"
    Private mstr_PaymentType As String = "''"
    Private mint_PaymentTypeID As Integer = 0
    Private mstr_Notes As String = "''"
    Private mstr_Refno As String = "''"
    ''' <summary>
    ''' Goes into the SQL through ToString, so its decimal separator depends on the thread culture
    ''' set in InitializeComponent.
    ''' </summary>
    Private mdec_Amount As Decimal = 0.0
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_CheckNum As String = "''"
    Private mstr_ChangedBy As String = "''"
    ''' <summary>
    ''' Defaults to 0 and is used only by PostUnappliedPayment; the INSERT leaves Posted to the
    ''' table.
    ''' </summary>
    Private mint_Posted As Integer
    ''' <summary>
    ''' Unlike the other string fields, this starts as Nothing rather than a quoted literal, so
    ''' DatePosted must be assigned before PostUnappliedPayment puts it into the statement.
    ''' </summary>
    Private mstr_DatePosted As String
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
    ''' <summary>
    ''' DeleteUnappliedPayment treats any stored value above 0 as applied to an invoice payment.
    ''' </summary>
    Private mint_AppliedToPaymentID As Integer = 0
    Private mstr_PostedBy As String = "''"

    Public Property PostedBy() As String
        Get
            Return mstr_PostedBy
        End Get
        Set(ByVal Value As String)
            ' Each string setter stores the value wrapped in single quotes with any embedded
            ' quotes doubled, so O'Brien is kept as 'O''Brien', and the getter returns that quoted
            ' form.
            mstr_PostedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property InvoiceNum() As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(ByVal Value As Integer)
            mint_InvoiceNum = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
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

    Public Property Amount() As Decimal
        Get
            Return mdec_Amount
        End Get
        Set(ByVal Value As Decimal)
            mdec_Amount = Value
        End Set
    End Property

    Public Property CheckNum() As String
        Get
            Return mstr_CheckNum
        End Get
        Set(ByVal Value As String)
            mstr_CheckNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentTypeID = Value
        End Set
    End Property

    Public Property PaymentType() As String
        Get
            Return mstr_PaymentType
        End Get
        Set(ByVal Value As String)
            mstr_PaymentType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PaymentDate() As String
        Get
            Return mstr_PaymentDate
        End Get
        Set(ByVal Value As String)
            mstr_PaymentDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Refno() As String
        Get
            Return mstr_Refno
        End Get
        Set(ByVal Value As String)
            mstr_Refno = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Posted() As Integer
        Get
            Return mint_Posted
        End Get
        Set(ByVal Value As Integer)
            mint_Posted = Value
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

    Public Property CreditCardNumber() As String
        Get
            Return mstr_CreditCardNum
        End Get
        Set(ByVal Value As String)
            mstr_CreditCardNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ValidThrough() As String
        Get
            Return mstr_ValidThrough
        End Get
        Set(ByVal Value As String)
            mstr_ValidThrough = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property NameOnCard() As String
        Get
            Return mstr_NameOnCard
        End Get
        Set(ByVal Value As String)
            mstr_NameOnCard = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingAddress1() As String
        Get
            Return mstr_BillingAddress1
        End Get
        Set(ByVal Value As String)
            mstr_BillingAddress1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingAddress2() As String
        Get
            Return mstr_BillingAddress2
        End Get
        Set(ByVal Value As String)
            mstr_BillingAddress2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingCity() As String
        Get
            Return mstr_BillingCity
        End Get
        Set(ByVal Value As String)
            mstr_BillingCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingState() As String
        Get
            Return mstr_BillingState
        End Get
        Set(ByVal Value As String)
            mstr_BillingState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingZip() As String
        Get
            Return mstr_BillingZip
        End Get
        Set(ByVal Value As String)
            mstr_BillingZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BillingZipExt() As String
        Get
            Return mstr_BillingZipExt
        End Get
        Set(ByVal Value As String)
            mstr_BillingZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PIN() As String
        Get
            Return mstr_PIN
        End Get
        Set(ByVal Value As String)
            mstr_PIN = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PhoneNum() As String
        Get
            Return mstr_PhoneNum
        End Get
        Set(ByVal Value As String)
            mstr_PhoneNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PaymentSource() As String
        Get
            Return mstr_PaymentSource
        End Get
        Set(ByVal Value As String)
            mstr_PaymentSource = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property BatchCreation() As String
        Get
            Return mstr_BatchCreation
        End Get
        Set(ByVal Value As String)
            mstr_BatchCreation = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property ApplyDate() As String
        Get
            Return mstr_ApplyDate
        End Get
        Set(ByVal Value As String)
            mstr_ApplyDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AppliedToPaymentID() As Integer
        Get
            Return mint_AppliedToPaymentID
        End Get
        Set(ByVal Value As Integer)
            mint_AppliedToPaymentID = Value
        End Set
    End Property

    Public Function InsertUnappliedPayment(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            ' An unset PaymentType, or one set to an empty string, is stored as the two-quote
            ' literal, so the check stops the insert before any SQL runs.
            If Trim(mstr_PaymentType) = "''" Then
                Throw New Exception("Please select an Payment Type")
            End If

            Dim strSQL As String

            ' The 27 columns and 27 values must stay in the same order. Posted, DatePosted and
            ' PostedBy are not inserted and are written later by PostUnappliedPayment.
            strSQL = " INSERT INTO UnappliedPayments(InvoiceNumber, PaymentDate, ProfileID, PaymentTypeID, PaymentType, " & _
                     "Amount, Refno, Notes, DateCreated, DateChanged, ChangedBy, CheckNum, CC_CreditCardNum, " & _
                     "CC_ValidThrough, CC_NameOnCard, CC_BillingAddress1, CC_BillingAddress2, CC_BillingCity, " & _
                     "CC_BillingState, CC_BillingZip, CC_BillingZipExt, CC_PIN, CC_PhoneNum, Batch_Creation, " & _
                     "Batch_Posting, ApplyDate, AppliedToPaymentID)" & _
                     "VALUES(" & mint_InvoiceNum.ToString() & ", " & _
                     mstr_PaymentDate & ", " & _
                     mint_ProfileID.ToString & ", " & _
                     mint_PaymentTypeID.ToString() & ", " & _
                     mstr_PaymentType & ", " & _
                     mdec_Amount.ToString() & ", " & _
                     mstr_Refno & ", " & _
                     mstr_Notes & ", " & _
                     mstr_DateCreated & ", " & _
                     mstr_DateChanged & ", " & _
                     mstr_ChangedBy & ", " & _
                     mstr_CheckNum & ", " & _
                      mstr_CreditCardNum & ", " & _
                      mstr_ValidThrough & ", " & _
                      mstr_NameOnCard & ", " & _
                      mstr_BillingAddress1 & ", " & _
                      mstr_BillingAddress2 & ", " & _
                      mstr_BillingCity & ", " & _
                      mstr_BillingState & ", " & _
                      mstr_BillingZip & ", " & _
                      mstr_BillingZipExt & ", " & _
                      mstr_PIN & ", " & _
                      mstr_PhoneNum & ", " & _
                      mstr_BatchCreation & ", " & _
                      mstr_BatchPosting & ", " & _
                      mstr_ApplyDate & ", " & _
                      mint_AppliedToPaymentID.ToString & ")"


            ' Transaction and Connection both come from the caller, so the insert is part of the
            ' caller's transaction and this component's own connection is not opened.
            SqlCommand1.CommandText = strSQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            Dim strError As String = ""

            ' Runs on the same connection and transaction as the insert and reads the last
            ' identity value generated there. Storing it in mint_UnappliedPaymentID lets a later
            ' Delete or Post on this instance target the new row.
            SqlCommand1.CommandText = "Select @@Identity"

            mint_UnappliedPaymentID = CInt(SqlCommand1.ExecuteScalar)


            Return "Unapplied Payment Saved - ID " & mint_UnappliedPaymentID.ToString

        Catch ex As Exception

            Throw ex
        End Try


    End Function

    Public Function DeleteUnappliedPayment(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            ' Requires an ID of at least 1, so an instance whose ID was never set or inserted is
            ' rejected before any query.
            If mint_UnappliedPaymentID < 1 Then
                Throw New Exception("Please have a valid Payment ID to delete")
            End If

            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            'Can't have posted unapplied payments
            SqlCommand1.CommandText = "Select Top 1 UnappliedPaymentID From UnappliedPayments Where Posted = 1 AND UnappliedPaymentID = " & mint_UnappliedPaymentID.ToString

            ' When no posted row matches, ExecuteScalar returns Nothing and CInt turns it into 0,
            ' so unposted or missing IDs pass this check.
            Dim intUnappliedPaymentID As Integer = CInt(SqlCommand1.ExecuteScalar)

            If intUnappliedPaymentID > 0 Then Throw New Exception("You cannot delete an unapplied payment that has been posted")

            'Can't have applied unapplied payments
            SqlCommand1.CommandText = "Select Top 1 AppliedToPaymentID From UnappliedPayments Where  UnappliedPaymentID = " & mint_UnappliedPaymentID.ToString

            ' As above, a missing row gives 0; a stored AppliedToPaymentID above 0 blocks the
            ' delete.
            Dim intAppliedToPaymentID As Integer = CInt(SqlCommand1.ExecuteScalar)

            If intAppliedToPaymentID > 0 Then Throw New Exception("You cannot delete an unapplied payment that has been applied to an invoice payment")

            Dim strSQL As String

            strSQL = " Delete From UnappliedPayments" & _
                     " Where UnappliedPaymentID = " & mint_UnappliedPaymentID.ToString


            ' Transaction is still the one assigned before the checks, so the delete runs inside
            ' the caller's transaction along with them.
            SqlCommand1.CommandText = strSQL
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            Return "Unapplied Payment Deleted"

        Catch ex As Exception

            Throw ex
        End Try


    End Function

    Public Function DeleteUnappliedPaymentByCreationBatchNumber(ByVal sBatchNumber As String, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String

        'This function deletes all unapplied payments with a given creation batch number
        Try
            ' Closing first lets the Open below start from a known state even if an earlier call
            ' left the connection open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            ' Only unposted rows are selected, so posted rows in the batch are left alone. The
            ' reader runs on SqlCommand1's current connection, which is SqlConnection1 unless an
            ' earlier call on this instance repointed it.
            SqlCommand1.CommandText = "select UnappliedPaymentID, Batch_Creation from UnappliedPayments where Posted = 0 AND ltrim(rtrim(batch_creation)) = @BatchNumber"
            SqlCommand1.Parameters.Clear()
            ' Both sides are trimmed, so an argument of " B12 " matches a stored "B12 ".
            SqlCommand1.Parameters.AddWithValue("@BatchNumber", Trim(sBatchNumber))
            Dim dataread As IDataReader
            Dim iCount As Integer = 0
            ' IDs are buffered so the reader is closed before any delete runs.
            Dim arr As New ArrayList

            SqlConnection1.Open()
            dataread = SqlCommand1.ExecuteReader
            While dataread.Read
                iCount = iCount + 1
                arr.Add(CInt(dataread.Item("UnappliedPaymentID")))
            End While
            dataread.Close()
            ' Clearing the parameter keeps @BatchNumber from being sent with later commands on
            ' SqlCommand1.
            SqlCommand1.Parameters.Clear()
            ' A batch with no unposted rows is reported as an exception rather than as zero
            ' deletions.
            If iCount = 0 Then
                Throw New Exception("There are no unposted payments with the creation batch number " & sBatchNumber)
            End If

            ' Each row is deleted through a new instance so the posted and applied checks run for
            ' every ID. The first failure throws out of the loop; earlier deletes stay in the
            ' caller's transaction for the caller to commit or roll back.
            For Each Str As Integer In arr
                Dim objDonationPayment As New IG_UnappliedPayment
                objDonationPayment.UnappliedPaymentID = Str

                objDonationPayment.DeleteUnappliedPayment(TransactionConnection, TransactionObject)

                objDonationPayment = Nothing

            Next

            Return "Unposted Unapplied Payment entries for batch & " & sBatchNumber & " have been Deleted"

        Catch ex As Exception

            Throw ex

        Finally
            ' Runs on success and on failure, so this component's connection is never left open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

    ''' <summary>
    ''' Works in two modes: with no connection it opens and uses SqlConnection1, otherwise it joins
    ''' the caller's connection and transaction.
    ''' </summary>
    Public Function PostUnappliedPayment(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            If mint_UnappliedPaymentID < 1 Then
                Throw New Exception("Please have a valid Unapplied PaymentID to Post")
            End If


            If TransactionConnection Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                ' Standalone mode relies on SqlCommand1 still pointing at SqlConnection1, which
                ' holds for an instance that no earlier call has repointed.
                SqlConnection1.Open()
            Else
                SqlCommand1.Transaction = TransactionObject
                SqlCommand1.Connection = TransactionConnection
            End If


            Dim strSQL As String
            ' For ID 42 with Posted set to 1, this reads Set Posted = 1, DatePosted = ...,
            ' PostedBy = ..., Batch_Posting = ... Where UnappliedPaymentID = 42.
            strSQL = " Update UnappliedPayments" & _
                     " Set Posted = " & mint_Posted.ToString & ", DatePosted = " & mstr_DatePosted & ", PostedBy = " & mstr_PostedBy & ", Batch_Posting = " & mstr_BatchPosting & _
                     " Where UnappliedPaymentID = " & mint_UnappliedPaymentID.ToString

            SqlCommand1.CommandText = strSQL
            SqlCommand1.ExecuteNonQuery()

            If TransactionConnection Is Nothing Then

                SqlConnection1.Close()

            End If

            Return "Unapplied Payment " & mint_UnappliedPaymentID.ToString & " Posted"

        Catch ex As Exception

            ' Unlike the other methods, errors come back as the exception message instead of being
            ' thrown, so callers must compare the returned text against the success message
            ' "Unapplied Payment 42 Posted".
            Return ex.Message
        Finally
            ' Runs in both modes; in transaction mode the command used the caller's connection, so
            ' that connection stays open.
            SqlConnection1.Close()

        End Try

    End Function

    Public Function GetUnappliedPaymentsForProfile(ByVal iProfileID As Integer) As Decimal

        Try

            'Sum up unapplied payments
            Dim sSQL As String
            Dim data As SqlDataReader
            Dim dTotalUnappliedPayments As Decimal
            dTotalUnappliedPayments = 0.0
            Dim iTable As Integer = 0
            Dim bMoreResults As Boolean = True

            ' Two statements run in one batch: the total of the profile's unapplied payments, and
            ' the total of its adjustments linked to any unapplied payment. Each total is rounded
            ' on its own before the two are added.
            sSQL = " Select ROUND(sum(Amount), 2) from UnappliedPayments" & _
                        " Where ProfileID = " & iProfileID.ToString

            sSQL = sSQL & "; Select ROUND(sum(AdjustmentAmount), 2) From Adjustments Where UnappliedPaymentID <> 0 AND ProfileID = " & iProfileID.ToString

            SqlCommand1.CommandText = sSQL
            ' The reader uses SqlCommand1's current connection, which is SqlConnection1 unless an
            ' earlier call on this instance repointed it.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            data = SqlCommand1.ExecuteReader()

            ' iTable counts result sets, 0 for payments and 1 for adjustments. Both branches add
            ' to the same total, so payments of 100 and 50.255 (rounded to 150.26) plus
            ' adjustments of -25 return 125.26.
            While bMoreResults

                While data.Read()
                    If iTable = 0 Then
                        ' A SUM over no rows comes back as NULL, so it is skipped; a profile with
                        ' no rows at all returns 0.
                        If Not data.IsDBNull(0) Then dTotalUnappliedPayments = dTotalUnappliedPayments + CDec(data(0))
                    End If
                    If iTable = 1 Then
                        If Not data.IsDBNull(0) Then dTotalUnappliedPayments = dTotalUnappliedPayments + CDec(data(0))
                    End If

                End While
                bMoreResults = data.NextResult
                iTable = iTable + 1

            End While

            data.Close()
            SqlConnection1.Close()

            Return dTotalUnappliedPayments

        Catch ex As Exception

            Throw (ex)

        End Try

    End Function

    ''' <summary>
    ''' Links an invoice payment to an unapplied payment by updating only InvoicePayments; the
    ''' unapplied payment row itself is not changed here. The update runs inside the caller's
    ''' transaction.
    ''' </summary>
    Public Function UpdateAppliedFromPaymentIDOnInvoicePayment(ByVal PaymentID As Integer, ByVal UnappliedPaymentID As Integer, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String

        Try

            Dim sSQL As String


            sSQL = " Update InvoicePayments" & _
                       " Set AppliedFromUnappliedPaymentID = " & UnappliedPaymentID.ToString & _
                       " Where PaymentID = " & PaymentID.ToString

            SqlCommand1.CommandText = sSQL
            SqlCommand1.Transaction = TransactionObject
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.ExecuteNonQuery()

            Return "Payment ID " & PaymentID.ToString & " Updated"

        Catch ex As Exception

            Throw ex

        Finally

            ' SqlConnection1 is not the connection used here, so closing it leaves the caller's
            ' transaction connection open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

        End Try



    End Function

    ''' <summary>
    ''' Prefills the insert form with the profile and the amount, then shows it maximized under the
    ''' given MDI parent through ShowInSelvaTix.
    ''' </summary>
    Public Sub OpenUnappliedPaymentInsertForm(ByVal MdiParent As System.Windows.Forms.Form, ByVal ProfileID As Integer, ByVal UnappliedPaymentAmount As Decimal)

        Dim fUnappliedPaymentInsert As New Belbenix.frmUnappliedPaymentInsert

        fUnappliedPaymentInsert.MdiParent = MdiParent

        fUnappliedPaymentInsert.txtProfileID.Text = ProfileID.ToString
        ' The "0.00" format always shows two decimals, so 12.5 appears as 12.50, using the thread
        ' culture set earlier.
        fUnappliedPaymentInsert.txtAmount.Text = Format(UnappliedPaymentAmount, "0.00")


        fUnappliedPaymentInsert.WindowState = FormWindowState.Maximized


        fUnappliedPaymentInsert.ShowInSelvaTix()


    End Sub

End Class
