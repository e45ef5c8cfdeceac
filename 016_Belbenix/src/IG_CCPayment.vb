' Holds one credit-card payment in memory and reads or writes it in the CC_Payment table, using
' SQL text built by concatenation. Each string setter stores its value already wrapped in single
' quotes, with inner quotes doubled, so the private fields can be pasted straight into the INSERT
' and UPDATE statements. Callers set values through the properties and then call InsertCCPayment,
' UpdateCC_Payment or DeleteCCPayment. Insert and delete run on a connection and transaction the
' caller passes in, and they leave SqlCommand1 bound to them. UpdateCC_Payment and ProcessPayment
' open and close SqlConnection1 on that same command. The shared methods start from an
' InvoicePayments row: when its CC_CreditCardNum begins with "ccid_", they copy the matching
' CC_Payment and CC_Transaction data into a typed dataset row.
Imports System.Data.SqlClient
Imports System.Threading
Imports BelreNo

Public Class IG_CCPayment
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding the component to the container lets the container dispose it along with its other
    ''' components.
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

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a call with disposing set to True releases the designer components; a finalizer
        ' call skips them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' InitializeComponent binds SqlCommand1 to SqlConnection1, takes the connection string from
    ''' WC_ApplicationManager.ApplicationInstance and sets the thread culture to en-US.
    ''' InsertCCPayment and DeleteCCPayment later replace this command's Connection and Transaction,
    ''' and the new values stay in place.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region


#Region " Private Members "

    ''' <summary>
    ''' Zero means no saved row. InsertCCPayment sets it from the new identity value, and
    ''' DeleteCCPayment requires it to be 1 or more.
    ''' </summary>
    Private mint_CCPaymentID As Integer = 0
    Private mint_PaymentHeaderID As Integer = 0
    Private mint_ProfileID As Integer = 0

    ''' <summary>
    ''' Every string field holds a finished SQL literal. The default "''" is an empty string literal
    ''' in SQL, so an unset field is inserted as an empty string.
    ''' </summary>
    Private mstr_PaymentDate As String = "''"
    Private mstr_Notes As String = "''"
    Private mdec_Amount As Decimal = 0
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"
    Private mstr_CardNum As String = "''"
    Private mstr_ValidThrough As String = "''"
    Private mstr_NameOnCard As String = "''"
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    Private mstr_PIN As String = "''"
    Private mstr_PhoneNum As String = "''"
    Private mstr_CardType As String = "''"
    Private mstr_Country As String = ""
    ''' <summary>
    ''' Processed is written to SQL as the integer itself, such as 0 or 1.
    ''' </summary>
    Private mint_Processed As Integer = 0
    Private mstr_TransactionResult As String = "''"

#End Region

#Region "Properties"

    Public Property CC_PaymentID() As Integer
        Get
            Return mint_CCPaymentID
        End Get
        Set(ByVal Value As Integer)
            mint_CCPaymentID = Value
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

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    ''' <summary>
    ''' Amount is written with Decimal.ToString under the en-US culture set in InitializeComponent,
    ''' so the decimal separator is a period, as in 12.50.
    ''' </summary>
    Public Property Amount() As Decimal
        Get
            Return mdec_Amount
        End Get
        Set(ByVal Value As Decimal)
            mdec_Amount = Value
        End Set
    End Property

    Public Property CardType() As String
        Get
            ' The getter returns the quoted SQL form, not the raw value. The same holds for every
            ' string property here.
            Return mstr_CardType

        End Get
        Set(ByVal Value As String)
            ' A setter input of O'Neil is stored as 'O''Neil'. Doubling the apostrophe stops it
            ' from ending the SQL literal early.
            mstr_CardType = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property CardNum() As String
        Get
            Return mstr_CardNum
        End Get
        Set(ByVal Value As String)
            ' Only CardNum trims the input before quoting, so spaces around a card number are
            ' dropped.
            mstr_CardNum = "'" & Replace(Value.Trim(), "'", "''") & "'"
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

    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' BillingZip stores into mstr_Zip, which the SQL statements write to the Zip column.
    ''' </summary>
    Public Property BillingZip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Processed() As Integer
        Get
            Return mint_Processed
        End Get
        Set(ByVal Value As Integer)
            mint_Processed = Value
        End Set
    End Property

    Public Property TransactionResult() As String
        Get
            Return mstr_TransactionResult
        End Get
        Set(ByVal Value As String)
            mstr_TransactionResult = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns a fixed message on success and leaves the new row's identity in CC_PaymentID. The
    ''' caller's connection must already be open.
    ''' </summary>
    Public Function InsertCCPayment(ByVal TransactionConnection As SqlConnection, _
                ByVal TransactionObject As SqlTransaction) As String

        Try
            ' A ProfileID of 0 or below is rejected before any SQL runs.
            If mint_ProfileID < 1 Then
                Throw New Exception("Please have a valid ProfileID to insert")
            End If

            Dim sqlString As String


            ' The column list and the VALUES list must stay in the same order, because the values
            ' are matched by position.
            sqlString = " INSERT INTO CC_Payment" & _
                        "(ProfileID, " & _
                        "PaymentHeaderID, " & _
                        "PaymentDate, " & _
                        "Amount, " & _
                        "CardType, " & _
                        "CardNum, " & _
                        "NameOnCard, " & _
                        "Address1, " & _
                        "Address2, " & _
                        "City, " & _
                        "State, " & _
                        "Zip, " & _
                        "ZipExt, " & _
                        "Country, " & _
                        "PIN, " & _
                        "PhoneNum, " & _
                        "ValidThrough, " & _
                        "Notes, " & _
                        "DateCreated, " & _
                        "DateChanged, " & _
                        "ChangedBy, " & _
                        "TransactionResult, " & _
                        "Processed)" & _
                        "VALUES(" & _
                            mint_ProfileID.ToString & ", " & _
                            mint_PaymentHeaderID.ToString & ", " & _
                            mstr_PaymentDate & ", " & _
                            mdec_Amount.ToString & ", " & _
                            mstr_CardType & ", " & _
                            mstr_CardNum & ", " & _
                            mstr_NameOnCard & ", " & _
                            mstr_Address1 & ", " & _
                            mstr_Address2 & ", " & _
                            mstr_City & ", " & _
                            mstr_State & ", " & _
                            mstr_Zip & ", " & _
                            mstr_ZipExt & ", " & _
                            mstr_Country & ", " & _
                            mstr_PIN & ", " & _
                            mstr_PhoneNum & ", " & _
                            mstr_ValidThrough & ", " & _
                            mstr_Notes & ", " & _
                            mstr_DateCreated & ", " & _
                            mstr_DateChanged & ", " & _
                            mstr_ChangedBy & ", " & _
                            mstr_TransactionResult & ", " & _
                            mint_Processed.ToString & ")"

            SqlCommand1.CommandText = sqlString
            ' ADO.NET requires a command to carry the connection's pending transaction. Without
            ' it, ExecuteNonQuery fails when TransactionConnection has an open transaction.
            SqlCommand1.Transaction = TransactionObject                 ' Remove this line for no transaction
            SqlCommand1.Connection = TransactionConnection              'Remove this line for no Transaction
            SqlCommand1.ExecuteNonQuery()
            ' The identity query runs on the same command, and so on the same connection and
            ' transaction as the insert, which makes @@Identity refer to that session's last
            ' insert.
            SqlCommand1.CommandText = "Select @@Identity"
            mint_CCPaymentID = CInt(SqlCommand1.ExecuteScalar)
            Return "CC Payment Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function DeleteCCPayment(ByVal TransactionConnection As SqlConnection, _
                                    ByVal TransactionObject As SqlTransaction) As String

        Try
            ' CC_PaymentID must come from the property setter or from an earlier InsertCCPayment
            ' on this object.
            If mint_CCPaymentID < 1 Then
                Throw New Exception("Please have a valid CC Payment ID to delete")

            End If

            Dim sqlString As String


            ' CC_PaymentID is an Integer, so only digits enter the WHERE clause, and at most the
            ' one row with that key is removed.
            sqlString = " Delete From CC_Payment" & _
                        " Where CC_PaymentID = " & mint_CCPaymentID.ToString

            SqlCommand1.CommandText = sqlString
            SqlCommand1.Transaction = TransactionObject                 ' Remove this line for no transaction
            SqlCommand1.Connection = TransactionConnection              'Remove this line for no Transaction
            SqlCommand1.ExecuteNonQuery()
            Return "Credit Card Payment Deleted"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Updates the row named by CC_PaymentID with the in-memory values. DateCreated,
    ''' TransactionResult and Processed are not written, so they keep their stored values.
    ''' </summary>
    Public Function UpdateCC_Payment() As String
        Try
            SqlCommand1.CommandText = "Update CC_Payment " & _
                                        "Set ProfileID = " & mint_ProfileID.ToString & _
                                        " , PaymentHeaderID = " & mint_PaymentHeaderID.ToString & _
                                        " , PaymentDate = " & mstr_PaymentDate & _
                                        " , Amount = " & mdec_Amount.ToString & _
                                        " , CardType = " & mstr_CardType & _
                                        " , CardNum = " & mstr_CardNum & _
                                        " , NameOnCard = " & mstr_NameOnCard & _
                                        " , Address1 = " & mstr_Address1 & _
                                        " , Address2 = " & mstr_Address2 & _
                                        " , City = " & mstr_City & _
                                        " , State = " & mstr_State & _
                                        " , Zip = " & mstr_Zip & _
                                        " , ZipExt = " & mstr_ZipExt & _
                                        " , Country = " & mstr_Country & _
                                        " , PIN = " & mstr_PIN & _
                                        " , PhoneNum = " & mstr_PhoneNum & _
                                        " , ValidThrough = " & mstr_ValidThrough & _
                                        " , Notes = " & mstr_Notes & _
                                        " , DateChanged = " & mstr_DateChanged & _
                                        " , ChangedBy = " & mstr_ChangedBy & _
                                        " Where CC_PaymentID = " & mint_CCPaymentID.ToString

            ' Open is called on SqlConnection1, while the command runs on whatever connection
            ' SqlCommand1 is bound to at this moment.
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            SqlConnection1.Close()
            Return "CC_Payment Saved"
        Catch ex As Exception
            Throw ex
        Finally
            ' If ExecuteNonQuery throws after Open, this Finally block is what closes the
            ' connection.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Marks the row given by the CC_PaymentID parameter as processed. The object's own fields are
    ''' ignored, so no earlier property setup is needed.
    ''' </summary>
    Public Function ProcessPayment(ByVal CC_PaymentID As Integer, _
                                   ByVal ProcessResult As String, _
                                   Optional ByVal strCCTransID As String = "") As String
        Try
            ' ProcessResult is quoted here the same way the property setters quote their values.
            Dim strProcessResult As String = "'" & Replace(ProcessResult, "'", "''") & "'"
            ' ToShortDateString uses the thread culture set to en-US in InitializeComponent, so
            ' the date takes the month/day/year pattern.
            Dim strCurrentDate As String = "'" & System.DateTime.Now.ToShortDateString() & "'"
            Dim strCurrentUser As String = "'" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "'"

            Dim strPaymentDate As String = "'" & System.DateTime.Now.ToShortDateString() & "'"

            Dim sqlString As String = ""
            ' With no transaction ID, CardNum is left alone. With one, the else branch overwrites
            ' CardNum with that ID.
            If strCCTransID = "" Then
                sqlString = " Update CC_Payment" & _
                            " Set Processed = 1" & _
                            ", TransactionResult = " & strProcessResult & _
                            ", PaymentDate = " & strPaymentDate & _
                            ", DateChanged = " & strCurrentDate & _
                            ", ChangedBy = " & strCurrentUser & _
                            " Where CC_PaymentID = " & CC_PaymentID.ToString
            Else
                Dim strCCPayTranID As String = "'" & Replace(strCCTransID, "'", "''") & "'"
                sqlString = " Update CC_Payment" & _
                            " Set Processed = 1" & _
                            ", TransactionResult = " & strProcessResult & _
                            ", PaymentDate = " & strPaymentDate & _
                            ", DateChanged = " & strCurrentDate & _
                            ", ChangedBy = " & strCurrentUser & _
                            ", CardNum = " & strCCPayTranID & _
                            " Where CC_PaymentID = " & CC_PaymentID.ToString
            End If


            SqlCommand1.CommandText = sqlString

            ' Opening a connection that is already open throws InvalidOperationException, so any
            ' open state is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Credit Card Payment Transaction Result Saved"

        Catch ex As Exception
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Function


    ''' <summary>
    ''' Masks a card number when the CC_HideCCNum setting converts to True; otherwise the input is
    ''' returned unchanged.
    ''' </summary>
    Public Function HideCCNum(ByVal strCCNum As String) As String

        Try
            Dim objSettings As New IG_Settings

            Dim strReturnCCNum As String

            ' An empty input is returned as it is, without reading the setting.
            If strCCNum <> "" Then
                If CBool(objSettings.GetSettingsValue("CC_HideCCNum")) Then
                    ' The last four characters are kept and left-padded with asterisks back to the
                    ' original length, so "1234567812345678" becomes "************5678". Input
                    ' shorter than four characters makes Substring throw.
                    strReturnCCNum = strCCNum.Substring(strCCNum.Length - 4).PadLeft(strCCNum.Length, "*"c)
                Else
                    strReturnCCNum = strCCNum
                End If
            Else
                strReturnCCNum = strCCNum
            End If

            Return strReturnCCNum


        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' True only when the invoice payment's CC_CreditCardNum, after trimming and lower-casing,
    ''' begins with "ccid_". For example, " CCID_12" gives True.
    ''' </summary>
    Public Shared Function InvoicePaymentHasCreditCardPayment(ByVal PaymentID As Integer) As Boolean

        Dim blnReturn As Boolean = False
        Dim objData As New IG_Data("")
        Dim strString As String = objData.ExecuteScalarCommand("Select CC_CreditCardNum From InvoicePayments Where PaymentID = " & PaymentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        If strString.ToLower.Trim.StartsWith("ccid_") Then blnReturn = True
        Return blnReturn

    End Function

    ''' <summary>
    ''' Always returns a row. When the card number lacks the "ccid_" prefix, the row is returned
    ''' with its columns never assigned.
    ''' </summary>
    Public Shared Function GetCCPaymentDataRowFromPaymentID(ByVal PaymentID As Integer) As dsCCPayments.CC_PaymentRow

        Dim objStuff As New dsCCPayments
        Dim objDT As New dsCCPayments.CC_PaymentDataTable
        ' NewCC_PaymentRow creates a detached row; it is never added to objDT.
        Dim objDR As dsCCPayments.CC_PaymentRow = objDT.NewCC_PaymentRow
        Dim objData As New IG_Data("")
        Dim strString As String = objData.ExecuteScalarCommand("Select CC_CreditCardNum From InvoicePayments Where PaymentID = " & PaymentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        If strString.ToLower.Trim.StartsWith("ccid_") Then MapCCPaymentDataRowFromPaymentID(PaymentID, objDR)

        Return objDR

    End Function

    ''' <summary>
    ''' Fills the caller's row in place and leaves it untouched when the prefix does not match or
    ''' the join finds no row.
    ''' </summary>
    Public Shared Sub MapCCPaymentDataRowFromPaymentID(ByVal PaymentID As Integer, ByVal obj As dsCCPayments.CC_PaymentRow)

        Dim objData As New IG_Data("")
        ' The InvoicePayments card number is read again here, so this method can be called on its
        ' own as well as from GetCCPaymentDataRowFromPaymentID.
        Dim strString As String = objData.ExecuteScalarCommand("Select CC_CreditCardNum From InvoicePayments Where PaymentID = " & PaymentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

        If strString.ToLower.Trim.StartsWith("ccid_") Then

            Dim objDataReader As SqlDataReader
            ' The join pairs a payment whose CardNum is "ccid_" plus a CC_Transaction ID, so
            ' CardNum "ccid_42" matches transaction 42. The WHERE clause uses the stored string
            ' untrimmed, with its apostrophes doubled.
            objDataReader = objData.OpenDataReader("Select top 1 * From CC_Payment Inner Join CC_Transaction on CC_Payment.CardNum = 'ccid_' + " &
                                           " + cast(CC_Transaction.ID as nvarchar(256)) Where CC_Payment.CardNum = '" & Replace(strString, "'", "''") & "'")

            ' Because of "top 1" the loop body runs at most once.
            While objDataReader.Read
                obj.CC_PaymentID = CInt(objDataReader("CC_PaymentID"))
                obj.ProfileID = CInt(objDataReader("ProfileID"))
                obj.PaymentHeaderID = CInt(objDataReader("PaymentHeaderID"))
                obj.PaymentDate = CDate(objDataReader("PaymentDate"))
                ' Amount is converted with CDbl, the type this dataset column takes.
                obj.Amount = CDbl(objDataReader("Amount"))
                obj.CardType = CStr(objDataReader("CardType"))
                obj.CardNum = CStr(objDataReader("CardNum"))
                obj.NameOnCard = CStr(objDataReader("NameOnCard"))
                obj.Address1 = CStr(objDataReader("Address1"))
                obj.Address2 = CStr(objDataReader("Address2"))
                obj.City = CStr(objDataReader("City"))
                obj.State = CStr(objDataReader("State"))
                obj.Zip = CStr(objDataReader("Zip"))
                obj.ZipExt = CStr(objDataReader("ZipExt"))
                obj.Country = CStr(objDataReader("Country"))
                obj.PIN = CStr(objDataReader("PIN"))
                obj.PhoneNum = CStr(objDataReader("PhoneNum"))
                obj.ValidThrough = CStr(objDataReader("ValidThrough"))
                obj.Notes = CStr(objDataReader("Notes"))
                ' CDate, CStr and CInt throw on a NULL column value, so a NULL in any mapped
                ' column stops the mapping partway through.
                obj.DateCreated = CDate(objDataReader("DateCreated"))
                obj.DateChanged = CDate(objDataReader("DateChanged"))
                obj.ChangedBy = CStr(objDataReader("ChangedBy"))
                obj.TransactionResult = CStr(objDataReader("TransactionResult"))
                ' CBool turns any non-zero Processed value into True.
                obj.Processed = CBool(objDataReader("Processed"))
                ' "ID" is the CC_Transaction key from the join, stored as the row's
                ' CC_TransactionID.
                obj.CC_TransactionID = CInt(objDataReader("ID"))
                obj.CCGatewayID = CInt(objDataReader("CCGatewayID"))

            End While

        End If

    End Sub

#End Region


    ''' <summary>
    ''' Same lookup as MapCCPaymentDataRowFromPaymentID, but for a dsCCPayments2 row, and every
    ''' column is reset first.
    ''' </summary>
    Public Shared Sub MapCCPayment2DataRowFromPaymentID(ByVal PaymentID As Integer, ByVal obj As dsCCPayments2.CC_PaymentRow)


        ' The reset gives a defined result when nothing matches: zeros, empty strings, False, and
        ' today's date for the date columns.
        obj.CC_PaymentID = 0
        obj.ProfileID = 0
        obj.PaymentHeaderID = 0
        obj.PaymentDate = Date.Today
        obj.Amount = 0
        obj.CardType = ""
        obj.CardNum = ""
        obj.NameOnCard = ""
        obj.Address1 = ""
        obj.Address2 = ""
        obj.City = ""
        obj.State = ""
        obj.Zip = ""
        obj.ZipExt = ""
        obj.Country = ""
        obj.PIN = ""
        obj.PhoneNum = ""
        obj.ValidThrough = ""
        obj.Notes = ""
        obj.DateCreated = Date.Today
        obj.DateChanged = Date.Today
        obj.ChangedBy = ""
        obj.TransactionResult = ""
        obj.Processed = False
        obj.CC_TransactionID = 0
        obj.CCGatewayID = 0
        Dim objData As New IG_Data("")
        Dim strString As String = objData.ExecuteScalarCommand("Select CC_CreditCardNum From InvoicePayments Where PaymentID = " & PaymentID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

        If strString.ToLower.Trim.StartsWith("ccid_") Then

            Dim objDataReader As SqlDataReader
            ' The join and the "top 1" limit match MapCCPaymentDataRowFromPaymentID, so at most
            ' one record overwrites the reset values.
            objDataReader = objData.OpenDataReader("Select top 1 * From CC_Payment Inner Join CC_Transaction on CC_Payment.CardNum = 'ccid_' + " &
                                           " + cast(CC_Transaction.ID as nvarchar(256)) Where CC_Payment.CardNum = '" & Replace(strString, "'", "''") & "'")

            While objDataReader.Read
                obj.CC_PaymentID = CInt(objDataReader("CC_PaymentID"))
                obj.ProfileID = CInt(objDataReader("ProfileID"))
                obj.PaymentHeaderID = CInt(objDataReader("PaymentHeaderID"))
                obj.PaymentDate = CDate(objDataReader("PaymentDate"))
                obj.Amount = CDbl(objDataReader("Amount"))
                obj.CardType = CStr(objDataReader("CardType"))
                obj.CardNum = CStr(objDataReader("CardNum"))
                obj.NameOnCard = CStr(objDataReader("NameOnCard"))
                obj.Address1 = CStr(objDataReader("Address1"))
                obj.Address2 = CStr(objDataReader("Address2"))
                obj.City = CStr(objDataReader("City"))
                obj.State = CStr(objDataReader("State"))
                obj.Zip = CStr(objDataReader("Zip"))
                obj.ZipExt = CStr(objDataReader("ZipExt"))
                obj.Country = CStr(objDataReader("Country"))
                obj.PIN = CStr(objDataReader("PIN"))
                obj.PhoneNum = CStr(objDataReader("PhoneNum"))
                obj.ValidThrough = CStr(objDataReader("ValidThrough"))
                obj.Notes = CStr(objDataReader("Notes"))
                obj.DateCreated = CDate(objDataReader("DateCreated"))
                obj.DateChanged = CDate(objDataReader("DateChanged"))
                obj.ChangedBy = CStr(objDataReader("ChangedBy"))
                obj.TransactionResult = CStr(objDataReader("TransactionResult"))
                obj.Processed = CBool(objDataReader("Processed"))
                obj.CC_TransactionID = CInt(objDataReader("ID"))
                obj.CCGatewayID = CInt(objDataReader("CCGatewayID"))

            End While

        End If

    End Sub


End Class
