' Copies event price and event sign-up records from an OleDb source into typed in-memory
' destination tables, giving each record a new ID, and points invoice line items in the SqlClient
' destination at the new sign-up IDs. A caller sets both connection strings, calls
' InitializeConversion to build the connections and adapters from them, and then calls
' RunConversion. RunConversion converts prices first and maps each old price ID to its new one in
' a hashtable, which the sign-up pass reads to fill each sign-up's EventPriceID. The ID counters
' and both hashtables are fields, so their values carry over between calls.
Imports BraraLin

Public Class _Conv_Event_Restore
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Built in InitializeConversion from the destination connection string; RunConversion and the
    ''' UpdateWC helpers do not use it.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter
    Private mobj_DestConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestDataAdapter As System.Data.SqlClient.SqlDataAdapter


    ''' <summary>
    ''' Typed tables that receive the converted rows; RunConversion only adds rows to them in
    ''' memory.
    ''' </summary>
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable

    ''' <summary>
    ''' Seed values for the new IDs; each is incremented before use, so the first converted price
    ''' gets 201 and the first sign-up gets 4001.
    ''' </summary>
    Private mintEventPriceID As Integer = 200
    Private mintEventSignUpID As Integer = 4000
    ''' <summary>
    ''' Map a trimmed source ID string to its new integer ID, for example "7" to 201; Add throws on
    ''' a repeated key, so a duplicate source ID stops the conversion.
    ''' </summary>
    Private mhstEventPriceID As New Hashtable
    Private mhstEventSignUpID As New Hashtable

    Private mobj_Message As StatusMessage

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor first so the components container exists before this
        ' component is added to the caller's container.
        MyClass.New()

        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases owned components only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property

    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property


    ''' <summary>
    ''' Must be called after both connection strings are set and before RunConversion; otherwise the
    ''' adapters RunConversion uses are Nothing. Creating the connections does not open them.
    ''' </summary>
    Public Sub InitializeConversion()

        Try


            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Allows up to 360 seconds for source reads, against 30 seconds for each destination
            ' update.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_DestConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            mobj_DestDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            mobj_DestDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestDataAdapter.SelectCommand.Connection = mobj_DestConnectionObject
            mobj_DestDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            ' Rethrowing with Throw ex resets the exception's stack trace to this method.
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Only stores the reference; nothing else in this class reads it.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)

        mobj_Message = StatusMessage

    End Sub


    ''' <summary>
    ''' Prices must be converted before sign-ups, because each sign-up looks up its new EventPriceID
    ''' in the map that the price loop fills. Any exception ends the run partway, with earlier rows
    ''' already added and earlier invoice updates already committed.
    ''' </summary>
    Public Sub RunConversion()


        Dim EventPriceTable As DataTable
        Dim row As DataRow

        Dim dtSignups As DataTable
        Dim rowSignups As DataRow

        Try


            EventPriceTable = New DataTable
            ' Source rows with an ID of zero or less are skipped, so they get no new ID and no map
            ' entry.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [eventprice$] where eventpriceid > 0"
            mobj_SourceDataAdapter.Fill(EventPriceTable)

            For Each row In EventPriceTable.Rows
                Dim Newrow As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewEventPriceRow
                mintEventPriceID = mintEventPriceID + 1

                Newrow.EventPriceID = mintEventPriceID
                ' Every converted price and sign-up is assigned to event 23, whatever the source
                ' row says. BasePrice, FlatFee, Taxable, IsSponsorShip and MaxItemsAvail are set
                ' to fixed values rather than copied from the source.
                Newrow.EventID = 23
                ' CDate, CInt, CDbl and CBool throw on a DBNull or unconvertible cell, which
                ' aborts the whole run; the string columns use ToString, which turns DBNull into
                ' an empty string.
                Newrow.DateCreated = CDate(row.Item("datecreated"))
                Newrow.DateChanged = CDate(row.Item("datechanged"))
                Newrow.ItemNum = CInt(row.Item("itemnum"))
                Newrow.UnitPrice = CDbl(row.Item("unitprice"))
                Newrow.BasePrice = CDbl(0)
                Newrow.FlatFee = CDbl(0)
                Newrow.Descr = row.Item("descr").ToString.Trim
                Newrow.AttendeesForItem = 1
                Newrow.Taxable = False
                Newrow.IsPublic = CBool(row.Item("ispublic"))
                Newrow.IsSponsorShip = False
                Newrow.MaxItemsAvail = 0
                Newrow.Teasermessage = row.Item("teasermessage").ToString.Trim
                Newrow.InvoiceDateDue = CDate(row.Item("invoicedatedue"))
                Newrow.StartDate = CDate(row.Item("startdate"))
                Newrow.EndDate = CDate(row.Item("enddate"))
                ' Keys are trimmed strings, so the lookup in the sign-up loop must also trim; a
                ' source ID of " 12 " and one of "12" count as the same key.
                mhstEventPriceID.Add(row.Item("eventpriceid").ToString.Trim, Newrow.EventPriceID)

                mobj_DestTable_EventPrice.Rows.Add(Newrow)

            Next

            dtSignups = New DataTable
            ' Only sign-ups with a positive source ID are read.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [signups$] where eventsignupid > 0"
            mobj_SourceDataAdapter.Fill(dtSignups)


            For Each rowSignups In dtSignups.Rows
                Dim NewrowSignups As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow
                mintEventSignUpID = mintEventSignUpID + 1

                NewrowSignups.EventSignUpID = mintEventSignUpID
                NewrowSignups.ProfileID = CInt(rowSignups.Item("profileid"))
                NewrowSignups.EventID = 23
                ' A price ID missing from the map makes the Hashtable return Nothing, and CInt
                ' turns that into 0 instead of throwing.
                NewrowSignups.EventPriceID = CInt(mhstEventPriceID.Item(rowSignups.Item("eventpriceid").ToString.Trim))
                NewrowSignups.FName = rowSignups.Item("fname").ToString.Trim
                NewrowSignups.LName = rowSignups.Item("lname").ToString.Trim
                NewrowSignups.OrgInd = CBool(rowSignups.Item("orgind"))
                NewrowSignups.Amount = CDbl(rowSignups.Item("amount"))
                NewrowSignups.Quantity = CDbl(rowSignups.Item("quantity"))
                NewrowSignups.OrgName = rowSignups.Item("orgname").ToString.Trim
                NewrowSignups.Title = rowSignups.Item("title").ToString.Trim
                NewrowSignups.CC_NameOnCard = rowSignups.Item("cc_nameoncard").ToString.Trim
                NewrowSignups.CC_BillingAddress = rowSignups.Item("cc_billingaddress").ToString.Trim
                NewrowSignups.CC_City = rowSignups.Item("cc_city").ToString.Trim
                NewrowSignups.CC_State = rowSignups.Item("cc_state").ToString.Trim
                NewrowSignups.CC_Zip = rowSignups.Item("cc_zip").ToString.Trim
                NewrowSignups.CC_CardNumber = rowSignups.Item("cc_cardnumber").ToString.Trim
                NewrowSignups.CC_SecurityCode = rowSignups.Item("cc_securitycode").ToString.Trim
                NewrowSignups.CC_MonthExpire = CInt(rowSignups.Item("cc_monthexpire"))
                NewrowSignups.CC_YearExpire = CInt(rowSignups.Item("cc_yearexpire"))
                NewrowSignups.CC_TypeOfCard = rowSignups.Item("cc_typeofcard").ToString.Trim
                NewrowSignups.PaymentOption = CInt(rowSignups.Item("paymentoption"))
                NewrowSignups.PaymentTypeID = CInt(rowSignups.Item("paymenttypeid"))
                NewrowSignups.CheckNum = rowSignups.Item("checknum").ToString.Trim
                NewrowSignups.Address1 = rowSignups.Item("address1").ToString.Trim
                NewrowSignups.Address2 = rowSignups.Item("address2").ToString.Trim
                NewrowSignups.City = rowSignups.Item("city").ToString.Trim
                NewrowSignups.State = rowSignups.Item("state").ToString.Trim
                NewrowSignups.Zip = rowSignups.Item("zip").ToString.Trim
                NewrowSignups.Phone = rowSignups.Item("phone").ToString.Trim
                NewrowSignups.Ext = rowSignups.Item("ext").ToString.Trim
                NewrowSignups.Email = rowSignups.Item("email").ToString.Trim
                NewrowSignups.Comments = rowSignups.Item("comments").ToString.Trim
                NewrowSignups.ReminderType = ""
                NewrowSignups.DateChanged = CDate(rowSignups.Item("datechanged"))
                NewrowSignups.DateCreated = CDate(rowSignups.Item("datecreated"))
                NewrowSignups.Prefix = rowSignups.Item("prefix").ToString.Trim
                NewrowSignups.Suffix = rowSignups.Item("suffix").ToString.Trim
                NewrowSignups.Attendees = CInt(rowSignups.Item("attendees"))
                NewrowSignups.OrgProfileID = CInt(rowSignups.Item("orgprofileid"))
                NewrowSignups.Paid = CBool(rowSignups.Item("paid"))
                NewrowSignups.Comp = CBool(rowSignups.Item("comp"))
                NewrowSignups.RefNo = rowSignups.Item("refno").ToString.Trim
                NewrowSignups.SignUpDate = CDate(rowSignups.Item("signupdate"))
                NewrowSignups.CommunicateWithProfileID = CStr(rowSignups.Item("communicatewithprofileid"))
                ' Records old-to-new sign-up IDs, for example "55" to 4001 for the first row; a
                ' repeated source sign-up ID throws here, before that row's invoice update runs.
                mhstEventSignUpID.Add(rowSignups.Item("eventsignupid").ToString.Trim, NewrowSignups.EventSignUpID)

                Dim strupdate As String = ""
                ' Runs at once against the destination on its own connection, one statement per
                ' sign-up, so every invoice line item that held the old sign-up ID now holds the
                ' new one even if the run later fails.
                strupdate = "update invoicelineitem set eventsignupid = @NewEventSignUpID where eventsignupid = @OldEventSignUpID"
                UpdateWC(strupdate, _
                         New System.Data.SqlClient.SqlParameter("@NewEventSignUpID", CObj(NewrowSignups.EventSignUpID)), _
                         New System.Data.SqlClient.SqlParameter("@OldEventSignUpID", rowSignups.Item("eventsignupid")))

                ' Added after the invoice update, so a failed update leaves this sign-up out of
                ' the table.
                mobj_DestTable_EventSignUps.Rows.Add(NewrowSignups)

            Next


        Catch ex As Exception
            ' Keeps only the text of the innermost exception (its type, message and stack trace)
            ' as the new message; the original exception object is not attached.
            Throw New Exception(ex.GetBaseException().ToString())

        End Try


    End Sub

    ''' <summary>
    ''' Runs a single non-query command with no parameters on a new connection to the destination,
    ''' opened and closed within the call.
    ''' </summary>
    Function UpdateWC(ByVal strCommandText As String)

        Try

            Dim objConnection As System.Data.SqlClient.SqlConnection
            Dim objCommand As System.Data.SqlClient.SqlCommand
            'Create the Connection and Command Objects, and set incoming objects 
            'properties

            objConnection = New System.Data.SqlClient.SqlConnection(Me.mstr_DestinationConnectionString)

            objCommand = New System.Data.SqlClient.SqlCommand
            objConnection.Open()

            objCommand.Connection = objConnection

            objCommand.CommandText = strCommandText

            objCommand.CommandTimeout = 30

            objCommand.ExecuteNonQuery()
            objConnection.Close()


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

    End Function

    ''' <summary>
    ''' Parameterized form used by RunConversion: opens a new destination connection per call, adds
    ''' the given parameters, runs the command with a 30-second timeout, and closes the connection.
    ''' </summary>
    Private Function UpdateWC(ByVal strCommandText As String, ByVal ParamArray parameters() As System.Data.SqlClient.SqlParameter) As Object

        Try

            Dim objConnection As System.Data.SqlClient.SqlConnection
            Dim objCommand As System.Data.SqlClient.SqlCommand

            objConnection = New System.Data.SqlClient.SqlConnection(Me.mstr_DestinationConnectionString)

            objCommand = New System.Data.SqlClient.SqlCommand
            objConnection.Open()

            objCommand.Connection = objConnection

            objCommand.CommandText = strCommandText

            ' ParamArray lets callers pass any number of parameters; their names must match the
            ' placeholders in the command text.
            objCommand.Parameters.AddRange(parameters)

            objCommand.CommandTimeout = 30

            objCommand.ExecuteNonQuery()
            objConnection.Close()


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException().ToString())
        End Try

        ' Always returns Nothing; callers get no affected-row count.
        Return Nothing

    End Function

End Class
