' Moves event sign-ups and their attendees from two named tables of an OLE DB source into typed
' destination tables. Each sign-up gets a new sequential ID, and its attendees are re-pointed to
' that ID. Callers set both connection strings, call InitializeConversion and SetStatusMessage,
' and then call RunConversion. RunConversion fills the sign-ups first and records old-to-new ID
' pairs in a hashtable; only then does it read the attendees, which look up their new sign-up ID
' in that hashtable. Running the two passes in the other order would leave every lookup empty, and
' the built data goes to the Belbenix_Conversion gateway for the database write.
Imports System.ComponentModel
Imports Belbenix_Conversion = PrisaLin.Belbenix_Conversion
Imports StatusMessage = PrisaLin.StatusMessage

Public Class _Conv_EventSignUps_HT
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Used when the component is placed on a designer surface; it runs the parameterless
    ''' constructor and then registers the instance with the container, which disposes it along with
    ''' the container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only what the designer put in components is released, and only on an explicit Dispose;
        ' the connections and adapters from InitializeConversion are not added to it.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region


#Region "Class Variables"

    ''' <summary>
    ''' Built from the destination connection string in InitializeConversion; the final write goes
    ''' through it.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' The read side uses OLE DB; Fill opens and closes this connection on its own, so nothing in
    ''' the class opens it.
    ''' </summary>
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    Private mobj_DestConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestDataAdapter As System.Data.SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Both source tables and both destination tables are instance fields that are never cleared,
    ''' so each instance supports one RunConversion.
    ''' </summary>
    Private mobj_SourceTable_EventSignUpsHT As New System.Data.DataTable
    Private mobj_DestTable_EventSignUpsHT As New dsEventSignUpsHT.EventSignUpsHTDataTable

    Private mobj_SourceTable_EventAttendeesHT As New System.Data.DataTable
    Private mobj_DestTable_EventAttendeesHT As New dsEventAttendeesHT.EventAttendeesHTDataTable

    ''' <summary>
    ''' Maps each trimmed source eventsignupid string to the new integer ID assigned in the sign-up
    ''' pass; the attendee pass reads it.
    ''' </summary>
    Private mhst_SignUpID As New Collections.Hashtable
    ''' <summary>
    ''' Seed for new sign-up IDs; it is incremented before each use, so the first sign-up gets 8801,
    ''' the second 8802, and so on.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 8800

    Private mobj_Message As StatusMessage

#End Region

#Region "Properties"

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates connections and adapters without opening them, so a bad connection string only shows
    ''' up at the first Fill in RunConversion. Both selects time out after 360 seconds.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

            'Create instance of conversion object for ISNULL replacement and general purpose functions
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, which writes progress to this sink without checking it.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    'This method does the actual conversion.
    Public Sub RunConversion()
        Try
            Dim drSignups As DataRow
            Dim drAttend As DataRow

            'get Signups Table
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [signups$] order by eventsignupid"
            ' Rows are numbered in the order this query returns them, sorted by eventsignupid, so
            ' the first row returned becomes 8801.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventSignUpsHT)

            For Each drSignups In mobj_SourceTable_EventSignUpsHT.Rows
                Dim drDestRow As dsEventSignUpsHT.EventSignUpsHTRow = mobj_DestTable_EventSignUpsHT.NewEventSignUpsHTRow

                mint_EventSignUpID = mint_EventSignUpID + 1
                ' Hashtable.Add throws on a key already present, so two source rows with the same
                ' trimmed eventsignupid stop the whole run in the Catch. Because of trimming, '15'
                ' and '15 ' count as the same key.
                mhst_SignUpID.Add(drSignups("eventsignupid").ToString.Trim, mint_EventSignUpID)
                drDestRow.EventSignUpID = mint_EventSignUpID

                ' Columns read without ToString.Trim pass the raw cell value to the typed row, so
                ' conversion to the column's type happens on assignment. Text columns go through
                ' ToString, which turns an empty (DBNull) cell into an empty string.
                drDestRow.ProfileID = drSignups("profileid")
                drDestRow.EventID = drSignups("eventid")
                drDestRow.FName = drSignups("fname").ToString.Trim
                drDestRow.LName = drSignups("lname").ToString.Trim
                drDestRow.Phone = drSignups("phone").ToString.Trim
                drDestRow.Ext = drSignups("ext").ToString.Trim
                drDestRow.Email = drSignups("email").ToString.Trim
                drDestRow.Address1 = drSignups("address1").ToString.Trim
                drDestRow.Address2 = drSignups("address2").ToString.Trim
                drDestRow.City = drSignups("city").ToString.Trim
                drDestRow.State = drSignups("state").ToString.Trim
                drDestRow.Zip = drSignups("zip").ToString.Trim
                drDestRow.ZipExt = drSignups("zipext").ToString.Trim
                drDestRow.Comments = drSignups("comments").ToString.Trim
                ' Created and changed dates are carried over from the source cells rather than set
                ' to the run time.
                drDestRow.DateCreated = drSignups("datecreated")
                drDestRow.DateChanged = drSignups("datechanged")
                drDestRow.Prefix = drSignups("prefix").ToString.Trim
                drDestRow.Suffix = drSignups("suffix").ToString.Trim
                drDestRow.Attendees = drSignups("attendees")
                drDestRow.Paid = drSignups("paid")
                drDestRow.EventPriceID = drSignups("eventpriceid")
                drDestRow.Amount = drSignups("amount")
                drDestRow.Quantity = drSignups("quantity")
                drDestRow.OrgInd = drSignups("orgind")
                drDestRow.OrgName = drSignups("orgname").ToString.Trim
                drDestRow.PaymentType = drSignups("paymenttype").ToString.Trim
                drDestRow.CC_NameOnCard = drSignups("cc_nameoncard").ToString.Trim
                drDestRow.CC_BillingAddress = drSignups("cc_billingaddress").ToString.Trim
                drDestRow.CC_City = drSignups("cc_city").ToString.Trim
                drDestRow.CC_State = drSignups("cc_state").ToString.Trim
                drDestRow.CC_Zip = drSignups("cc_zip").ToString.Trim
                drDestRow.CC_CardNumber = drSignups("cc_cardnumber").ToString.Trim
                drDestRow.CC_SecurityCode = drSignups("cc_securitycode").ToString.Trim
                drDestRow.CC_MonthExpire = drSignups("cc_monthexpire").ToString.Trim
                drDestRow.CC_YearExpire = drSignups("cc_yearexpire").ToString.Trim
                drDestRow.CC_TypeOfCard = drSignups("cc_typeofcard").ToString.Trim
                drDestRow.SurveyResponseID = drSignups("surveyresponseid")

                mobj_DestTable_EventSignUpsHT.Rows.Add(drDestRow)

            Next


            ' Marks the end of the sign-up pass in the status log; no rows have been written to
            ' the database at this point.
            mobj_Message.AddMessage("Signups", StatusMessage.MessageType.Message)

            'get Attendees Table
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [attendees$] order by eventsignupid"
            ' The attendee table is read only after every sign-up's new ID is in mhst_SignUpID.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventAttendeesHT)

            For Each drAttend In mobj_SourceTable_EventAttendeesHT.Rows
                Dim drDestRow As dsEventAttendeesHT.EventAttendeesHTRow = mobj_DestTable_EventAttendeesHT.NewEventAttendeesHTRow

                ' The old sign-up ID is trimmed the same way as the key stored in the first pass,
                ' so the lookup finds it; e.g. old '15' mapped to 8801 gives EventSignUpID 8801.
                drDestRow.EventSignUpID = mhst_SignUpID(drAttend("eventsignupid").ToString.Trim)
                drDestRow.ProfileID = drAttend("profileid")
                drDestRow.EventID = drAttend("eventid")
                drDestRow.Prefix = drAttend("prefix").ToString.Trim
                drDestRow.FName = drAttend("fname").ToString.Trim
                drDestRow.LName = drAttend("lname").ToString.Trim
                drDestRow.Suffix = drAttend("suffix").ToString.Trim
                drDestRow.Title = drAttend("title").ToString.Trim
                drDestRow.Email = drAttend("email").ToString.Trim
                drDestRow.Phone = drAttend("phone").ToString.Trim
                drDestRow.Address1 = drAttend("address1").ToString.Trim
                drDestRow.Address2 = drAttend("address2").ToString.Trim
                drDestRow.City = drAttend("city").ToString.Trim
                drDestRow.State = drAttend("state").ToString.Trim
                drDestRow.Zip = drAttend("zip").ToString.Trim
                drDestRow.ZipExt = drAttend("zipext").ToString.Trim
                drDestRow.Attended = drAttend("attended")
                drDestRow.Custom1 = drAttend("custom1").ToString.Trim
                drDestRow.Custom2 = drAttend("custom2").ToString.Trim
                drDestRow.Custom3 = drAttend("custom3").ToString.Trim
                drDestRow.Custom4 = drAttend("custom4").ToString.Trim
                drDestRow.Custom5 = drAttend("custom5").ToString.Trim
                drDestRow.Notes = drAttend("notes").ToString.Trim
                drDestRow.DateCreated = drAttend("datecreated")
                drDestRow.DateChanged = drAttend("datechanged")
                drDestRow.ChangedBy = drAttend("changedby")
                drDestRow.OrgName = drAttend("orgname").ToString.Trim
                drDestRow.SurveyResponseID = drAttend("surveyresponseid")

                mobj_DestTable_EventAttendeesHT.Rows.Add(drDestRow)

            Next

            'Write Datatables to Dest Database
            If mobj_DestTable_EventSignUpsHT.Rows.Count > 0 Then
                ' The hand-off is gated on the sign-ups table having rows, and the table passed is
                ' the attendees table built in the second pass.
                Call mobj_ConversionGateway.PopulateEventAttendeesHTTable(mobj_DestTable_EventAttendeesHT, False, False, Nothing)
            End If

            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)

        Catch ex As Exception

            ' Only the innermost exception is kept, as text including its stack trace, wrapped in
            ' a plain Exception.
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub
#End Region

End Class
