' Holds one event sign-up as ready-to-use SQL literals, and writes, deletes and updates that row
' in EventSignUps. It also turns a stored sign-up into an invoice header, a line item and payment
' records. String setters wrap each value in single quotes and double any embedded quote, so the
' insert and update methods concatenate the fields straight into SQL text. For invoicing,
' CreateInvoiceAndPayments loads the joined sign-up, price and revenue-item row, then calls
' CreateInvoiceHeaderIfNecessary, CreateInvoiceLineItemIfNecessary and
' CreateInvoicePaymentIfNecessary in that order, writing through the caller's connection and
' transaction. Nearly every method reuses SqlCommand1 and SqlConnection1.
' EventInvoiceHeaderAlreadyCreated leaves the command bound to the caller's connection and
' transaction, so calls on one instance must not overlap.
Imports BelreNo

Public Class IG_EventSignUp
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent runs first, then registers
    ''' with the container so the container disposes this component along with its other members.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent switches the thread culture to en-US and builds the shared command and
    ''' connection. Every method needs that command, so this call must stay before any other use of
    ''' the instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the designer container only on an explicit Dispose, not during finalization,
        ' then lets the base Component finish its own cleanup.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The one command object shared by almost every method. Each query overwrites its CommandText,
    ''' and EventInvoiceHeaderAlreadyCreated may rebind its Connection and Transaction. Overlapping
    ''' calls on one instance would therefore clobber each other.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Takes its connection string from the application instance at construction. Methods open it
    ''' just before a query and close it right after, instead of holding it open between calls.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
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

    ''' <summary>
    ''' Zero means unset. InsertEventSignUp throws when this is below 1, so it must be set before
    ''' inserting.
    ''' </summary>
    Private mint_EventID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Starts at 0. InsertEventSignUp fills it from the new identity value, and DeleteEventSignUp
    ''' and UpdateSignUpPaymentInfo use it as the row key.
    ''' </summary>
    Private mint_EventSignUpID As Integer
    ''' <summary>
    ''' Each string field stores a complete SQL literal, not raw text. The default "''" is the
    ''' literal for an empty string, so fields never set are inserted as empty text. Setting a value
    ''' such as O'Neil stores 'O''Neil'.
    ''' </summary>
    Private mstr_Comments As String = "''"
    Private mstr_FName As String = "''"
    Private mstr_LName As String = "''"
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mstr_ZipExt As String = "''"
    Private mstr_PhoneNumber As String = "''"
    Private mstr_Email As String = "''"
    Private mstr_Ext As String = "''"
    Private mstr_Prefix As String = "''"
    Private mstr_Suffix As String = "''"
    Private mstr_ReminderType As String = "''"
    ''' <summary>
    ''' Taken when the instance is built and formatted with the thread culture at that moment. VB
    ''' field initializers run before the constructor body calls InitializeComponent, so this can
    ''' precede the en-US switch.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & System.DateTime.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & System.DateTime.Now.ToString & "'"
    ''' <summary>
    ''' InsertEventSignUp runs its event and association lookups when either flag is true. It queues
    ''' a confirmation message only when the attendee flag is true and an email address is present.
    ''' </summary>
    Private mbol_SendEmailNotificationToAssociation As Boolean = False
    Private mbol_SendEmailNotificationToAttendee As Boolean = False
    Private mint_Attendees As Integer = 0
    Private mint_OrgProfileID As Integer = 0
    ''' <summary>
    ''' Paid, Comp, DoNotInvoice and Attended are written as plain integers. CreateInvoiceAndPayment
    ''' later reads DoNotInvoice back as a Boolean, so any nonzero value counts as true.
    ''' </summary>
    Private mint_Paid As Integer = 0
    Private mint_Comp As Integer = 0
    Private mint_DoNotInvoice As Integer = 0
    Private mint_Attended As Integer = 0
    Private mint_EventPriceID As Integer = 0
    ''' <summary>
    ''' Amount and Quantity default to 0 and are written with Decimal.ToString. The en-US culture
    ''' from InitializeComponent makes that a dot decimal, so 12.5 becomes 12.5 and not 12,5, which
    ''' SQL would split into two values.
    ''' </summary>
    Private mdec_Amount As Decimal
    Private mint_OrgInd As Integer = 0
    Private mstr_OrgName As String = "''"
    Private mdec_Quantity As Decimal
    Private mstr_CCNameOnCard As String = "''"
    Private mstr_CCBillingAddress As String = "''"
    Private mstr_CCCity As String = "''"
    Private mstr_CCState As String = "''"
    Private mstr_CCZip As String = "''"
    ''' <summary>
    ''' This is the one string setter that trims its input before quoting, so spaces around a pasted
    ''' card number are not stored.
    ''' </summary>
    Private mstr_CCCardNumber As String = "''"
    Private mstr_CCSecurityCode As String = "''"
    Private mint_CCMonthExpire As Integer = 0
    Private mint_CCYearExpire As Integer = 0
    Private mstr_CCTypeOfCard As String = "''"
    ''' <summary>
    ''' Defaults to PayAtDoor. The insert and payment update store the enum's integer value through
    ''' CInt, so PayAtDoor is written as 0.
    ''' </summary>
    Private mint_PaymentOption As PaymentOptions = PaymentOptions.PayAtDoor
    Private mint_PaymentTypeID As Integer = 0
    Private mstr_CheckNum As String = "''"
    Private mstr_Refno As String = "''"
    ''' <summary>
    ''' Uses DateTime.Today, so the stored sign-up date carries a midnight time part, unlike
    ''' DateCreated and DateChanged, which use Now.
    ''' </summary>
    Private mstr_SignUpDate As String = "'" & DateTime.Today.ToString & "'"
    Private mstr_Title As String = "''"
    Private mint_SurveyResponseID As Integer = 0
    Private mint_CommunicateWithProfileID As Integer = 0

    ''' <summary>
    ''' These integer values are what the PaymentOption column holds, so changing a number would
    ''' change the meaning of rows already saved.
    ''' </summary>
    Enum PaymentOptions
        PayAtDoor = 0
        PayInAdvance = 1
        PayLaterSendInvoice = 2
    End Enum
    'the three optins:  PayAtDoor, PayInAdvance, PayLaterSendInvoice

    Public Property SendEmailNotificationToAssociation() As Boolean
        Get
            Return mbol_SendEmailNotificationToAssociation
        End Get
        Set(ByVal Value As Boolean)
            mbol_SendEmailNotificationToAssociation = Value
        End Set
    End Property

    Public Property SendEmailNotificationToAttendee() As Boolean
        Get
            Return mbol_SendEmailNotificationToAttendee
        End Get
        Set(ByVal Value As Boolean)
            mbol_SendEmailNotificationToAttendee = Value
        End Set
    End Property

    ''' <summary>
    ''' An instance that did not perform the insert must have this set before DeleteEventSignUp or
    ''' UpdateSignUpPaymentInfo, because both use it as the WHERE key.
    ''' </summary>
    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(ByVal Value As Integer)
            mint_EventSignUpID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and inserted as given, with no range check.
    ''' </summary>
    Public Property Attendees() As Integer
        Get
            Return mint_Attendees
        End Get
        Set(ByVal Value As Integer)
            mint_Attendees = Value
        End Set
    End Property

    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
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
    ''' The getter returns the quoted literal, not what was assigned. Setting Hi makes the getter
    ''' return 'Hi', and assigning that result back would quote it a second time.
    ''' </summary>
    Public Property Comments() As String
        Get
            Return mstr_Comments
        End Get
        Set(ByVal Value As String)
            mstr_Comments = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' InsertEventSignUp later strips the first and last character of this literal to get the plain
    ''' first name for the confirmation email.
    ''' </summary>
    Public Property FirstName() As String
        Get
            Return mstr_FName
        End Get
        Set(ByVal Value As String)
            mstr_FName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstr_LName
        End Get
        Set(ByVal Value As String)
            mstr_LName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(ByVal Value As String)
            mstr_Ext = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Return mstr_Prefix
        End Get
        Set(ByVal Value As String)
            mstr_Prefix = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Return mstr_Suffix
        End Get
        Set(ByVal Value As String)
            mstr_Suffix = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property Zip() As String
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

    Public Property ReminderType() As String
        Get
            Return mstr_ReminderType
        End Get
        Set(ByVal Value As String)
            mstr_ReminderType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The email block strips only the outer quotes, so any quote inside the address stays doubled.
    ''' Setting a'b gives 'a''b' here and a''b after stripping.
    ''' </summary>
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return mstr_PhoneNumber
        End Get
        Set(ByVal Value As String)
            mstr_PhoneNumber = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The value goes into SQL as a quoted string, so callers must pass text that SQL Server can
    ''' read as a date.
    ''' </summary>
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

    Public Property OrgProfileID() As Integer
        Get
            Return mint_OrgProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_OrgProfileID = Value
        End Set
    End Property

    Public Property Paid() As Integer
        Get
            Return mint_Paid
        End Get
        Set(ByVal Value As Integer)
            mint_Paid = Value
        End Set
    End Property

    Public Property Attended() As Integer
        Get
            Return mint_Attended
        End Get
        Set(ByVal Value As Integer)
            mint_Attended = Value
        End Set
    End Property

    Public Property Comp() As Integer
        Get
            Return mint_Comp
        End Get
        Set(ByVal Value As Integer)
            mint_Comp = Value
        End Set
    End Property

    Public Property DoNotInvoice() As Integer
        Get
            Return mint_DoNotInvoice
        End Get
        Set(ByVal Value As Integer)
            mint_DoNotInvoice = Value
        End Set
    End Property

    Public Property EventPriceID() As Integer
        Get
            Return mint_EventPriceID
        End Get
        Set(ByVal Value As Integer)
            mint_EventPriceID = Value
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

    Public Property OrgInd() As Integer
        Get
            Return mint_OrgInd
        End Get
        Set(ByVal Value As Integer)
            mint_OrgInd = Value
        End Set
    End Property

    Public Property OrgName() As String
        Get
            Return mstr_OrgName
        End Get
        Set(ByVal Value As String)
            mstr_OrgName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mdec_Quantity
        End Get
        Set(ByVal Value As Decimal)
            mdec_Quantity = Value
        End Set
    End Property

    Public Property CCNameOnCard() As String
        Get
            Return mstr_CCNameOnCard
        End Get
        Set(ByVal Value As String)
            mstr_CCNameOnCard = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CCBillingAddress() As String
        Get
            Return mstr_CCBillingAddress
        End Get
        Set(ByVal Value As String)
            mstr_CCBillingAddress = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CCCity() As String
        Get
            Return mstr_CCCity
        End Get
        Set(ByVal Value As String)
            mstr_CCCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CCState() As String
        Get
            Return mstr_CCState
        End Get
        Set(ByVal Value As String)
            mstr_CCState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CCZip() As String
        Get
            Return mstr_CCZip
        End Get
        Set(ByVal Value As String)
            mstr_CCZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Card fields are stored as the same quoted literals as the other strings. The
    ''' payment-creation methods read them back from the table rather than from these fields.
    ''' </summary>
    Public Property CCCardNumber() As String
        Get
            Return mstr_CCCardNumber
        End Get
        Set(ByVal Value As String)
            ' Trim runs before the quote doubling, so surrounding spaces never reach the stored
            ' literal.
            mstr_CCCardNumber = "'" & Replace(Value.Trim, "'", "''") & "'"
        End Set
    End Property

    Public Property CCSecurityCode() As String
        Get
            Return mstr_CCSecurityCode
        End Get
        Set(ByVal Value As String)
            mstr_CCSecurityCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Month and year are kept as plain integers. The payment methods later zero-pad the month and
    ''' cut a four-digit year down to two digits to build ValidThrough.
    ''' </summary>
    Public Property CCMonthExpire() As Integer
        Get
            Return mint_CCMonthExpire
        End Get
        Set(ByVal Value As Integer)
            mint_CCMonthExpire = Value
        End Set
    End Property

    Public Property CCYearExpire() As Integer
        Get
            Return mint_CCYearExpire
        End Get
        Set(ByVal Value As Integer)
            mint_CCYearExpire = Value
        End Set
    End Property

    Public Property CCTypeOfCard() As String
        Get
            Return mstr_CCTypeOfCard
        End Get
        Set(ByVal Value As String)
            mstr_CCTypeOfCard = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property PaymentOption() As PaymentOptions
        Get
            Return mint_PaymentOption
        End Get
        Set(ByVal Value As PaymentOptions)
            mint_PaymentOption = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero means no payment type. The invoice methods create payment records only when the stored
    ''' PaymentTypeID is nonzero.
    ''' </summary>
    Public Property PaymentTypeID() As Integer
        Get
            Return mint_PaymentTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_PaymentTypeID = Value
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

    Public Property Refno() As String
        Get
            Return mstr_Refno
        End Get
        Set(ByVal Value As String)
            mstr_Refno = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property SignUpDate() As String
        Get
            Return mstr_SignUpDate
        End Get
        Set(ByVal Value As String)
            mstr_SignUpDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' DeleteEventSignUp removes survey answers through the SurveyResponseID column stored for this
    ''' sign-up.
    ''' </summary>
    Public Property SurveyResponseID() As Integer
        Get
            Return mint_SurveyResponseID
        End Get
        Set(ByVal Value As Integer)
            mint_SurveyResponseID = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied onto the invoice header when CreateInvoiceAndPayment or
    ''' CreateInvoiceHeaderIfNecessary builds one.
    ''' </summary>
    Public Property CommunicateWithProfileID() As Integer
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_CommunicateWithProfileID = Value
        End Set
    End Property

    '################   INSERTING METHOD   ############
    '####################################################
    Public Function InsertEventSignUp() As String
        ' Missing IDs are reported by throwing before any SQL runs. Failures after that point are
        ' caught and returned as message text instead.
        Dim strResult As String
        If mint_EventID < 1 Then
            Throw New Exception("Event ID property must be set")
        End If

        If mint_EventPriceID < 1 Then
            Throw New Exception("Event Price ID property must be set")
        End If
        ' Column names and values are paired only by position, so adding or moving a column means
        ' editing both lists in step. Strings go in as the pre-quoted literals, numbers through
        ' ToString, and the payment option through its enum integer.
        Dim InsertString As String = "Insert Into EventSignUps(EventID, " & _
        "ProfileID, FName, LName, Prefix, Suffix, Address1, Address2, City, State, Zip, ZipExt, Phone, Ext, Email, ReminderType, Comments, " & _
        "DateCreated, DateChanged, Attendees, OrgProfileID, Paid, Attended, EventPriceID, Amount, OrgInd, OrgName, Quantity, CC_NameOnCard, CC_BillingAddress, CC_City, CC_State, CC_Zip, CC_CardNumber, CC_SecurityCode, CC_MOnthExpire, CC_YearExpire, CC_TypeOfCard, PaymentOption, Comp, DoNotInvoice, PaymentTypeID, CheckNum, Refno, SignUpDate, Title, SurveyResponseID, CommunicateWithProfileID" & _
        ")Values(" & mint_EventID.ToString & ", " & mint_ProfileID.ToString & ", " & _
        mstr_FName & ", " & mstr_LName & ", " & mstr_Prefix & ", " & mstr_Suffix & ", " & mstr_Address1 & ", " & _
        mstr_Address2 & ", " & mstr_City & ", " & mstr_State & ", " & mstr_Zip & ", " & mstr_ZipExt & ", " & mstr_PhoneNumber & ", " & mstr_Ext & ", " & mstr_Email & ", " & mstr_ReminderType & ", " & mstr_Comments & ", " & mstr_DateCreated & ", " & mstr_DateChanged & _
        ", " & mint_Attendees.ToString & ", " & mint_OrgProfileID.ToString & ", " & mint_Paid.ToString & ", " & mint_Attended.ToString & ", " & mint_EventPriceID.ToString & ", " & _
        mdec_Amount.ToString & ", " & mint_OrgInd.ToString & ", " & mstr_OrgName & ", " & mdec_Quantity.ToString & ", " & mstr_CCNameOnCard & ", " & mstr_CCBillingAddress & ", " & mstr_CCCity & ", " & _
        mstr_CCState & ", " & mstr_CCZip & ", " & mstr_CCCardNumber & ", " & mstr_CCSecurityCode & ", " & mint_CCMonthExpire.ToString & ", " & _
        mint_CCYearExpire.ToString & ", " & mstr_CCTypeOfCard & ", " & CInt(mint_PaymentOption).ToString & ", " & mint_Comp.ToString & ", " & _
        mint_DoNotInvoice.ToString & ", " & mint_PaymentTypeID.ToString & ", " & mstr_CheckNum & ", " & mstr_Refno & ", " & mstr_SignUpDate & _
        ", " & mstr_Title & ", " & mint_SurveyResponseID.ToString & _
        ", " & mint_CommunicateWithProfileID.ToString & ")"

        ' Assigned before the Try, so a failure when opening the connection is still caught by the
        ' handler below.
        SqlCommand1.CommandText = InsertString
        Try
            ' Closes any connection left open so the Open below does not fail on a connection
            ' already in the open state.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            ' Points the command back at the component's own connection, which
            ' EventInvoiceHeaderAlreadyCreated may have replaced with a caller's connection.
            SqlCommand1.Connection = SqlConnection1
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            ' Runs on the same still-open connection as the insert so that @@Identity returns the
            ' identity value that insert just created. It must therefore come before the Close.
            SqlCommand1.CommandText = "Select @@Identity"
            ' ExecuteScalar returns an Object, and the implicit conversion turns the numeric
            ' identity into the Integer key used by the later methods.
            mint_EventSignUpID = SqlCommand1.ExecuteScalar()
            SqlConnection1.Close()

            ' Stays empty on every path here, so the success text ends with a blank line after the
            ' ID.
            Dim strBody As String = ""
            Dim strEvName As String
            Dim strEvDate As String
            Dim strEvEmail As String
            Dim strEvPhone As String
            Dim strConfirmationMessage As String

            ' Both lookups below run if either flag is set. Their results only matter when a
            ' message is built for the attendee.
            If mbol_SendEmailNotificationToAssociation = True Or mbol_SendEmailNotificationToAttendee = True Then
                strEvName = ""
                strEvDate = ""
                strEvEmail = ""
                strEvPhone = ""
                strConfirmationMessage = ""
                ' Each loop pass overwrites the values, so the last matching row wins. If the
                ' event has no row, all five strings stay empty.
                SqlCommand1.CommandText = "Select * From EventList Where EventID = " & mint_EventID
                SqlConnection1.Open()
                Dim objReader As SqlClient.SqlDataReader
                objReader = SqlCommand1.ExecuteReader
                Do While objReader.Read
                    strEvName = objReader.Item("EventName").ToString
                    strEvEmail = objReader.Item("Email").ToString
                    ' CDate throws on a null or unreadable EventDate. The insert above has already
                    ' been executed by then, and the error comes back as the result text.
                    strEvDate = CDate(objReader.Item("EventDate")).ToShortDateString
                    strEvPhone = objReader.Item("Phone").ToString
                    strConfirmationMessage = objReader.Item("ConfirmationMessage").ToString
                Loop
                objReader.Close()
                SqlConnection1.Close()

                Dim strAssocEmail As String = ""
                Dim strAssocPhone As String = ""
                Dim strAssocOrgName As String = ""
                ' This query has no filter, so the last AssociationInfo row read supplies the
                ' fallback email, phone and organization name.
                SqlCommand1.CommandText = "Select * From AssociationInfo"
                SqlConnection1.Open()
                Dim objAssocReader As SqlClient.SqlDataReader
                objAssocReader = SqlCommand1.ExecuteReader
                Do While objAssocReader.Read
                    strAssocEmail = objAssocReader.Item("Email").ToString
                    strAssocPhone = objAssocReader.Item("Phone").ToString
                    strAssocOrgName = objAssocReader.Item("OrgName").ToString
                Loop
                objAssocReader.Close()
                SqlConnection1.Close()

                '############   EMAIL ACKNOWLEDGMENT TO CUSTOMER AFTER REGISTRATION   ####
                Dim strProfileEmail As String = Mid(mstr_Email, 2, Len(mstr_Email) - 2) 'remove ' character from mstr_Email
                ' Mid from position 2 for Len minus 2 characters drops the surrounding quotes:
                ' 'Ann' has length 5, giving Mid(..., 2, 3) = Ann. The default '' gives a length
                ' of 0 and so an empty name.
                Dim strFName As String = Mid(mstr_FName, 2, Len(mstr_FName) - 2)
                Dim strLName As String = Mid(mstr_LName, 2, Len(mstr_LName) - 2)

                Dim strAssociationEmail As String
                ' An event-level contact email wins. Only when it is blank or whitespace does the
                ' association-wide email take its place, and the phone below follows the same
                ' rule.
                If Trim(strEvEmail) <> "" Then
                    strAssociationEmail = strEvEmail
                Else
                    strAssociationEmail = strAssocEmail
                End If
                Dim stAssociationPhone As String
                If Trim(strEvPhone) <> "" Then
                    stAssociationPhone = strEvPhone
                Else
                    stAssociationPhone = strAssocPhone
                End If

                ' Requires both the attendee flag and a non-blank address. Enabling only the
                ' association flag produces no message.
                If mbol_SendEmailNotificationToAttendee = True And Trim(strProfileEmail) <> "" Then
                    Dim Message As String = "Hello " & strFName & " " & strLName & _
                    ", " & vbCrLf & vbCrLf & " This email confirms that you are now registered for the " & strEvName & " event on " & strEvDate & _
                    ".  " & vbCrLf & vbCrLf & "If you have any questions or need additional information about this event, please call us at " & _
                    stAssociationPhone & " or email us at " & strAssociationEmail & "." & vbCrLf & vbCrLf & _
                    "Thank You" & vbCrLf & strAssocOrgName

                    ' Passes the attendee's name and address, the chosen contact email, the
                    ' profile ID, a fixed subject and the body to the message queue object.
                    Dim commMsgQueue As New IG_COMMessageQueue
                    commMsgQueue.AddEmailRowToCommunicator(strFName & " " & strLName, strProfileEmail, strAssociationEmail, mint_ProfileID, "Event Sign Up Notification", Message, False)
                    commMsgQueue = Nothing

                End If 'end sending email to attendee
            End If

            ' On success, reports the new key taken from @@Identity.
            strResult = "Event Sign Up Saved - ID " & mint_EventSignUpID.ToString & vbCrLf & strBody

        Catch ex As Exception
            ' Errors are returned, not thrown, so callers must inspect the text. If the failure
            ' came after the insert, the row exists and mint_EventSignUpID already holds its key.
            strResult = ex.Message & ex.GetBaseException.ToString
        Finally
            ' Closes the connection if a failure left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return strResult
    End Function


    ''' <summary>
    ''' intInvoiceNum changes only the wording of the messages. The line-item check below looks up
    ''' the line item by sign-up ID regardless of it.
    ''' </summary>
    Public Function DeleteEventSignUp(Optional ByVal intInvoiceNum As Integer = 0) As String
        Dim strResult As String = ""
        Dim strDeleteString As String
        Dim strDeletePaymentString As String
        Dim intLineItemID As Integer = 0

        'if the event sign up record has an associated line item, throw an exception
        SqlCommand1.CommandText = "Select LineItemID From InvoiceLineItem Where EventSignUpID = " & mint_EventSignUpID.ToString
        SqlConnection1.Open()
        ' ExecuteScalar returns Nothing when no line item exists, which converts to 0. When
        ' several exist, the first row's ID is used.
        intLineItemID = SqlCommand1.ExecuteScalar
        SqlConnection1.Close()

        ' A linked line item blocks deletion only while its adjusted amount due, rounded to cents,
        ' is above zero. A remaining 0.004 rounds to 0.00 and the delete goes ahead.
        If intLineItemID > 0 Then
            Dim objLineItem As New IG_InvoiceLineItem
            If System.Math.Round(objLineItem.GetAdjustedAmountDueForLineItem(intLineItemID, Nothing, Nothing), 2) > 0 Then
                ' Both branches throw before any delete runs, so nothing is removed when a balance
                ' is still outstanding.
                If intInvoiceNum > 0 Then
                    Throw New Exception("The sign up you have attempted to delete is linked to Invoice #" & intInvoiceNum.ToString & _
                                        ".  This invoice has an outstanding balance.  Please delete the invoice line item or adjust the invoice and payment records to zero before deleting the sign up record.")
                Else
                    Throw New Exception("This Event Sign Up record has an associated invoice line item.  Please delete the invoice line item before deleting the sign up record.")
                End If
            End If
        End If

        ' The delete statements are joined into one batch and sent as a single command. SQL Server
        ' runs them in the order written: sign-up, then attendees, then survey answers.
        strDeleteString = " DELETE FROM EVENTSIGNUPS WHERE EventSignUpID = " & mint_EventSignUpID.ToString
        strDeletePaymentString = " DELETE FROM EVENTATTENDEES WHERE EventSignUpID = " & mint_EventSignUpID.ToString
        ' Survey answers are matched two ways: by the response stored on the sign-up row and by
        ' responses on EventAttendeesHT rows linked to the sign-up.
        strDeletePaymentString = strDeletePaymentString & " DELETE from SurveyAnswers Where ResponseID = (Select SurveyResponseID From EventSignUps Where EventSignUps.EventSignUpID = " & mint_EventSignUpID.ToString & ") OR ResponseID IN (Select SurveyResponseID From EventAttendeesHT Where EventAttendeesHT.EventSignUpID = " & mint_EventSignUpID.ToString & ")"


        SqlCommand1.CommandText = strDeleteString & strDeletePaymentString

        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            ' With an invoice number, the result reminds the user that refunds and invoice
            ' adjustments are still outstanding.
            If intInvoiceNum > 0 Then
                strResult = "The sign up you deleted was linked to Invoice #" & intInvoiceNum & ".  Please remember to issue any necessary refunds from the credit processing screen or make adjustments to the invoice and payment records."
            Else
                strResult = "Event Sign Up Deleted"
            End If

            Return strResult

        Catch ex As Exception
            ' Unlike InsertEventSignUp, failures here reach the caller as exceptions.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Works only on the arguments, not on this instance's fields, so it can re-point any sign-up
    ''' at another profile.
    ''' </summary>
    Public Function UpdateEventSignUpProfileID(ByVal EventSignUpID As Integer, ByVal ProfileID As Integer, Optional ByVal OrgName As String = Nothing) As String
        Dim strResult As String
        Try
            ' The update runs through IG_Data, so the Finally block below only affects the
            ' component's own connection.
            Dim objData As New IG_Data("")
            Dim strOrgNameAddOn As String = ""
            ' Passing Nothing leaves OrgName unchanged. Passing an empty string sets it to empty
            ' text.
            If Not OrgName Is Nothing Then
                strOrgNameAddOn = ", OrgName = '" & OrgName.Replace("'", "''") & "'"
            End If
            Dim strCommand As String = "Update EventSignUps Set ProfileID = " & ProfileID.ToString & strOrgNameAddOn & " Where EventSignUpID = " & EventSignUpID.ToString
            objData.ExecuteUpdateCommand(strCommand, Nothing, Nothing)
            objData.Dispose()
            strResult = "Event Sign Up Profile ID Updated"
        Catch ex As Exception
            ' As in InsertEventSignUp, failures come back as text rather than as exceptions.
            strResult = ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return strResult

    End Function

    Public Sub CreateInvoiceAndPayment(ByVal EventSignUpID As Integer, ByVal InvoiceBatchNum As String, _
                                       ByVal PaymentBatchNum As String, ByVal TransactionConnection As SqlClient.SqlConnection, _
                                       ByVal TransactionObject As SqlClient.SqlTransaction)
        ' The sign-up is read on the component's own connection. The header, line item and
        ' payments are then written through the caller's connection and transaction. The line-item
        ' amount is the stored Amount column, not a recomputed one.
        Try
            'Create an invoice line item from the event sign up and event price records

            Dim intProfileID As Integer = 0
            Dim intEventID As Integer = 0
            Dim blnOrgInd As Boolean = False
            Dim strOrgName As String = ""
            Dim strFName As String = ""
            Dim strLName As String = ""
            Dim strAddress1 As String = ""
            Dim strAddress2 As String = ""
            Dim strCity As String = ""
            Dim strState As String = ""
            Dim strZip As String = ""
            Dim strZipExt As String = ""
            Dim strPrefix As String = ""
            Dim strSuffix As String = ""
            Dim strPhone As String = ""
            Dim strDueDate As String = System.DateTime.Now.ToShortDateString
            Dim intPaymentTypeID As Integer = 0
            Dim strCheckNum As String = ""
            Dim intPaymentOption As Integer = 0
            Dim strRefNum As String = ""
            Dim strNameOnCard As String = ""
            Dim strBillToAddress As String = ""
            Dim strBillToCity As String = ""
            Dim strBillToState As String = ""
            Dim strBillToZip As String = ""
            Dim strCCNum As String = ""
            Dim strCCV As String = ""
            Dim intCCMonth As Integer = 0
            Dim intCCYear As Integer = 0
            Dim strCardType As String = ""

            Dim strItemName As String = ""
            Dim intItemNum As Integer = 0
            Dim dblUnitPrice As Decimal = 0
            Dim dblQuantity As Decimal = 1
            Dim strDescription As String = ""
            Dim dblBasePrice As Decimal = 0
            Dim dblFlatFee As Decimal = 0
            Dim dblAmount As Decimal = 0    'line item amount
            Dim strOptions As String = ""
            Dim intCommunicateWithProfileID As Integer = 0
            Dim blnDoNotInvoice As Boolean = False

            Dim intTaxable As Integer = 0

            'assuming attendees are individuals, no orgID

            SqlCommand1.CommandText = "SELECT EventSignUps.*, EventPrice.*, RevenueItems.ItemName From EventSignUps Inner Join EventPrice ON EventSignUps.EventPriceID = EventPrice.EventPriceID Inner Join RevenueItems On EventPrice.ItemNum = RevenueItems.ItemNum Where EventSignUpID = " & EventSignUpID.ToString

            ' This read happens outside the caller's transaction.
            SqlConnection1.Open()
            Dim SignUpReader As SqlClient.SqlDataReader

            SignUpReader = SqlCommand1.ExecuteReader
            ' Each row overwrites the locals, so the last row wins. With no row, intProfileID
            ' stays 0 and no invoicing takes place.
            Do While SignUpReader.Read
                intProfileID = SignUpReader("ProfileID")
                intEventID = SignUpReader("EventID")
                'dealing with organizations?
                blnOrgInd = SignUpReader("OrgInd")
                strOrgName = SignUpReader("OrgName").ToString
                strFName = SignUpReader("FName").ToString
                strLName = SignUpReader("LName").ToString
                strAddress1 = SignUpReader("Address1").ToString
                strAddress2 = SignUpReader("Address2").ToString
                strCity = SignUpReader("City").ToString
                strState = SignUpReader("State").ToString
                strZip = SignUpReader("Zip").ToString
                strZipExt = SignUpReader("ZipExt").ToString
                strPrefix = SignUpReader("Prefix").ToString
                strSuffix = SignUpReader("Suffix").ToString

                ' CDate throws when InvoiceDateDue is null, which aborts the whole method through
                ' the rethrow below.
                strDueDate = CDate(SignUpReader("InvoiceDateDue")).ToShortDateString()
                intPaymentTypeID = SignUpReader("PaymentTypeID")
                strCheckNum = SignUpReader("CheckNum").ToString
                intPaymentOption = SignUpReader("PaymentOption")
                strRefNum = SignUpReader("Refno").ToString

                strNameOnCard = SignUpReader("CC_NameOnCard").ToString
                strBillToAddress = SignUpReader("CC_BillingAddress").ToString
                strBillToCity = SignUpReader("CC_City").ToString
                strBillToState = SignUpReader("CC_State").ToString
                strBillToZip = SignUpReader("CC_Zip").ToString
                strCCNum = SignUpReader("CC_CardNumber").ToString
                strCCV = SignUpReader("CC_SecurityCode").ToString
                ' Integer locals take these columns through implicit conversion, so a null expiry
                ' month or year throws.
                intCCMonth = SignUpReader("CC_MonthExpire")
                intCCYear = SignUpReader("CC_YearExpire")
                strCardType = SignUpReader("CC_TypeOfCard").ToString

                strItemName = SignUpReader("ItemName").ToString
                intItemNum = SignUpReader("ItemNum")
                dblUnitPrice = SignUpReader("UnitPrice")
                dblQuantity = SignUpReader("Quantity")
                strDescription = SignUpReader("Descr").ToString
                dblBasePrice = SignUpReader("BasePrice")
                dblFlatFee = SignUpReader("FlatFee")
                dblAmount = SignUpReader("Amount")
                intTaxable = SignUpReader("Taxable")
                strOptions = ""

                intCommunicateWithProfileID = SignUpReader("CommunicateWithProfileID")
                ' The integer column becomes a Boolean here, so any nonzero value skips invoicing.
                blnDoNotInvoice = SignUpReader("DoNotInvoice")
            Loop

            SignUpReader.Close()
            SqlConnection1.Close()

            ' VB's And does not short-circuit, so EventInvoiceAlreadyCreated is queried even when
            ' the profile is 0 or invoicing is disabled. Any existing line item for this sign-up
            ' stops all creation.
            If intProfileID <> 0 And (Not blnDoNotInvoice) And Not EventInvoiceAlreadyCreated(EventSignUpID) Then
                'create the invoice record

                'first check if header with batch number exists
                Dim intInvoiceNumber As Integer = EventInvoiceHeaderAlreadyCreated(intEventID, intProfileID, InvoiceBatchNum, TransactionObject, TransactionConnection)

                'if not create invoice
                If intInvoiceNumber = 0 Then
                    ' A new header carries the full amount as TotalCost and 0 as AmountPaid. A
                    ' header found by EventInvoiceHeaderAlreadyCreated is reused unchanged.
                    Dim objInvoice As New IG_Invoice
                    objInvoice.AmountPaid = 0 'will be updated further down
                    objInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

                    objInvoice.CustomerComments = ""
                    objInvoice.DateChanged = System.DateTime.Now.ToString()
                    objInvoice.DateCreated = System.DateTime.Now.ToString()
                    objInvoice.DateDue = strDueDate
                    objInvoice.DiscountAmount = 0
                    objInvoice.DiscountType = ""
                    objInvoice.InvoiceDate = System.DateTime.Now().ToString()
                    objInvoice.Memo = ""
                    objInvoice.PO = ""
                    objInvoice.ProfileID = intProfileID
                    objInvoice.ReferenceNumber = ""
                    objInvoice.Rep = ""
                    objInvoice.ShippingCost = 0
                    ' Organization sign-ups are billed and shipped under the organization name,
                    ' everyone else under first and last name.
                    If blnOrgInd Then
                        objInvoice.BillToName = strOrgName
                    Else
                        objInvoice.BillToName = strFName & " " & strLName
                    End If
                    objInvoice.BillToAddress1 = strAddress1
                    objInvoice.BillToAddress2 = strAddress2
                    objInvoice.BillToCity = strCity
                    objInvoice.BillToState = strState
                    objInvoice.BillToZip = strZip
                    objInvoice.BillToZipExt = strZipExt
                    If blnOrgInd Then
                        objInvoice.ShipToName = strOrgName
                    Else
                        objInvoice.ShipToName = strFName & " " & strLName
                    End If
                    objInvoice.ShipToAddress1 = strAddress1
                    objInvoice.ShipToAddress2 = strAddress2
                    objInvoice.ShipToCity = strCity
                    objInvoice.ShipToState = strState
                    objInvoice.ShipToZip = strZip
                    objInvoice.ShipToZipExt = strZipExt
                    objInvoice.ShipVia = ""
                    objInvoice.TaxAmount = 0
                    objInvoice.TaxType = ""
                    objInvoice.Terms = ""
                    objInvoice.TotalCost = dblAmount
                    objInvoice.BatchCreation = InvoiceBatchNum
                    objInvoice.BatchPosting = ""
                    ' Trim removes only outer spaces, so an empty prefix and suffix give Ann Lee.
                    ' An empty first name in the middle would still leave two spaces inside.
                    objInvoice.Attention = Trim(strPrefix & " " & strFName & " " & strLName & " " & strSuffix)
                    objInvoice.CommunicateWithProfileID = intCommunicateWithProfileID

                    ' The new invoice number is read back from the object after the insert, so the
                    ' line item below can point at it.
                    objInvoice.InsertInvoice(TransactionConnection, TransactionObject)
                    intInvoiceNumber = objInvoice.InvoiceNumber
                End If
                'now create the line item
                Dim objInvLineItem As New IG_InvoiceLineItem

                ' The line item is filled from the price row and the stored sign-up amount, and is
                ' tied back to the sign-up through EventSignUpID.
                objInvLineItem.Amount = dblAmount
                objInvLineItem.BasePrice = dblBasePrice
                objInvLineItem.Descr = strDescription
                objInvLineItem.FlatFee = dblFlatFee
                objInvLineItem.InvoiceNum = intInvoiceNumber
                objInvLineItem.ItemName = strItemName
                objInvLineItem.ItemNum = intItemNum
                objInvLineItem.Options = strOptions
                objInvLineItem.Quantity = dblQuantity
                objInvLineItem.Taxable = intTaxable
                objInvLineItem.UnitPrice = dblUnitPrice
                objInvLineItem.ServicePeriod_EndDate = System.DateTime.Now.ToString
                objInvLineItem.ServicePeriod_StartDate = System.DateTime.Now.ToString
                objInvLineItem.SoldBy = 0
                objInvLineItem.ApplyDate = System.DateTime.Now.ToString
                objInvLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

                objInvLineItem.CommissionAmount = 0
                objInvLineItem.CommissionPercent = 0
                objInvLineItem.DateChanged = System.DateTime.Now.ToString
                objInvLineItem.DateCreated = System.DateTime.Now.ToString
                objInvLineItem.EventSignUpID = EventSignUpID
                objInvLineItem.InsertInvoiceLineItem(TransactionConnection, TransactionObject, True)

                'now if it has been paid in advance create a payment record
                If intPaymentTypeID <> Nothing Then
                    'make the payment header record
                    Dim objPaymentHeader As New IG_PaymentHeader

                    ' Reached only when PaymentTypeID is nonzero, because comparing an Integer
                    ' with Nothing compares it with 0.
                    objPaymentHeader.Amount = dblAmount
                    objPaymentHeader.PaymentDate = System.DateTime.Now.ToString
                    objPaymentHeader.DateChanged = System.DateTime.Now.ToString
                    objPaymentHeader.DateCreated = System.DateTime.Now.ToString
                    objPaymentHeader.Notes = ""
                    objPaymentHeader.PaymentTypeID = intPaymentTypeID
                    objPaymentHeader.Refno = strRefNum
                    objPaymentHeader.ProfileID = intProfileID
                    objPaymentHeader.CheckNum = strCheckNum
                    objPaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objPaymentHeader.CreditCardNumber = strCCNum
                    Dim strMont As String = ""
                    Dim strYear As String = ""
                    ' Builds ValidThrough as two-digit month plus two-digit year. Month 3 with
                    ' year 1234 gives 03 and 34, so 0334. A year already two digits long is kept
                    ' as is.
                    If intCCMonth.ToString.Length = 1 Then
                        strMont = "0" & intCCMonth.ToString
                    Else
                        strMont = intCCMonth.ToString
                    End If
                    If intCCYear.ToString.Length = 4 Then
                        strYear = Microsoft.VisualBasic.Right(intCCYear.ToString, 2)
                    Else
                        strYear = intCCYear.ToString
                    End If
                    objPaymentHeader.ValidThrough = strMont & strYear
                    objPaymentHeader.NameOnCard = strNameOnCard.ToString
                    objPaymentHeader.BillingAddress1 = strBillToAddress
                    objPaymentHeader.BillingAddress2 = ""
                    objPaymentHeader.BillingCity = strBillToCity
                    objPaymentHeader.BillingState = strBillToState
                    objPaymentHeader.BillingZip = strBillToZip
                    objPaymentHeader.BillingZipExt = ""
                    objPaymentHeader.PIN = strCCV
                    objPaymentHeader.PhoneNum = strPhone
                    objPaymentHeader.PaymentSource = ""
                    objPaymentHeader.BatchCreation = PaymentBatchNum
                    objPaymentHeader.BatchPosting = ""
                    objPaymentHeader.ApplyDate = System.DateTime.Now.ToString
                    objPaymentHeader.TypeOfCard = strCardType
                    objPaymentHeader.InsertPaymentHeader(TransactionConnection, TransactionObject)

                    ' The header ID assigned by the insert links the detail payment below to it.
                    Dim intHeaderID As Integer = objPaymentHeader.PaymentHeaderID
                    'make the related payment detail record

                    Dim objPayment As New IG_InvoicePayment
                    objPayment.PaymentHeaderID = intHeaderID
                    objPayment.Amount = dblAmount
                    objPayment.PaymentDate = System.DateTime.Now().ToString()
                    objPayment.DateChanged = System.DateTime.Now().ToString()
                    objPayment.DateCreated = System.DateTime.Now().ToString()
                    objPayment.InvoiceNum = intInvoiceNumber
                    ' Ties the payment to the line item just inserted through the number that
                    ' insert assigned.
                    objPayment.InvoiceLineItemID = objInvLineItem.LineItemNum
                    objPayment.Notes = ""
                    objPayment.PaymentTypeID = intPaymentTypeID
                    ' Looks up the display name for the type ID with the shared command. An
                    ' unknown ID yields an empty string.
                    objPayment.PaymentType = GetPaymentType(intPaymentTypeID)
                    objPayment.Refno = strRefNum
                    objPayment.ProfileID = intProfileID
                    objPayment.CheckNum = strCheckNum
                    objPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    objPayment.CreditCardNumber = strCCNum
                    objPayment.ValidThrough = strMont & strYear
                    objPayment.NameOnCard = strNameOnCard.ToString
                    objPayment.BillingAddress1 = strBillToAddress.ToString
                    objPayment.BillingAddress2 = ""
                    objPayment.BillingCity = strBillToCity
                    objPayment.BillingState = strBillToState
                    objPayment.BillingZip = strBillToZip
                    objPayment.BillingZipExt = ""
                    objPayment.PIN = strCCV
                    objPayment.PhoneNum = strPhone
                    objPayment.PaymentSource = ""
                    objPayment.BatchCreation = PaymentBatchNum
                    objPayment.BatchPosting = ""
                    objPayment.ApplyDate = System.DateTime.Now().ToString()
                    objPayment.AppliedFromUnappliedPaymentID = 0
                    objPayment.InsertInvoicePayment(TransactionConnection, TransactionObject)
                    objPayment = Nothing

                End If
            End If


        Catch ex As Exception

            ' Errors propagate to the caller, which holds the transaction these inserts ran in.
            Throw ex

        Finally
            ' Closes the component connection if the early read left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Sub CreateInvoiceAndPayments(ByVal EventSignUpID As Integer, ByVal InvoiceBatchNum As String, _
                                         ByVal PaymentBatchNum As String, ByVal TransactionConnection As SqlClient.SqlConnection, _
                                         ByVal TransactionObject As SqlClient.SqlTransaction, Optional ByVal strPaymentDate As String = "", Optional ByVal intInvoiceNum As Integer = 0)

        ' The line item ID is received from the helpers below but not returned to the caller.
        Dim intLineItemID As Integer = 0
        Dim dtEventSignUps As New DataTable
        Dim objData As New IG_Data("")
        ' Inner joins mean a sign-up missing its price or revenue item yields no rows.
        ' CreateInvoiceHeaderIfNecessary turns that into an exception, and with a supplied invoice
        ' number the line-item method fails its amount check instead.
        objData.GetDataAdapter("SELECT EventSignUps.*, EventPrice.*, RevenueItems.ItemName From EventSignUps Inner Join EventPrice ON EventSignUps.EventPriceID = EventPrice.EventPriceID Inner Join RevenueItems On EventPrice.ItemNum = RevenueItems.ItemNum Where EventSignUpID = " & EventSignUpID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtEventSignUps)
        objData.Dispose()

        ' An invoice number of 0 means find or create a header first. A supplied number attaches
        ' the line item directly to that invoice.
        If intInvoiceNum = 0 Then

            ' Both helpers treat an empty date as today, so these two branches differ only in
            ' whether a caller-supplied date is forwarded.
            If strPaymentDate = "" Then
                intInvoiceNum = CreateInvoiceHeaderIfNecessary(dtEventSignUps, EventSignUpID, InvoiceBatchNum, PaymentBatchNum, TransactionConnection, TransactionObject)
                ' The header must come first so the line item has an invoice number. The line-item
                ' method then creates the payment itself.
                intLineItemID = CreateInvoiceLineItemIfNecessary(dtEventSignUps, EventSignUpID, intInvoiceNum, PaymentBatchNum, TransactionConnection, TransactionObject)
            Else
                intInvoiceNum = CreateInvoiceHeaderIfNecessary(dtEventSignUps, EventSignUpID, InvoiceBatchNum, PaymentBatchNum, TransactionConnection, TransactionObject, strPaymentDate)
                intLineItemID = CreateInvoiceLineItemIfNecessary(dtEventSignUps, EventSignUpID, intInvoiceNum, PaymentBatchNum, TransactionConnection, TransactionObject, strPaymentDate)
            End If
        Else

            ' No date is passed on this path, so the line item and any payment are dated today
            ' even when strPaymentDate was given.
            intLineItemID = CreateInvoiceLineItemIfNecessary(dtEventSignUps, EventSignUpID, intInvoiceNum, PaymentBatchNum, TransactionConnection, TransactionObject)

        End If

    End Sub

    Public Function CreateInvoiceHeaderIfNecessary(ByVal dt As DataTable, ByVal EventSignUpID As Integer, ByVal InvoiceBatchNum As String, _
                                                  ByVal PaymentBatchNum As String, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction, Optional ByVal strPaymentDate As String = "") As Integer

        ' An empty date defaults to today's short date, which becomes the invoice date below.
        If strPaymentDate = "" Then
            strPaymentDate = System.DateTime.Today.ToShortDateString
        End If

        'Create an invoice line item from the event sign up and event price records

        Dim intProfileID As Integer = 0
        Dim intEventID As Integer = 0
        Dim blnOrgInd As Boolean = False
        Dim strOrgName As String = ""
        Dim strFName As String = ""
        Dim strLName As String = ""
        Dim strAddress1 As String = ""
        Dim strAddress2 As String = ""
        Dim strCity As String = ""
        Dim strState As String = ""
        Dim strZip As String = ""
        Dim strZipExt As String = ""
        Dim strPrefix As String = ""
        Dim strSuffix As String = ""
        Dim strPhone As String = ""
        Dim strDueDate As String = System.DateTime.Today.ToShortDateString
        Dim intPaymentTypeID As Integer = 0
        Dim strCheckNum As String = ""
        Dim intPaymentOption As Integer = 0
        Dim strRefNum As String = ""
        Dim strNameOnCard As String = ""
        Dim strBillToAddress As String = ""
        Dim strBillToCity As String = ""
        Dim strBillToState As String = ""
        Dim strBillToZip As String = ""
        Dim strCCNum As String = ""
        Dim strCCV As String = ""
        Dim intCCMonth As Integer = 0
        Dim intCCYear As Integer = 0
        Dim strCardType As String = ""

        Dim strItemName As String = ""
        Dim intItemNum As Integer = 0
        Dim dblUnitPrice As Decimal = 0
        Dim dblQuantity As Decimal = 1
        Dim strDescription As String = ""
        Dim dblBasePrice As Decimal = 0
        Dim dblFlatFee As Decimal = 0
        Dim dblAmount As Decimal = 0    'line item amount
        Dim strOptions As String = ""
        Dim intCommunicateWithProfileID As Integer = 0
        Dim blnDoNotInvoice As Boolean = False

        Dim intTaxable As Integer = 0
        Dim objRow As DataRow
        Dim blnRowsFound As Boolean = False
        ' Each row overwrites the locals, so the last row wins. blnRowsFound separates an empty
        ' table from a real row.
        For Each objRow In dt.Rows
            intProfileID = objRow("ProfileID")
            'dealing with organizations?
            blnOrgInd = objRow("OrgInd")
            strOrgName = objRow("OrgName").ToString
            strFName = objRow("FName").ToString
            strLName = objRow("LName").ToString
            strAddress1 = objRow("Address1").ToString
            strAddress2 = objRow("Address2").ToString
            strCity = objRow("City").ToString
            strState = objRow("State").ToString
            strZip = objRow("Zip").ToString
            strZipExt = objRow("ZipExt").ToString
            strPrefix = objRow("Prefix").ToString
            strSuffix = objRow("Suffix").ToString
            dblAmount = objRow("Amount")
            intEventID = objRow("EventID")
            ' Only this column is checked for null. A null in ProfileID, OrgInd, Amount or EventID
            ' would throw on conversion.
            If objRow("CommunicateWithProfileID") Is DBNull.Value Then
                intCommunicateWithProfileID = 0
            Else
                intCommunicateWithProfileID = objRow("CommunicateWithProfileID")
            End If

            ' The due date is always today's date, whatever the loaded row contains.
            strDueDate = System.DateTime.Now.ToShortDateString
            blnDoNotInvoice = objRow("DoNotInvoice")
            blnRowsFound = True
        Next

        ' An empty table means the join found nothing: the sign-up, its price or its revenue item
        ' is missing.
        If Not blnRowsFound Then
            Throw New Exception("Either the event item or associated revenue item for event sign up id " & EventSignUpID.ToString & " does not exist, or the event sign up record itself no longer exists.")
        End If
        Dim intInvoiceNumber As Integer = 0
        ' Both calls run in the caller's transaction. A nonzero result from the first means an
        ' unposted invoice for this profile, event and batch exists, and the second call fetches
        ' its number.
        If EventInvoiceHeaderAlreadyCreated(intEventID, intProfileID, InvoiceBatchNum, TransactionObject, TransactionConnection) <> Nothing Then
            intInvoiceNumber = EventInvoiceHeaderAlreadyCreated(intEventID, intProfileID, InvoiceBatchNum, TransactionObject, TransactionConnection)

        Else

            'create the invoice record with zero amount due

            'if not create invoice

            Dim objInvoice As New IG_Invoice
            ' A new header is created with zero totals. The amounts are carried on the line item
            ' and payments created after it.
            objInvoice.AmountPaid = 0 'will be updated further down
            objInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            objInvoice.CustomerComments = ""
            objInvoice.DateChanged = System.DateTime.Now.ToString()
            objInvoice.DateCreated = System.DateTime.Now.ToString()
            objInvoice.DateDue = strDueDate
            objInvoice.DiscountAmount = 0
            objInvoice.DiscountType = ""
            ' The invoice date is the payment date passed in, or today when none was given.
            objInvoice.InvoiceDate = strPaymentDate
            objInvoice.Memo = ""
            objInvoice.PO = ""
            objInvoice.ProfileID = intProfileID
            objInvoice.ReferenceNumber = ""
            objInvoice.Rep = ""
            objInvoice.ShippingCost = 0
            If blnOrgInd Then
                objInvoice.BillToName = strOrgName
            Else
                objInvoice.BillToName = strFName & " " & strLName
            End If
            objInvoice.BillToAddress1 = strAddress1
            objInvoice.BillToAddress2 = strAddress2
            objInvoice.BillToCity = strCity
            objInvoice.BillToState = strState
            objInvoice.BillToZip = strZip
            objInvoice.BillToZipExt = strZipExt
            If blnOrgInd Then
                objInvoice.ShipToName = strOrgName
            Else
                objInvoice.ShipToName = strFName & " " & strLName
            End If
            objInvoice.ShipToAddress1 = strAddress1
            objInvoice.ShipToAddress2 = strAddress2
            objInvoice.ShipToCity = strCity
            objInvoice.ShipToState = strState
            objInvoice.ShipToZip = strZip
            objInvoice.ShipToZipExt = strZipExt
            objInvoice.ShipVia = ""
            objInvoice.TaxAmount = 0
            objInvoice.TaxType = ""
            objInvoice.Terms = ""
            objInvoice.TotalCost = 0
            objInvoice.BatchCreation = InvoiceBatchNum
            objInvoice.BatchPosting = ""
            objInvoice.Attention = Trim(strPrefix & " " & strFName & " " & strLName & " " & strSuffix)
            objInvoice.CommunicateWithProfileID = intCommunicateWithProfileID

            ' The invoice number assigned by the insert is read back and returned for the
            ' line-item step.
            objInvoice.InsertInvoice(TransactionConnection, TransactionObject)
            intInvoiceNumber = objInvoice.InvoiceNumber
        End If
        Return intInvoiceNumber

    End Function

    Public Function CreateInvoiceLineItemIfNecessary(ByVal dt As DataTable, ByVal EventSignUpID As Integer, ByVal InvoiceNumber As Integer, _
                                                  ByVal PaymentBatchNum As String, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction, Optional ByVal strPaymentDate As String = "") As Integer


        'Create an invoice line item from the event sign up and event price records
        If strPaymentDate = "" Then
            ' The same default applies here, and the date is passed on to any payment created
            ' below.
            strPaymentDate = System.DateTime.Today.ToShortDateString
        End If


        Dim intLineItemNum As Integer = 0
        Dim intProfileID As Integer = 0
        Dim blnOrgInd As Boolean = False
        Dim strOrgName As String = ""
        Dim strFName As String = ""
        Dim strLName As String = ""
        Dim strAddress1 As String = ""
        Dim strAddress2 As String = ""
        Dim strCity As String = ""
        Dim strState As String = ""
        Dim strZip As String = ""
        Dim strZipExt As String = ""
        Dim strPrefix As String = ""
        Dim strSuffix As String = ""
        Dim strPhone As String = ""
        Dim strDueDate As String = ""
        Dim intPaymentTypeID As Integer = 0
        Dim strCheckNum As String = ""
        Dim intPaymentOption As Integer = 0
        Dim strRefNum As String = ""
        Dim strNameOnCard As String = ""
        Dim strBillToAddress As String = ""
        Dim strBillToCity As String = ""
        Dim strBillToState As String = ""
        Dim strBillToZip As String = ""
        Dim strCCNum As String = ""
        Dim strCCV As String = ""
        Dim intCCMonth As Integer = 0
        Dim intCCYear As Integer = 0
        Dim strCardType As String = ""

        Dim strItemName As String = ""
        Dim intItemNum As Integer = 0
        Dim dblUnitPrice As Decimal = 0
        Dim dblQuantity As Decimal = 1
        Dim strDescription As String = ""
        Dim dblBasePrice As Decimal = 0
        Dim dblFlatFee As Decimal = 0
        Dim dblAmount As Decimal = 0    'line item amount
        Dim strOptions As String = ""
        Dim intCommunicateWithProfileID As Integer = 0
        Dim blnDoNotInvoice As Boolean = False

        Dim intTaxable As Integer = 0

        Dim objRow As DataRow
        ' As in the header method, the last row wins. An empty table leaves the amount at 0.
        For Each objRow In dt.Rows

            intProfileID = objRow("ProfileID")
            'dealing with organizations?
            blnOrgInd = objRow("OrgInd")
            strOrgName = objRow("OrgName").ToString
            strFName = objRow("FName").ToString
            strLName = objRow("LName").ToString
            strAddress1 = objRow("Address1").ToString
            strAddress2 = objRow("Address2").ToString
            strCity = objRow("City").ToString
            strState = objRow("State").ToString
            strZip = objRow("Zip").ToString
            strZipExt = objRow("ZipExt").ToString
            strPrefix = objRow("Prefix").ToString
            strSuffix = objRow("Suffix").ToString

            strItemName = objRow("ItemName").ToString
            intItemNum = objRow("ItemNum")
            dblUnitPrice = objRow("UnitPrice")
            dblQuantity = objRow("Quantity")
            strDescription = objRow("Descr").ToString
            dblBasePrice = objRow("BasePrice")
            dblFlatFee = objRow("FlatFee")
            ' The amount is recomputed from the price row instead of using the stored Amount.
            ' Quantity 2 at unit price 15, plus base price 5 and flat fee 2.5, gives 30 + 5 + 2.5
            ' = 37.50.
            dblAmount = (dblQuantity * dblUnitPrice) + dblBasePrice + dblFlatFee
            ' The Taxable column is reduced to 1 or 0 for the line item.
            If objRow("Taxable") Then
                intTaxable = 1
            Else
                intTaxable = 0
            End If
            strOptions = ""

            ' The payment type is read from the sign-up row and decides, further down, whether a
            ' payment is created.
            intPaymentTypeID = objRow("PaymentTypeID")

        Next
        ' This check runs before the lookup for an existing line item, so a zero-priced sign-up
        ' throws even when a line item already exists. An empty table also lands here, with an
        ' amount of 0.
        If System.Convert.ToDouble(dblAmount) < 0.01 Then
            Throw New Exception("Invoice Line Items from event sign ups must have amounts greater than $0.01")
        End If
        ' The lookup runs twice, on the component connection outside the transaction. A nonzero
        ' result reuses that line item instead of inserting a second one for the same sign-up.
        If EventInvoiceLineItemAlreadyCreated(EventSignUpID) <> Nothing Then
            intLineItemNum = EventInvoiceLineItemAlreadyCreated(EventSignUpID)

        Else
            ' Built from the recomputed amount and the price row, dated with the payment date and
            ' linked to the given invoice.
            Dim objInvLineItem As New IG_InvoiceLineItem

            objInvLineItem.Amount = dblAmount
            objInvLineItem.BasePrice = dblBasePrice
            objInvLineItem.Descr = strDescription
            objInvLineItem.FlatFee = dblFlatFee
            objInvLineItem.InvoiceNum = InvoiceNumber
            objInvLineItem.ItemName = strItemName
            objInvLineItem.ItemNum = intItemNum
            objInvLineItem.Options = strOptions
            objInvLineItem.Quantity = dblQuantity
            objInvLineItem.Taxable = intTaxable
            objInvLineItem.UnitPrice = dblUnitPrice
            objInvLineItem.ServicePeriod_EndDate = System.DateTime.Now.ToString
            objInvLineItem.ServicePeriod_StartDate = System.DateTime.Now.ToString
            objInvLineItem.SoldBy = 0
            objInvLineItem.ApplyDate = strPaymentDate
            objInvLineItem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            objInvLineItem.CommissionAmount = 0
            objInvLineItem.CommissionPercent = 0
            objInvLineItem.DateChanged = System.DateTime.Now.ToString
            objInvLineItem.DateCreated = System.DateTime.Now.ToString
            objInvLineItem.EventSignUpID = EventSignUpID
            objInvLineItem.InsertInvoiceLineItem(TransactionConnection, TransactionObject, True)
            ' The inserted line item's number is read back and used for the payment and the return
            ' value.
            intLineItemNum = objInvLineItem.LineItemNum
        End If

        ' Payment creation depends only on a nonzero payment type, whether the line item was just
        ' inserted or already existed.
        If intPaymentTypeID <> Nothing Then
            CreateInvoicePaymentIfNecessary(EventSignUpID, InvoiceNumber, intLineItemNum, PaymentBatchNum, TransactionConnection, TransactionObject, strPaymentDate)
        End If

        Return intLineItemNum

    End Function


    ''' <summary>
    ''' Returns the ID from the last row read, or 0 when the sign-up has no line item. It uses the
    ''' component connection, not a caller's transaction.
    ''' </summary>
    Public Function EventInvoiceLineItemAlreadyCreated(ByVal EventSignUpID As Integer) As Integer
        Dim intLineItemID As Integer = 0

        SqlCommand1.CommandText = "Select LineItemID From InvoiceLineItem Where InvoiceLineItem.EventSignUpID = " & EventSignUpID.ToString
        SqlConnection1.Open()
        Dim InvoiceReader As SqlClient.SqlDataReader
        InvoiceReader = SqlCommand1.ExecuteReader
        'check for invoice line item already there
        Do While InvoiceReader.Read
            ' GetInt32 requires the LineItemID column to be a 32-bit integer and throws on a null.
            intLineItemID = InvoiceReader.GetInt32(0)
        Loop
        InvoiceReader.Close()
        SqlConnection1.Close()

        Return intLineItemID

    End Function

    ''' <summary>
    ''' Returns True after writing a payment header and detail for the main line item plus one pair
    ''' for each tax line item. Returns False when the sign-up has no payment type.
    ''' </summary>
    Public Function CreateInvoicePaymentIfNecessary(ByVal EventSignUpID As Integer, ByVal InvoiceNumber As Integer, ByVal InvoiceLineItemID As Integer, _
                                                    ByVal PaymentBatchNum As String, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction, _
                                                    Optional ByVal strPaymentDate As String = "") As Boolean

        If strPaymentDate = "" Then
            strPaymentDate = System.DateTime.Today.ToShortDateString
        End If

        ' One IG_Data object serves both the sign-up read and the later tax-line lookup.
        Dim objData As New IG_Data("")
        Dim intProfileID As Integer = 0
        Dim blnOrgInd As Boolean = False
        Dim strOrgName As String = ""
        Dim strFName As String = ""
        Dim strLName As String = ""
        Dim strAddress1 As String = ""
        Dim strAddress2 As String = ""
        Dim strCity As String = ""
        Dim strState As String = ""
        Dim strZip As String = ""
        Dim strZipExt As String = ""
        Dim strPrefix As String = ""
        Dim strSuffix As String = ""
        Dim strPhone As String = ""
        Dim strDueDate As String = ""
        Dim intPaymentTypeID As Integer = 0
        Dim strCheckNum As String = ""
        Dim intPaymentOption As Integer = 0
        Dim strRefNum As String = ""
        Dim strNameOnCard As String = ""
        Dim strBillToAddress As String = ""
        Dim strBillToCity As String = ""
        Dim strBillToState As String = ""
        Dim strBillToZip As String = ""
        Dim strCCNum As String = ""
        Dim strCCV As String = ""
        Dim intCCMonth As Integer = 0
        Dim intCCYear As Integer = 0
        Dim strCardType As String = ""

        Dim strItemName As String = ""
        Dim intItemNum As Integer = 0
        Dim dblUnitPrice As Decimal = 0
        Dim dblQuantity As Decimal = 1
        Dim strDescription As String = ""
        Dim dblBasePrice As Decimal = 0
        Dim dblFlatFee As Decimal = 0
        Dim dblAmount As Decimal = 0    'line item amount
        Dim strOptions As String = ""
        Dim intCommunicateWithProfileID As Integer = 0
        Dim blnDoNotInvoice As Boolean = False

        Dim intTaxable As Integer = 0

        ' Left outer joins let a sign-up without a matching price or revenue item still return a
        ' row, with ISNULL turning a missing item name into an empty string.
        Dim strCommand As String = "SELECT EventSignUps.*, EventPrice.*, ISNULL(RevenueItems.ItemName, '') as ItemName From EventSignUps Left Outer Join EventPrice ON EventSignUps.EventPriceID = EventPrice.EventPriceID Left Outer Join RevenueItems On EventPrice.ItemNum = RevenueItems.ItemNum Where EventSignUpID = " & EventSignUpID.ToString
        objData.OpenDataReader(strCommand)
        Do While objData.DataReader.Read
            intProfileID = objData.DataReader("ProfileID")
            'dealing with organizations?
            blnOrgInd = objData.DataReader("OrgInd")
            strOrgName = objData.DataReader("OrgName").ToString
            strFName = objData.DataReader("FName").ToString
            strLName = objData.DataReader("LName").ToString
            strAddress1 = objData.DataReader("Address1").ToString
            strAddress2 = objData.DataReader("Address2").ToString
            strCity = objData.DataReader("City").ToString
            strState = objData.DataReader("State").ToString
            strZip = objData.DataReader("Zip").ToString
            strZipExt = objData.DataReader("ZipExt").ToString
            strPrefix = objData.DataReader("Prefix").ToString
            strSuffix = objData.DataReader("Suffix").ToString
            ' Only this method reads the sign-up's phone, so only payments written here carry a
            ' phone number.
            strPhone = objData.DataReader("Phone").ToString
            intPaymentTypeID = objData.DataReader("PaymentTypeID")
            strCheckNum = objData.DataReader("CheckNum").ToString
            intPaymentOption = objData.DataReader("PaymentOption")
            strRefNum = objData.DataReader("Refno").ToString

            strNameOnCard = objData.DataReader("CC_NameOnCard").ToString
            strBillToAddress = objData.DataReader("CC_BillingAddress").ToString
            strBillToCity = objData.DataReader("CC_City").ToString
            strBillToState = objData.DataReader("CC_State").ToString
            strBillToZip = objData.DataReader("CC_Zip").ToString
            strCCNum = objData.DataReader("CC_CardNumber").ToString
            strCCV = objData.DataReader("CC_SecurityCode").ToString
            intCCMonth = objData.DataReader("CC_MonthExpire")
            intCCYear = objData.DataReader("CC_YearExpire")
            strCardType = objData.DataReader("CC_TypeOfCard").ToString

            strItemName = objData.DataReader("ItemName").ToString
            intItemNum = objData.DataReader("ItemNum")
            dblUnitPrice = objData.DataReader("UnitPrice")
            dblQuantity = objData.DataReader("Quantity")
            strDescription = objData.DataReader("Descr").ToString
            dblBasePrice = objData.DataReader("BasePrice")
            dblFlatFee = objData.DataReader("FlatFee")
            ' Same formula as the line-item method, so the payment matches the line item that
            ' method computed.
            dblAmount = (dblQuantity * dblUnitPrice) + dblBasePrice + dblFlatFee
            If objData.DataReader("Taxable") Then
                intTaxable = 1
            Else
                intTaxable = 0
            End If
            strOptions = ""
        Loop

        objData.CloseDataReader()

        ' A zero payment type skips every insert below and returns False.
        If intPaymentTypeID <> Nothing Then
            'make the payment header record

            Dim objPaymentHeader As New IG_PaymentHeader

            objPaymentHeader.Amount = dblAmount

            ' Payment and apply dates use the supplied date. DateCreated and DateChanged use the
            ' current time.
            objPaymentHeader.PaymentDate = strPaymentDate
            objPaymentHeader.DateChanged = System.DateTime.Now.ToString
            objPaymentHeader.DateCreated = System.DateTime.Now.ToString
            objPaymentHeader.Notes = ""
            objPaymentHeader.PaymentTypeID = intPaymentTypeID
            objPaymentHeader.Refno = strRefNum
            objPaymentHeader.ProfileID = intProfileID
            objPaymentHeader.CheckNum = strCheckNum
            objPaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objPaymentHeader.CreditCardNumber = strCCNum
            Dim strMont As String = ""
            Dim strYear As String = ""
            If intCCMonth.ToString.Length = 1 Then
                strMont = "0" & intCCMonth.ToString
            Else
                strMont = intCCMonth.ToString
            End If
            If intCCYear.ToString.Length = 4 Then
                strYear = Microsoft.VisualBasic.Right(intCCYear.ToString, 2)
            Else
                strYear = intCCYear.ToString
            End If
            objPaymentHeader.ValidThrough = strMont & strYear
            objPaymentHeader.NameOnCard = strNameOnCard.ToString
            objPaymentHeader.BillingAddress1 = strBillToAddress
            objPaymentHeader.BillingAddress2 = ""
            objPaymentHeader.BillingCity = strBillToCity
            objPaymentHeader.BillingState = strBillToState
            objPaymentHeader.BillingZip = strBillToZip
            objPaymentHeader.BillingZipExt = ""
            objPaymentHeader.PIN = strCCV
            objPaymentHeader.PhoneNum = strPhone
            objPaymentHeader.PaymentSource = ""
            objPaymentHeader.BatchCreation = PaymentBatchNum
            objPaymentHeader.BatchPosting = ""
            objPaymentHeader.ApplyDate = strPaymentDate
            objPaymentHeader.TypeOfCard = strCardType
            ' The header insert assigns PaymentHeaderID, which links the detail record below to
            ' it.
            objPaymentHeader.InsertPaymentHeader(TransactionConnection, TransactionObject)

            Dim intHeaderID As Integer = objPaymentHeader.PaymentHeaderID
            'make the related payment detail record

            Dim objPayment As New IG_InvoicePayment
            objPayment.PaymentHeaderID = intHeaderID
            objPayment.Amount = dblAmount
            objPayment.PaymentDate = strPaymentDate
            objPayment.DateChanged = System.DateTime.Now.ToString()
            objPayment.DateCreated = System.DateTime.Now.ToString()
            objPayment.InvoiceNum = InvoiceNumber
            objPayment.InvoiceLineItemID = InvoiceLineItemID
            objPayment.Notes = ""
            objPayment.PaymentTypeID = intPaymentTypeID
            objPayment.PaymentType = GetPaymentType(intPaymentTypeID)
            objPayment.Refno = strRefNum
            objPayment.ProfileID = intProfileID
            objPayment.CheckNum = strCheckNum
            objPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            objPayment.CreditCardNumber = strCCNum
            objPayment.ValidThrough = strMont & strYear
            objPayment.NameOnCard = strNameOnCard.ToString
            objPayment.BillingAddress1 = strBillToAddress.ToString
            objPayment.BillingAddress2 = ""
            objPayment.BillingCity = strBillToCity
            objPayment.BillingState = strBillToState
            objPayment.BillingZip = strBillToZip
            objPayment.BillingZipExt = ""
            objPayment.PIN = strCCV
            objPayment.PhoneNum = strPhone
            objPayment.PaymentSource = ""
            objPayment.BatchCreation = PaymentBatchNum
            objPayment.BatchPosting = ""
            objPayment.ApplyDate = strPaymentDate
            objPayment.AppliedFromUnappliedPaymentID = 0
            objPayment.InsertInvoicePayment(TransactionConnection, TransactionObject)

            'Getting LineItem ID and Amount for the TaxAppliedLineItem IDs for each taxable items.
            Dim strStringOption As String = "SELECT LineItemID, Amount FROM InvoiceLineItem WHERE InvoiceLineItem.TaxAppliedToLineItemID = " & InvoiceLineItemID.ToString
            Dim dtTaxDetails As New DataTable
            ' Runs inside the caller's transaction, so tax line items inserted earlier in that
            ' same transaction are found. Each returned row is a tax line pointing at the main
            ' line item.
            objData.GetDataAdapter(strStringOption, TransactionObject, TransactionConnection, CommandType.Text, Nothing).Fill(dtTaxDetails)

            ' Every tax line gets its own header and detail for its own amount. A 37.50 line item
            ' with one 3.00 tax line produces two headers, one of 37.50 and one of 3.00.
            For Each objRow As DataRow In dtTaxDetails.Rows

                Dim TaxPayment As New IG_PaymentHeader
                TaxPayment.Amount = objRow("Amount")
                TaxPayment.PaymentDate = strPaymentDate
                TaxPayment.DateChanged = System.DateTime.Now.ToString
                TaxPayment.DateCreated = System.DateTime.Now.ToString
                TaxPayment.Notes = ""
                TaxPayment.PaymentTypeID = intPaymentTypeID
                TaxPayment.Refno = strRefNum
                TaxPayment.ProfileID = intProfileID
                TaxPayment.CheckNum = strCheckNum
                TaxPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                TaxPayment.CreditCardNumber = strCCNum
                ' Rebuilds the same month and year text as the main payment. The tax detail below
                ' reuses strMont and strYear, which hold the same values.
                Dim strMont1 As String = ""
                Dim strYear1 As String = ""
                If intCCMonth.ToString.Length = 1 Then
                    strMont1 = "0" & intCCMonth.ToString
                Else
                    strMont1 = intCCMonth.ToString
                End If
                If intCCYear.ToString.Length = 4 Then
                    strYear1 = Microsoft.VisualBasic.Right(intCCYear.ToString, 2)
                Else
                    strYear1 = intCCYear.ToString
                End If
                TaxPayment.ValidThrough = strMont1 & strYear1
                TaxPayment.NameOnCard = strNameOnCard.ToString
                TaxPayment.BillingAddress1 = strBillToAddress
                TaxPayment.BillingAddress2 = ""
                TaxPayment.BillingCity = strBillToCity
                TaxPayment.BillingState = strBillToState
                TaxPayment.BillingZip = strBillToZip
                TaxPayment.BillingZipExt = ""
                TaxPayment.PIN = strCCV
                TaxPayment.PhoneNum = strPhone
                TaxPayment.PaymentSource = ""
                TaxPayment.BatchCreation = PaymentBatchNum
                TaxPayment.BatchPosting = ""
                TaxPayment.ApplyDate = strPaymentDate
                TaxPayment.TypeOfCard = strCardType
                TaxPayment.InsertPaymentHeader(TransactionConnection, TransactionObject)

                intHeaderID = TaxPayment.PaymentHeaderID
                'make the related payment detail record

                Dim TaxInvoicePayment As New IG_InvoicePayment
                TaxInvoicePayment.Amount = objRow("Amount")
                TaxInvoicePayment.PaymentHeaderID = intHeaderID
                TaxInvoicePayment.PaymentDate = strPaymentDate
                TaxInvoicePayment.DateChanged = System.DateTime.Now.ToString()
                TaxInvoicePayment.DateCreated = System.DateTime.Now.ToString()
                TaxInvoicePayment.InvoiceNum = InvoiceNumber
                ' The tax payment detail is applied to the tax line item, not to the main line
                ' item.
                TaxInvoicePayment.InvoiceLineItemID = objRow("LineItemID")
                TaxInvoicePayment.Notes = ""
                TaxInvoicePayment.PaymentTypeID = intPaymentTypeID
                TaxInvoicePayment.PaymentType = GetPaymentType(intPaymentTypeID)
                TaxInvoicePayment.Refno = strRefNum
                TaxInvoicePayment.ProfileID = intProfileID
                TaxInvoicePayment.CheckNum = strCheckNum
                TaxInvoicePayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                TaxInvoicePayment.CreditCardNumber = strCCNum
                TaxInvoicePayment.ValidThrough = strMont & strYear
                TaxInvoicePayment.NameOnCard = strNameOnCard.ToString
                TaxInvoicePayment.BillingAddress1 = strBillToAddress.ToString
                TaxInvoicePayment.BillingAddress2 = ""
                TaxInvoicePayment.BillingCity = strBillToCity
                TaxInvoicePayment.BillingState = strBillToState
                TaxInvoicePayment.BillingZip = strBillToZip
                TaxInvoicePayment.BillingZipExt = ""
                TaxInvoicePayment.PIN = strCCV
                TaxInvoicePayment.PhoneNum = strPhone
                TaxInvoicePayment.PaymentSource = ""
                TaxInvoicePayment.BatchCreation = PaymentBatchNum
                TaxInvoicePayment.BatchPosting = ""
                TaxInvoicePayment.ApplyDate = strPaymentDate
                TaxInvoicePayment.AppliedFromUnappliedPaymentID = 0
                TaxInvoicePayment.InsertInvoicePayment(TransactionConnection, TransactionObject)
            Next
            dtTaxDetails.Dispose()
            objData.Dispose()
            objPayment = Nothing
            ' True signals that at least the main payment header and detail were written.
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A COUNT query returns one row, so the loop sets the flag once: True when the sign-up has any
    ''' line item.
    ''' </summary>
    Public Function EventInvoiceAlreadyCreated(ByVal EventSignUpID As Integer) As Boolean
        Try
            Dim strCount As Boolean = False

            SqlCommand1.CommandText = "Select Count(LineItemID) From InvoiceLineItem Where InvoiceLineItem.EventSignUpID = " & EventSignUpID.ToString
            SqlConnection1.Open()
            Dim InvoiceReader As SqlClient.SqlDataReader
            InvoiceReader = SqlCommand1.ExecuteReader
            'check for invoice line item already there
            Do While InvoiceReader.Read
                If (CInt(InvoiceReader.Item(0)) > 0) Then
                    strCount = True
                Else
                    strCount = False
                End If
            Loop
            InvoiceReader.Close()
            SqlConnection1.Close()

            Return strCount

        Catch ex As Exception

            ' Errors propagate, and the Finally block closes the connection first.
            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the invoice number from the last line item row for the sign-up, or 0 when there is
    ''' none.
    ''' </summary>
    Public Function GetEventInvoiceNumber(ByVal EventSignUpID As Integer) As Integer
        Try

            Dim intInvoiceNumber As Integer = 0

            SqlCommand1.CommandText = "Select InvoiceNum From InvoiceLineItem Where EventSignUpID = " & EventSignUpID.ToString
            SqlConnection1.Open()
            Dim InvoiceReader As SqlClient.SqlDataReader
            InvoiceReader = SqlCommand1.ExecuteReader
            'check for invoice line item already there
            Do While InvoiceReader.Read
                ' The implicit conversion throws if InvoiceNum is null.
                intInvoiceNumber = InvoiceReader.Item(0)
            Loop
            InvoiceReader.Close()
            SqlConnection1.Close()

            Return intInvoiceNumber

        Catch ex As Exception

            Throw ex

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Looks for an unposted invoice that already holds a line item for the same profile and event
    ''' in the same creation batch. Returns its number, or 0 when there is none.
    ''' </summary>
    Public Function EventInvoiceHeaderAlreadyCreated(ByVal iEventID As Integer, ByVal iProfileID As Integer, ByVal BatchCreationNumber As String, ByVal TransactionObject As SqlClient.SqlTransaction, ByVal TransactionConnection As SqlClient.SqlConnection) As Integer
        Dim intInvoiceNumber As Integer = 0
        Dim intCount As Integer = 0
        ' A command run on a connection with an open local transaction must carry that
        ' transaction, so both are set. They stay set on SqlCommand1 after this method returns.
        SqlCommand1.Transaction = TransactionObject
        SqlCommand1.Connection = TransactionConnection
        ' Only the batch text is quote-escaped. The profile and event IDs are integers written
        ' with ToString.
        SqlCommand1.CommandText = "Select count(Invoice.InvoiceNum) From EventSignUps Inner Join InvoiceLineItem On EventSignUps.EventSignUpID = InvoiceLineItem.EventSignUpID Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where Invoice.Posted = 0 AND EventSignUps.ProfileID = " & iProfileID.ToString & " AND EventSignUps.EventID = " & iEventID.ToString & " AND Invoice.Batch_Creation = '" & Replace(BatchCreationNumber, "'", "''") & "'"
        intCount = SqlCommand1.ExecuteScalar
        ' The count query comes first so the TOP 1 lookup runs only when a match exists. With
        ' several matches, TOP 1 without ORDER BY takes whichever row the server returns first.
        If intCount > 0 Then
            SqlCommand1.CommandText = "Select top 1 Invoice.InvoiceNum From EventSignUps Inner Join InvoiceLineItem On EventSignUps.EventSignUpID = InvoiceLineItem.EventSignUpID Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where Invoice.Posted = 0 AND EventSignUps.ProfileID = " & iProfileID.ToString & " AND EventSignUps.EventID = " & iEventID.ToString & " AND  Invoice.Batch_Creation = '" & Replace(BatchCreationNumber, "'", "''") & "'"
            intInvoiceNumber = SqlCommand1.ExecuteScalar
        Else
            intInvoiceNumber = 0
        End If
        Return intInvoiceNumber
    End Function

    ''' <summary>
    ''' Returns the type name from the last matching row, or an empty string for an unknown ID.
    ''' GetString throws on a null name.
    ''' </summary>
    Private Function GetPaymentType(ByVal PaymentTypeID As Integer) As String
        Dim strPaymentType As String = ""
        SqlCommand1.CommandText = "Select PaymentType From PaymentTypes Where PaymentTypeID = " & PaymentTypeID.ToString

        SqlConnection1.Open()
        Dim PaymentReader As SqlClient.SqlDataReader
        PaymentReader = SqlCommand1.ExecuteReader
        Do While PaymentReader.Read
            strPaymentType = PaymentReader.GetString(0)
        Loop
        PaymentReader.Close()
        SqlConnection1.Close()

        Return strPaymentType
    End Function

    ''' <summary>
    ''' Overwrites the sign-up's card and payment columns from this instance's fields, keyed by
    ''' mint_EventSignUpID. Fields never set write their defaults of empty text or 0.
    ''' </summary>
    Public Function UpdateSignUpPaymentInfo() As String
        Dim strResult As String
        Try
            Dim objData As New IG_Data("")
            Dim strCommand As String = "Update EventSignUps Set CC_NameOnCard = " & mstr_CCNameOnCard & ", CC_BillingAddress = " & _
            mstr_CCBillingAddress & ", CC_City = " & mstr_CCCity & ", CC_State = " & _
            mstr_CCState & ", CC_Zip = " & mstr_CCZip & ", CC_CardNumber = " & mstr_CCCardNumber & ", CC_SecurityCode = " & _
             mstr_CCSecurityCode & ", CC_MonthExpire = " & mint_CCMonthExpire.ToString & ", CC_YearExpire = " & _
             mint_CCYearExpire.ToString & ", CC_TypeOfCard = " & mstr_CCTypeOfCard & ", PaymentOption = " & _
             CInt(mint_PaymentOption).ToString & ", PaymentTypeID = " & mint_PaymentTypeID.ToString & _
             ", RefNo = " & mstr_Refno & ", Paid = " & mint_Paid.ToString & _
              " Where EventSignUpID = " & mint_EventSignUpID.ToString
            ' The string fields are already quoted literals, so they go into the SET clause
            ' unchanged. The payment option is written as its enum integer.
            objData.ExecuteUpdateCommand(strCommand, Nothing, Nothing)
            objData.Dispose()
            ' On success, returns the same text as UpdateEventSignUpProfileID.
            strResult = "Event Sign Up Profile ID Updated"
        Catch ex As Exception
            ' Failures come back as the exception message, so callers must compare the returned
            ' text to detect them.
            strResult = ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return strResult

    End Function


End Class
