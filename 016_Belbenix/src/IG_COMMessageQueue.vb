' Holds one outgoing message as a set of SQL-ready literals, writes it as a row of
' COM_MessageQueue, and manages that row afterwards (delete, re-queue, flag). String properties
' quote and escape their values as they are set, so the insert method can paste the fields
' straight into its statement text. The insert and flag methods run on a connection and
' transaction owned by the caller, while the resend method opens the component's own connection.
' SqlCommand1 is shared by all of them and keeps whatever Connection and Transaction were last
' assigned to it. A separate helper fills or opens the mailer form in the main MDI window with a
' single email recipient.
Imports BelreNo

''' <summary>
''' A designer-style component, so it can be placed in a container and disposed with it. Each
''' instance describes one message; MessageID becomes meaningful only after an insert or after it is
''' set by the caller.
''' </summary>
Public Class IG_COMMessageQueue
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reused by every database method. InsertCOMMessageQueue and
    ''' FlagCOMMessageQueueThatAllCommunicationrecordsHaveBeenCreated repoint its Connection and
    ''' Transaction to the caller's objects, and those stay in place for later calls.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Registering with the container lets the container's own disposal also dispose this component
    ''' and its resources.
    ''' </summary>
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' The instance field initializers run after MyBase.New and before InitializeComponent. The
    ''' default date literals are therefore formatted with the thread culture that was in effect
    ''' before InitializeComponent switches it to en-US.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is released here. SqlConnection1 is not in that container,
        ' so closing it is left to the methods that open it.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim resources As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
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

#Region " Private Properties"
    Private mint_MessageID As Integer = 0
    Private mint_EventID As Integer = 0
    ''' <summary>
    ''' Every string field holds a finished SQL literal, including its surrounding quotes. The
    ''' default "''" writes an empty string, not NULL, when the property is never set.
    ''' </summary>
    Private mstr_Subject As String = "''"
    Private mstr_Message As String = "''"
    Private mstr_SendFrom As String = "''"
    ''' <summary>
    ''' Evaluated once per instance when it is constructed. An object created well before the insert
    ''' therefore schedules the message for its construction time unless DateAndTimeToSend is set.
    ''' </summary>
    Private mstr_DateAndTimeToSend As String = "'" & Date.Now.ToString & "'"
    Private mint_MessageSent As Integer = 0
    Private mstr_DateAndTimeActuallySent As String = "'" & Date.Now.ToString & "'"
    Private mstr_SendConfirmationTo As String = "''"
    Private mint_HTML As Integer = 0
    Private mint_Text As Integer = 0
    ''' <summary>
    ''' Written into the statement as the enum's numeric value, so the default Normal is stored as
    ''' 2.
    ''' </summary>
    Private mint_Priority As PriorityLevel = PriorityLevel.Normal
    Private mint_QuantityOfMessagesSent As Integer = 0
    Private mint_QuantityOfEmailsSent As Integer = 0
    Private mint_QuantityOfFaxesSent As Integer = 0
    Private mint_QuantityOfMessagesReceived As Integer = 0
    Private mint_QuantityOfMessagesBad As Integer = 0
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_ChangedBy As String = "''"
    Private mstr_ALT_ReportName As String = "''"
    Private mstr_ALT_FName As String = "''"
    Private mstr_ALT_LName As String = "''"
    Private mstr_ALT_Address1 As String = "''"
    Private mstr_ALT_Address2 As String = "''"
    Private mstr_ALT_City As String = "''"
    Private mstr_ALT_State As String = "''"
    Private mstr_ALT_Zip As String = "''"
    Private mstr_ALT_Email As String = "''"
    Private mstr_ALT_HomePhone As String = "''"
    Private mstr_ALT_WorkPhone As String = "''"
    Private mstr_ALT_Fax As String = "''"
    Private mstr_ALT_Website As String = "''"
    Private mstr_ALT_PortalLoginLink As String = "''"
    Private mstr_ALT_OpenInvoicesLink As String = "''"
    Private mstr_ALT_ExternalID As String = "''"
    Private mstr_ALT_CustomField As String = "''"
    Private mstr_ALT_DuesAnchorMonth As String = "''"
    ''' <summary>
    ''' Formatted with Decimal.ToString at insert time. It relies on the en-US culture set in
    ''' InitializeComponent to produce a period as the decimal separator.
    ''' </summary>
    Private mdec_ALT_DuesAmount As Decimal = 0.0
    Private mstr_ALT_MembershipLevel As String = "''"
    Private mint_ALT_NoOfUnits As Integer = 0
    Private mstr_ALT_ProfileType As String = "''"
    Private mstr_ALT_ManagementCompany As String = "''"
    Private mstr_ALT_Owner As String = "''"
    Private mint_CommunicationRecordsCreated As Integer = 0
    Private mint_CreateContactRecord As Integer = 0
    Private mstr_ContactType As String = "''"
    Private mstr_Contactee As String = "''"
    Private mstr_SMTPServer As String = "''"
    ''' <summary>
    ''' Stored as a quoted text literal like the other strings, so the query text itself becomes
    ''' column data and is not executed here.
    ''' </summary>
    Private mstr_SelectSQl As String = "''"
    Private mint_IgnoreDoNotEmail As Integer = 0
    Private mint_ReplaceGeneralInfoAndMainContactInfo As Integer = 0
    Private mint_EliminateDupEmails As Integer = 0
    ''' <summary>
    ''' An integer flag despite its prefix, written as its digit (0 or 1). ResendCOMMessageQueue
    ''' later reads the stored column back as a Boolean.
    ''' </summary>
    Private mbol_SendLocally As Integer = 0
    Private mstr_SendFromDisplayName As String = "''"

#End Region

    ''' <summary>
    ''' The numeric values are what reach the Priority column, so renumbering the members changes
    ''' what existing and new rows mean.
    ''' </summary>
    Public Enum PriorityLevel
        High = 1
        Normal = 2
        Low = 3
    End Enum

#Region " Public Properties"
    ''' <summary>
    ''' Not escaped or quoted because it is an integer. It is used directly in the WHERE clauses of
    ''' DeleteCOMMessageQueue.
    ''' </summary>
    Property MessageID() As Integer
        Get
            Return mint_MessageID
        End Get
        Set(ByVal MessageID As Integer)
            mint_MessageID = MessageID
        End Set
    End Property
    Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal EventID As Integer)
            mint_EventID = EventID
        End Set
    End Property
    Property Subject() As String
        Get
            Return mstr_Subject
        End Get
        Set(ByVal Subject As String)
            ' Doubling each single quote and wrapping the result keeps the text one SQL literal.
            ' For example, O'Brien is stored as 'O''Brien'. The getter returns this escaped,
            ' quoted form, so a read-then-set round trip escapes it a second time.
            mstr_Subject = "'" & Replace(Subject, "'", "''") & "'"
        End Set
    End Property
    Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal Message As String)
            mstr_Message = "'" & Replace(Message, "'", "''") & "'"
        End Set
    End Property
    Property SendFrom() As String
        Get
            Return mstr_SendFrom
        End Get
        Set(ByVal SendFrom As String)
            mstr_SendFrom = "'" & Replace(SendFrom, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted and quoted as-is. Whether it parses as a date is decided by SQL Server
    ''' when the insert runs, not here.
    ''' </summary>
    Property DateAndTimeToSend() As String
        Get
            Return mstr_DateAndTimeToSend
        End Get
        Set(ByVal DateAndTimeToSend As String)
            mstr_DateAndTimeToSend = "'" & Replace(DateAndTimeToSend, "'", "''") & "'"
        End Set
    End Property
    Property SendConfirmationTo() As String
        Get
            Return mstr_SendConfirmationTo
        End Get
        Set(ByVal SendConfirmationTo As String)
            mstr_SendConfirmationTo = "'" & Replace(SendConfirmationTo, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Plain integers, written unquoted. HTML and Text are independent flags here; nothing in this
    ''' class keeps them exclusive.
    ''' </summary>
    Property HTML() As Integer
        Get
            Return mint_HTML
        End Get
        Set(ByVal HTML As Integer)
            mint_HTML = HTML
        End Set
    End Property
    Property Text() As Integer
        Get
            Return mint_Text
        End Get
        Set(ByVal Text As Integer)
            mint_Text = Text
        End Set
    End Property
    Property Priority() As PriorityLevel
        Get
            Return mint_Priority
        End Get
        Set(ByVal Priority As PriorityLevel)
            mint_Priority = Priority
        End Set
    End Property
    Property MessageSent() As Integer
        Get
            Return mint_MessageSent
        End Get
        Set(ByVal MessageSent As Integer)
            mint_MessageSent = MessageSent
        End Set
    End Property
    ''' <summary>
    ''' Like DateAndTimeToSend, this defaults to the construction time, so an unsent message is
    ''' still inserted with a non-empty actual-send time.
    ''' </summary>
    Property DateAndTimeActuallySent() As String
        Get
            Return mstr_DateAndTimeActuallySent
        End Get
        Set(ByVal DateAndTimeActuallySent As String)
            mstr_DateAndTimeActuallySent = "'" & Replace(DateAndTimeActuallySent, "'", "''") & "'"
        End Set
    End Property
    Property QuantityOfMessagesSent() As Integer
        Get
            Return mint_QuantityOfMessagesSent
        End Get
        Set(ByVal QuantityOfMessagesSent As Integer)
            mint_QuantityOfMessagesSent = QuantityOfMessagesSent
        End Set
    End Property
    Property QuantityOfEmailsSent() As Integer
        Get
            Return mint_QuantityOfEmailsSent
        End Get
        Set(ByVal QuantityOfEmailsSent As Integer)
            mint_QuantityOfEmailsSent = QuantityOfEmailsSent
        End Set
    End Property
    Property QuantityOfFaxesSent() As Integer
        Get
            Return mint_QuantityOfFaxesSent
        End Get
        Set(ByVal QuantityOfFaxesSent As Integer)
            mint_QuantityOfFaxesSent = QuantityOfFaxesSent
        End Set
    End Property
    Property QuantityOfMessagesReceived() As Integer
        Get
            Return mint_QuantityOfMessagesReceived
        End Get
        Set(ByVal QuantityOfMessagesReceived As Integer)
            mint_QuantityOfMessagesReceived = QuantityOfMessagesReceived
        End Set
    End Property
    Property QuantityOfMessagesBad() As Integer
        Get
            Return mint_QuantityOfMessagesBad
        End Get
        Set(ByVal QuantityOfMessagesBad As Integer)
            mint_QuantityOfMessagesBad = QuantityOfMessagesBad
        End Set
    End Property
    Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal DateCreated As String)
            mstr_DateCreated = "'" & Replace(DateCreated, "'", "''") & "'"
        End Set
    End Property
    Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal DateChanged As String)
            mstr_DateChanged = "'" & Replace(DateChanged, "'", "''") & "'"
        End Set
    End Property
    Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal ChangedBy As String)
            mstr_ChangedBy = "'" & Replace(ChangedBy, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The ALT_ properties below all follow the same quote-and-escape pattern. Each one maps to the
    ''' column of the same name in the insert statement.
    ''' </summary>
    Property ALT_ReportName() As String
        Get
            Return mstr_ALT_ReportName
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_ReportName = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_FName() As String
        Get
            Return mstr_ALT_FName
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_FName = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_LName() As String
        Get
            Return mstr_ALT_LName
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_LName = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Address1() As String
        Get
            Return mstr_ALT_Address1
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Address1 = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Address2() As String
        Get
            Return mstr_ALT_Address2
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Address2 = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_City() As String
        Get
            Return mstr_ALT_City
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_City = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_State() As String
        Get
            Return mstr_ALT_State
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_State = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Zip() As String
        Get
            Return mstr_ALT_Zip
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Zip = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Email() As String
        Get
            Return mstr_ALT_Email
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Email = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_HomePhone() As String
        Get
            Return mstr_ALT_HomePhone
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_HomePhone = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_WorkPhone() As String
        Get
            Return mstr_ALT_WorkPhone
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_WorkPhone = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Fax() As String
        Get
            Return mstr_ALT_Fax
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Fax = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_Website() As String
        Get
            Return mstr_ALT_Website
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Website = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_PortalLoginLink() As String
        Get
            Return mstr_ALT_PortalLoginLink
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_PortalLoginLink = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_OpenInvoicesLink() As String
        Get
            Return mstr_ALT_OpenInvoicesLink
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_OpenInvoicesLink = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_ExternalID() As String
        Get
            Return mstr_ALT_ExternalID
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_ExternalID = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_CustomField() As String
        Get
            Return mstr_ALT_CustomField
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_CustomField = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property

    Property ALT_DuesAnchorMonth() As String
        Get
            Return mstr_ALT_DuesAnchorMonth
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_DuesAnchorMonth = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Numeric, so it is stored raw and not quoted; see the field comment on culture-dependent
    ''' formatting.
    ''' </summary>
    Property ALT_DuesAmount() As Decimal
        Get
            Return mdec_ALT_DuesAmount
        End Get
        Set(ByVal Value As Decimal)
            mdec_ALT_DuesAmount = Value
        End Set
    End Property
    Property ALT_MembershipLevel() As String
        Get
            Return mstr_ALT_MembershipLevel
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_MembershipLevel = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_NoOfUnits() As Integer
        Get
            Return mint_ALT_NoOfUnits
        End Get
        Set(ByVal Value As Integer)
            mint_ALT_NoOfUnits = Value
        End Set
    End Property

    Property ALT_ManagementCompany() As String
        Get
            Return mstr_ALT_ManagementCompany
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_ManagementCompany = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property ALT_ProfileType() As String
        Get
            Return mstr_ALT_ProfileType
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_ProfileType = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property

    Property ALT_Owner() As String
        Get
            Return mstr_ALT_Owner
        End Get
        Set(ByVal _VAL As String)
            mstr_ALT_Owner = "'" & Replace(_VAL, "'", "''") & "'"
        End Set
    End Property
    Property CommunicationRecordsCreated() As Integer
        Get
            Return mint_CommunicationRecordsCreated
        End Get
        Set(ByVal Value As Integer)
            mint_CommunicationRecordsCreated = Value
        End Set
    End Property

    ''' <summary>
    ''' Written into the column named CreateContact, not CreateContactRecord. The name mismatch must
    ''' be kept in mind when editing the column list.
    ''' </summary>
    Property CreateContactRecord() As Integer
        Get
            Return mint_CreateContactRecord
        End Get
        Set(ByVal Value As Integer)
            mint_CreateContactRecord = Value
        End Set
    End Property

    Property ContactType() As String
        Get
            Return mstr_ContactType
        End Get
        Set(ByVal Value As String)
            mstr_ContactType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property Contactee() As String
        Get
            Return mstr_Contactee
        End Get
        Set(ByVal Value As String)
            mstr_Contactee = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Property SMTPServer() As String
        Get
            Return mstr_SMTPServer
        End Get
        Set(ByVal Value As String)
            mstr_SMTPServer = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Because the value is escaped, a query containing quotes survives as literal text. For
    ''' example, Name = 'A' becomes 'Name = ''A'''.
    ''' </summary>
    Property SelectSQL() As String
        Get
            Return mstr_SelectSQl
        End Get
        Set(ByVal Value As String)
            mstr_SelectSQl = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Property IgnoreDoNotEmail() As Integer
        Get
            Return mint_IgnoreDoNotEmail
        End Get
        Set(ByVal Value As Integer)
            mint_IgnoreDoNotEmail = Value
        End Set
    End Property
    Property ReplaceGeneralInfoAndMainContactInfo() As Integer
        Get
            Return mint_ReplaceGeneralInfoAndMainContactInfo
        End Get
        Set(ByVal Value As Integer)
            mint_ReplaceGeneralInfoAndMainContactInfo = Value
        End Set
    End Property
    Property EliminateDupEmails() As Integer
        Get
            Return mint_EliminateDupEmails
        End Get
        Set(ByVal Value As Integer)
            mint_EliminateDupEmails = Value
        End Set
    End Property
    Property SendLocally() As Integer
        Get
            Return mbol_SendLocally
        End Get
        Set(ByVal Value As Integer)
            mbol_SendLocally = Value
        End Set
    End Property
    Property SendFromDisplayName() As String
        Get
            Return mstr_SendFromDisplayName
        End Get
        Set(ByVal Value As String)
            mstr_SendFromDisplayName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds one INSERT from the current field values, runs it inside the caller's transaction,
    ''' and then records the new identity in MessageID. The caller must pass an open connection
    ''' together with a transaction begun on it. Committing or rolling back is the caller's job, and
    ''' any failure is rethrown to the caller.
    ''' </summary>
    Public Function InsertCOMMessageQueue(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            Dim _SQL As String
            ' The column list and the VALUES list are matched purely by position. Adding, removing
            ' or reordering a column requires the same change in both lists, or values shift into
            ' the wrong columns. Note that OpenInvoicesLink comes before PortalLoginLink in both
            ' lists.
            _SQL = " Insert Into COM_MessageQueue(EventID, Subject, Message, SendFrom, DateAndTimeToSend, MessageSent, " & _
                                "DateAndTimeActuallySent, SendConfirmationTo, HTML, Text, Priority, " & _
                                "QuantityOfMessagesSent, QuantityOfEmailsSent, QuantityOfFaxesSent, QuantityOfMessagesReceived, " & _
                                "QuantityOfMessagesBad, DateCreated, DateChanged, ChangedBy, ALT_ReportName, " & _
                                "ALT_FName, ALT_LName, ALT_Address1, ALT_Address2, ALT_City, ALT_State, ALT_Zip, ALT_Email, " & _
                                "ALT_HomePhone, ALT_WorkPhone, ALT_Fax, ALT_Website, ALT_OpenInvoicesLink, ALT_PortalLoginLink, CommunicationRecordsCreated, CreateContact, ContactType, Contactee, SMTPServer, " & _
                                "SelectSQL, IgnoreDoNotEmail, ReplaceGeneralInfoAndMainContactInfo, EliminateDupEmails, SendLocally, SendFromDisplayName, " & _
                                "ALT_ExternalID, ALT_CustomField, ALT_DuesAnchorMonth, ALT_DuesAmount, ALT_MembershipLevel, " & _
                                "ALT_NoOfUnits, ALT_ProfileType, ALT_ManagementCompany, ALT_Owner)" & _
                           "VALUES(" & Me.mint_EventID.ToString & ", " & Me.mstr_Subject & ", " & Me.mstr_Message & ", " & Me.mstr_SendFrom & ", " & Me.mstr_DateAndTimeToSend & ", " & Me.mint_MessageSent.ToString & ", " & _
                                  Me.mstr_DateAndTimeActuallySent & ", " & Me.mstr_SendConfirmationTo & ", " & Me.mint_HTML.ToString & ", " & Me.mint_Text.ToString & ", " & mint_Priority & ", " & Me.mint_QuantityOfMessagesSent.ToString & ", " & _
                                  Me.mint_QuantityOfEmailsSent.ToString & ", " & Me.mint_QuantityOfFaxesSent.ToString & ", " & mint_QuantityOfMessagesReceived & ", " & mint_QuantityOfMessagesBad & ", " & _
                                  Me.mstr_DateCreated & ", " & Me.mstr_DateChanged & ", " & Me.mstr_ChangedBy & ", " & Me.mstr_ALT_ReportName & ", " & _
                                  Me.mstr_ALT_FName & ", " & Me.mstr_ALT_LName & ", " & Me.mstr_ALT_Address1 & ", " & Me.mstr_ALT_Address2 & ", " & Me.mstr_ALT_City & ", " & Me.mstr_ALT_State & ", " & Me.mstr_ALT_Zip & ", " & Me.mstr_ALT_Email & ", " & _
                                  Me.mstr_ALT_HomePhone & ", " & Me.mstr_ALT_WorkPhone & ", " & Me.mstr_ALT_Fax & ", " & Me.mstr_ALT_Website & ", " & Me.mstr_ALT_OpenInvoicesLink & ", " & Me.mstr_ALT_PortalLoginLink & ", " & Me.mint_CommunicationRecordsCreated.ToString & ", " & mint_CreateContactRecord & ", " & Me.mstr_ContactType & ", " & Me.mstr_Contactee & ", " & Me.mstr_SMTPServer & ", " & _
                                  Me.mstr_SelectSQl & ", " & Me.mint_IgnoreDoNotEmail.ToString & ", " & Me.mint_ReplaceGeneralInfoAndMainContactInfo.ToString & ", " & Me.mint_EliminateDupEmails.ToString & ", " & Me.mbol_SendLocally.ToString & ", " & Me.mstr_SendFromDisplayName & ", " & _
                                  Me.mstr_ALT_ExternalID & ", " & Me.mstr_ALT_CustomField & ", " & Me.mstr_ALT_DuesAnchorMonth & ", " & Me.mdec_ALT_DuesAmount.ToString & ", " & Me.mstr_ALT_MembershipLevel & ", " & Me.mint_ALT_NoOfUnits.ToString & ", " & Me.mstr_ALT_ProfileType & ", " & Me.mstr_ALT_ManagementCompany & ", " & Me.mstr_ALT_Owner & ")"

            ' Assigning Connection and Transaction here also leaves SqlCommand1 bound to them
            ' after this method returns.
            Me.SqlCommand1.CommandText = _SQL
            Me.SqlCommand1.Connection = TransactionConnection
            Me.SqlCommand1.Transaction = TransactionObject
            Me.SqlCommand1.ExecuteNonQuery()

            ' @@Identity returns the last identity generated on this session. That is why it must
            ' run on the same connection, in the same transaction and straight after the insert; a
            ' trigger inserting into another identity table would change what it reports.
            Me.SqlCommand1.CommandText = "Select @@Identity"
            ' ExecuteScalar returns the identity as a Decimal object, which is converted
            ' implicitly to Integer here.
            Me.mint_MessageID = SqlCommand1.ExecuteScalar
            Return "Message Queued For Sending"
        Catch ex As Exception
            ' Rethrowing leaves the transaction untouched, so rolling back after a failed insert
            ' is left to the caller.
            Throw ex
        End Try

    End Function

    'This subroutine is used to delete any communication queue record that
    'has not been sent.
    Public Sub DeleteCOMMessageQueue()
        ' Both the sent check and the delete go through this helper and not through SqlCommand1,
        ' so they do not run in any caller transaction. The Finally block disposes the helper
        ' whether or not an exception occurs.
        Dim _Existing As New IG_Data("")
        Try
            'First let's check to see if the message has been sent. If it has, we throw an exception back
            'indicating that we can't delete sent messages.
            If _Existing.ExecuteScalarCommand("Select MessageSent From COM_MessageQueue Where MessageID = " & Me.mint_MessageID.ToString, IG_Data.ExpectedType.BooleanType, Nothing, Nothing) Then
                ' Refusing sent messages keeps the rows of sent messages, including their log
                ' entries, in the database. The exception reaches the caller unchanged.
                Throw New Exception("You cannot delete a message that has already been sent.")
            End If

            Dim _SQL As String
            ' Deletes the queue row and its related communication, attachment and sent-log rows by
            ' MessageID in one batch. All four statements run in a single call to
            ' ExecuteDeleteCommand.
            _SQL = " Delete From COM_MessageQueue Where MessageID = " & Me.mint_MessageID.ToString
            _SQL = _SQL & "; Delete From COM_CommunicationQueue Where MessageID = " & Me.mint_MessageID.ToString
            _SQL = _SQL & "; Delete From COM_MessageAttachement Where MessageID = " & Me.mint_MessageID.ToString
            _SQL = _SQL & "; Delete From COM_SentLog Where MessageID = " & Me.mint_MessageID.ToString
            _Existing.ExecuteDeleteCommand(_SQL, Nothing, Nothing)
        Catch de As Exception
            Throw de
        Finally
            ' Runs on success, on the sent-message exception and on database errors alike.
            _Existing.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Re-queues an already stored message by ID, independent of the fields of this instance.
    ''' Unlike the other database methods, it reports both refusals and errors as the returned text
    ''' instead of throwing.
    ''' </summary>
    Public Function ResendCOMMessageQueue(ByVal MessageID As Integer) As String
        Dim sSQL As String = "Select SendLocally From COM_Messagequeue Where MessageID = " & MessageID.ToString
        Dim bol_SendLocally As Boolean = False
        Dim str_Return As String = ""

        Try
            ' SqlCommand1 is used with whatever Connection and Transaction it currently holds.
            ' Only SqlConnection1 is opened and closed here.
            Me.SqlCommand1.CommandText = sSQL
            Me.SqlConnection1.Open()
            ' If no row matches, ExecuteScalar returns Nothing, which converts to False. The
            ' update then runs, affects no rows, and the method still returns the re-queued
            ' message. A NULL column value fails the conversion, and that error text is returned.
            bol_SendLocally = SqlCommand1.ExecuteScalar
            Me.SqlConnection1.Close()
            ' Messages flagged for local SMTP sending are refused, so only server-queued messages
            ' can be reset for another send.
            If bol_SendLocally Then
                str_Return = "You cannot re-send a message that was originally sent through a local SMTP server."
            Else
                ' Setting MessageSent back to 0 makes the row unsent again.
                ' CommunicationRecordsCreated is set to 1 at the same time.
                Dim _SQL As String = " Update COM_MessageQueue Set MessageSent = 0, CommunicationRecordsCreated = 1 Where MessageID = " & MessageID.ToString
                Me.SqlCommand1.CommandText = _SQL
                Me.SqlConnection1.Open()
                Me.SqlCommand1.ExecuteNonQuery()
                str_Return = "Message re-queued for sending"
            End If
        Catch ex As Exception
            ' The exception message becomes the return value, so callers must tell success from
            ' failure by inspecting the text.
            str_Return = ex.Message
        Finally
            ' Closes the connection on every path. Calling Close on a connection that is already
            ' closed is allowed, so the earlier Close on the read path causes no error here.
            Me.SqlConnection1.Close()
        End Try
        Return str_Return
    End Function
    ''' <summary>
    ''' Marks a queued message as having all of its communication records created. It runs in the
    ''' caller's transaction, so the flag commits or rolls back with the rest of that transaction.
    ''' </summary>
    Public Function FlagCOMMessageQueueThatAllCommunicationrecordsHaveBeenCreated(ByVal MessageID As Integer, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            ' Zero matching rows is not treated as an error; the success text is returned either
            ' way.
            Dim _SQL As String = " Update COM_MessageQueue Set CommunicationRecordsCreated = 1 Where MessageID = " & MessageID.ToString
            Me.SqlCommand1.CommandText = _SQL
            Me.SqlCommand1.Connection = TransactionConnection
            Me.SqlCommand1.Transaction = TransactionObject
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Communication Records Flagged As Created"
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Puts a single email recipient, sender, subject and body into the mailer form. An open mailer
    ''' is reused; otherwise a new one is created and shown maximized inside the main window.
    ''' Contact-record creation is always ticked, and only email delivery is selected for the
    ''' recipient.
    ''' </summary>
    Public Sub AddEmailRowToCommunicator(ByVal ProfileName As String, ByVal ToEmail As String, ByVal FromEmail As String, ByVal ProfileID As Integer, ByVal Subject As String, ByVal Message As String, Optional ByVal HTMLMessage As Boolean = False)
        Try
            Dim frm As Form
            Dim blnFormFound As Boolean = False
            ' Every open child named frmMailer is filled. If more than one is open, each receives
            ' its own row, and each overwrites its own sender, subject and message fields.
            For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain").MdiChildren
                If frm.Name = "frmMailer" Then
                    blnFormFound = True
                    Dim rowNew As Xceed.Grid.DataRow
                    ' The new row is added to the recipient grid. Its cells must be filled before
                    ' EndEdit commits it.
                    rowNew = CType(frm, frmMailer).dgTo.DataRows.AddNew
                    rowNew.Cells("ProfileName").Value = ProfileName
                    rowNew.Cells("Email").Value = ToEmail
                    rowNew.Cells("Fax").Value = ""
                    rowNew.Cells("ProfileID").Value = ProfileID
                    rowNew.Cells("SendEmail").Value = True
                    rowNew.Cells("SendFax").Value = False
                    rowNew.Cells("SendMail").Value = False
                    ' EndEdit commits the new row to the grid. Without it, the row stays in edit
                    ' mode.
                    rowNew.EndEdit()
                    CType(frm, frmMailer).txtFrom.Text = FromEmail
                    CType(frm, frmMailer).txtMessage.Text = Message
                    CType(frm, frmMailer).chkCreateContact.Checked = True
                    CType(frm, frmMailer).txtSubject.Text = Subject
                    If HTMLMessage Then
                        ' The two radio buttons are set explicitly in both branches, so the chosen
                        ' format never depends on the form's previous state.
                        CType(frm, frmMailer).rdoHTML.Checked = True
                        CType(frm, frmMailer).rdoText.Checked = False
                    Else
                        CType(frm, frmMailer).rdoHTML.Checked = False
                        CType(frm, frmMailer).rdoText.Checked = True
                    End If
                    ' Brings the existing mailer to the front once its values are filled.
                    frm.Activate()
                End If
            Next
            ' Reached only when no open child had the name frmMailer.
            If Not blnFormFound Then
                Dim _Communicator As New frmMailer
                Dim row As Xceed.Grid.DataRow
                row = _Communicator.dgTo.DataRows.AddNew
                row.Cells("ProfileName").Value = ProfileName
                row.Cells("Email").Value = ToEmail
                row.Cells("Fax").Value = ""
                row.Cells("ProfileID").Value = ProfileID
                row.Cells("SendEmail").Value = True
                row.Cells("SendFax").Value = False
                row.Cells("SendMail").Value = False
                row.EndEdit()
                _Communicator.txtFrom.Text = FromEmail
                _Communicator.txtMessage.Text = Message
                _Communicator.chkCreateContact.Checked = True
                _Communicator.txtSubject.Text = Subject
                If HTMLMessage Then
                    _Communicator.rdoHTML.Checked = True
                    _Communicator.rdoText.Checked = False
                Else
                    _Communicator.rdoHTML.Checked = False
                    _Communicator.rdoText.Checked = True
                End If
                ' The window state and MDI parent must be set before ShowInSelvaTix shows the
                ' form.
                _Communicator.WindowState = FormWindowState.Maximized
                _Communicator.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ' Shows the form through ShowInSelvaTix.
                _Communicator.ShowInSelvaTix()

            End If
        Catch ex As Exception

            ' Any failure, for example a missing grid column name, reaches the caller, and a row
            ' already added is not removed.
            Throw ex

        End Try

    End Sub
End Class
