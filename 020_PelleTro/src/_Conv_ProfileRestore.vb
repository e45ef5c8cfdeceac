' Copies one profile and its related records out of a source SQL Server database, one table at a
' time, into in-memory typed destination tables. The caller sets SourceConnectionString and
' DestinationConnectionString and then calls InitializeConversion, which builds the connections,
' the adapters and the conversion gateway. SetStatusMessage must be called before RunConversion.
' Each Add method takes a profile ID, rewrites the shared source adapter's query, fills a private
' untyped DataTable and copies each row, field by field, into the matching typed table.
' AddTasksUserTime works differently: it inserts each row straight into the destination database
' over its own connection and keeps the source identity values.
Imports Belbenix.ConvDAL
Imports System.ComponentModel
Imports Belbenix.ConvCore.dsAdjustmentsTableAdapters
Imports Belbenix.ConvCore.dsTasksTableAdapters
''' <summary>
''' Inherits Component so a designer container can own it and dispose it. All working state lives in
''' the private fields below. Because the source and destination tables keep their rows between
''' calls, an instance carries everything it has read so far.
''' </summary>
Public Class _Conv_ProfileRestore
    Inherits Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor first, so InitializeComponent runs, and then
        ' registers with the container. Disposing that container later reaches this component's
        ' Dispose. A Nothing container throws at Container.Add, after initialization has already
        ' run.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' This constructor only builds the designer container. No database connection or adapter
    ''' exists until InitializeConversion runs, so this constructor alone does not make the Add
    ''' methods usable.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed pass, where disposing is True, releases the designer container; the
        ' finalizer pass skips it. The base Component cleanup runs in both cases, after the
        ' container is released.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    'Our Visual Basic object variables
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' Both connection strings are read only by InitializeConversion and by AddTasksUserTime. If
    ''' the destination string changes through its property after InitializeConversion, the change
    ''' reaches AddTasksUserTime's inserts but not the connection or gateway that were already
    ''' built.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Built once in InitializeConversion and never opened by this class. SqlDataAdapter.Fill opens
    ''' a closed connection itself and closes it again when it finishes, so each Add method leaves
    ''' the connection closed as it found it.
    ''' </summary>
    Private mobj_SourceConnectionObject As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The single source adapter. Every Add method reuses its SelectCommand by overwriting
    ''' CommandText, so two Add calls on the same instance must not run at the same time, or one
    ''' query could replace the other before Fill runs.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The destination pair mirrors the source pair. InitializeConversion gives it its own
    ''' SelectCommand on the destination connection, with the same 360-second timeout.
    ''' </summary>
    Private mobj_DestinationConnectionObject As System.Data.SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As System.Data.SqlClient.SqlDataAdapter

    'Now some constants we can change easily later

    'NOTE: In the code below we will accept "Source" and "Destination" which in most
    '       cases will translate to "WBAdmin7" and "newbelbenix" respectively

    '== WBAdmin7 database tables
    Private mint_ProfileID As Integer = 902859
    ''' <summary>
    ''' Each untyped source table takes its columns from whatever select * returns. It is paired
    ''' with a typed destination table that receives the converted copies. Nothing in this class
    ''' clears a source table, so each Fill adds to the rows left by earlier calls, and the copy
    ''' loop walks all of them.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_SourceTable_AffPro As New DataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_SourceTable_ProfileRelations As New DataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_SourceTable_ProfileAddress As New DataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_SourceTable_ProfilePhone As New DataTable
    Private mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Private mobj_SourceTable_ProfileNotes As New DataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_SourceTable_Listing As New DataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_SourceTable_Member As New DataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_SourceTable_Billing As New DataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_SourceTable_Contact As New DataTable
    Private mobj_DestTable_Contact As New dsContact.ContactDataTable
    Private mobj_SourceTable_SalesOpportunity As New DataTable
    Private mobj_DestTable_SalesOpportunity As New dsSalesOpportunity.SalesOpportunityDataTable
    Private mobj_SourceTable_Invoice As New DataTable
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_SourceTable_InvoiceLineItem As New DataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_SourceTable_InvoicePayments As New DataTable
    Private mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private mobj_SourceTable_PaymentHeader As New DataTable
    Private mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    Private mobj_SourceTable_UnappliedPayments As New DataTable
    Private mobj_DestTable_UnappliedPayments As New dsUnappliedPayments.UnappliedPaymentsDataTable
    Private mobj_SourceTable_Adjustments As New DataTable
    Private mobj_DestTable_Adjustments As New dsAdjustments.AdjustmentsDataTable
    Private mobj_SourceTable_Tasks As New DataTable
    Private mobj_DestTable_Tasks As New dsTasks.TasksDataTable
    ''' <summary>
    ''' Tasks user time has no typed destination table. AddTasksUserTime sends these rows to the
    ''' destination database directly instead of staging them.
    ''' </summary>
    Private mobj_SourceTable_TasksUserTime As New DataTable
    Private mobj_SourceTable_ProfileCustomFields As New DataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_SourceTable_EventSignUps As New DataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_SourceTable_EventAttendees As New DataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    Private mobj_SourceTable_MemberActivity As New DataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_SourceTable_ReferralSummary As New DataTable
    Private mobj_DestTable_ReferralSummary As New dsReferralSummary.ReferralSummaryDataTable
    Private mobj_SourceTable_Banners As New DataTable
    Private mobj_SourceTable_SurveyAnswers As New DataTable

    'Object to handle sending status messages back to calling object
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Read only when InitializeConversion builds the source connection, so it has to be set before
    ''' that call to take effect.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Used by InitializeConversion for the destination connection and the conversion gateway.
    ''' AddTasksUserTime also reads it again for every row it inserts.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Must run after both connection string properties are set and before any Add method. Until it
    ''' runs, the adapters, connections and gateway are Nothing, and each Add method uses the source
    ''' adapter at once. Calling it again replaces all of these objects with new ones built from the
    ''' current strings.
    ''' </summary>
    Public Sub InitializeConversion()
        'Someone in their infinite wisdom decided that we should initialize the connection
        '   to our object from the constructor - as we are working through an .EXE we can
        '   not do this due to the whole app domain issue - so we set our connect properties
        '   from our calling program and then initialize our connections

        Try
            'Now instantiate our database connection (Source)
            mobj_SourceConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_SourceConnectionString)

            'Now instantiate our data adapter
            mobj_SourceDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            ' A new SqlDataAdapter has no SelectCommand, so one is created here and bound to the
            ' source connection. After that, each Add method only swaps the command text and calls
            ' Fill.
            mobj_SourceDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            ' Binding the command to the connection is what lets Fill find a connection to open.
            ' The 360-second timeout that follows lets each select run for up to six minutes
            ' instead of the 30-second default.
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            'TFS00054289: Extend the timeout.  Belbenix 4.7.01.04
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360  'Specified in seconds

            'Now do the Destination (new)
            mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)

            'Now instantiate our data adapter
            mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
            ' Same setup as the source side, bound to the destination connection and given the
            ' same six-minute timeout.
            mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
            'TFS00054289: Extend the timeout.  Belbenix 4.7.01.04
            mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360  'Specified in seconds

            'and our conversion utility class
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            ' Any failure while building the connections, adapters or gateway reaches the caller
            ' with its original exception type. Fields that were assigned before the failure keep
            ' their new objects.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stores the caller's StatusMessage object without checking it. RunConversion reports through
    ''' this handle, so this call has to come first.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        'Set our status message handle
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Only posts a completion message; the copying happens in the Add methods, which the caller
    ''' invokes separately. If no handle was set, the call on Nothing throws, and the catch below
    ''' turns that into a plain Exception.
    ''' </summary>
    Public Sub RunConversion()
        Try
            mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' GetBaseException follows InnerException down to the innermost error, and ToString
            ' gives its type, message and stack trace. The new exception's message therefore
            ' carries that whole text, but the original exception type is lost to the caller.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the profile row with this ID and appends a typed copy of it to the destination profile
    ''' table. If no row matches, the loop does nothing. A CType on any column holding DBNull throws
    ''' InvalidCastException, which ends the method with any earlier rows already added.
    ''' </summary>
    Public Sub AddProfile(ByVal intProfileID As Integer)
        'Add our profile record

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profile where profileid = " & intProfileID
        ' Fill appends to the rows already in the source table. For example, after AddProfile(1)
        ' and then AddProfile(2), the table holds both rows, and the second loop copies profile 1
        ' again along with profile 2.
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Profile.Rows
            'And add this to our destination
            Dim rowNewProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
            rowNewProfile.ProfileId = CType(row.Item("profileid"), Integer)
            ' Boolean casts take the bit value as read. CType on an Object converts at run time,
            ' so a numeric 0 or 1 would also convert to False or True.
            rowNewProfile.OrgInd = CType(row.Item("orgind"), Boolean)
            ' String casts accept any non-null value; a number such as 42 becomes "42". A DBNull
            ' in any of these text columns throws, so the source row needs a value in every one of
            ' them.
            rowNewProfile.FirstName = CType(row.Item("firstname"), String)
            rowNewProfile.LastName = CType(row.Item("lastname"), String)
            rowNewProfile.Mi = CType(row.Item("mi"), String)
            rowNewProfile.Prefix = CType(row.Item("prefix"), String)
            rowNewProfile.Suffix = CType(row.Item("suffix"), String)
            rowNewProfile.Email = CType(row.Item("email"), String)
            rowNewProfile.Title = CType(row.Item("title"), String)
            rowNewProfile.ASF = CType(row.Item("asf"), String)
            rowNewProfile.OrgName = CType(row.Item("orgname"), String)
            rowNewProfile.ReportName = CType(row.Item("reportname"), String)
            rowNewProfile.Address1 = CType(row.Item("address1"), String)
            rowNewProfile.Address2 = CType(row.Item("address2"), String)
            rowNewProfile.City = CType(row.Item("city"), String)
            rowNewProfile.State = CType(row.Item("state"), String)
            rowNewProfile.Zip = CType(row.Item("zip"), String)
            rowNewProfile.ZipExt = CType(row.Item("zipext"), String)
            rowNewProfile.WorkPhone = CType(row.Item("workphone"), String)
            rowNewProfile.Ext = CType(row.Item("ext"), String)
            rowNewProfile.PhoneDefault = CType(row.Item("phonedefault"), String)
            rowNewProfile.HomePhone = CType(row.Item("homephone"), String)
            rowNewProfile.CellPhone = CType(row.Item("cellphone"), String)
            rowNewProfile.Fax = CType(row.Item("fax"), String)
            rowNewProfile.ZipExt = CType(row.Item("zipext"), String)
            rowNewProfile.County = CType(row.Item("county"), String)
            rowNewProfile.Country = CType(row.Item("country"), String)
            rowNewProfile.Website = CType(row.Item("website"), String)
            rowNewProfile.Member = CType(row.Item("member"), Boolean)
            rowNewProfile.Prospect = CType(row.Item("prospect"), Boolean)
            ' The employee counts go to Decimal properties, so an integer source value such as 12
            ' widens to 12 with no loss.
            rowNewProfile.EmployeesFT = CType(row.Item("employeesft"), Decimal)
            rowNewProfile.EmployeesPT = CType(row.Item("employeespt"), Decimal)
            rowNewProfile.UC1 = CType(row.Item("uc1"), String)
            rowNewProfile.UC2 = CType(row.Item("uc2"), String)
            rowNewProfile.UC3 = CType(row.Item("uc3"), String)
            rowNewProfile.UserName = CType(row.Item("username"), String)
            rowNewProfile.Password = CType(row.Item("password"), String)
            rowNewProfile.PreferedContact = CType(row.Item("preferedcontact"), String)
            rowNewProfile.CustStatus = CType(row.Item("custstatus"), String)
            ' Integer casts convert at run time. A fractional numeric value would be rounded half
            ' to even, so 2.5 becomes 2 and 3.5 becomes 4.
            rowNewProfile.Customers = CType(row.Item("customers"), Integer)
            rowNewProfile.SoldBy = CType(row.Item("soldby"), Integer)
            rowNewProfile.AssignedTo = CType(row.Item("assignedto"), Integer)
            rowNewProfile.BillManually = CType(row.Item("billmanually"), Boolean)
            rowNewProfile.DBA = CType(row.Item("dba"), String)
            rowNewProfile.NoEmail = CType(row.Item("noemail"), Boolean)
            rowNewProfile.NoFax = CType(row.Item("nofax"), Boolean)
            rowNewProfile.InheritAddressFrom = CType(row.Item("inheritaddressfrom"), Integer)
            rowNewProfile.InheritPhoneFrom = CType(row.Item("inheritphonefrom"), Integer)
            rowNewProfile.EncryptedProfileID = CType(row.Item("encryptedprofileid"), String)
            ' Date casts throw on DBNull just as the other casts do, so both the created and
            ' changed dates must be present in the source row.
            rowNewProfile.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewProfile.DateChanged = CType(row.Item("datechanged"), Date)

            ' Rows.Add attaches the detached row that NewProfileRow created. At that point the
            ' typed table checks its own column rules and any unique key it defines.
            mobj_DestTable_Profile.Rows.Add(rowNewProfile)
        Next

    End Sub

    ''' <summary>
    ''' Selects relations in both directions, with the profile on either side. For profile 7, a row
    ''' with profileid 3 and relprofileid 7 is copied along with any row whose profileid is 7.
    ''' </summary>
    Public Sub AddProfileRelations(ByVal intProfileID As Integer)
        'Add our profilerelations record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profilerelations where profileid = " & intProfileID & " or relprofileid = " & intProfileID
        ' A relation between two profiles that are both converted through this instance is fetched
        ' by each of their calls. Because the source table also keeps earlier rows, such a
        ' relation appears in the destination once per call that fetched or kept it.
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileRelations)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ProfileRelations.Rows
            'And add this to our destination
            Dim rowNewProfileRelations As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            ' The source relation ID is copied into the typed row as it is, so the destination
            ' keeps the source numbering and does not generate new IDs.
            rowNewProfileRelations.RelationID = CType(row.Item("relationid"), Integer)
            rowNewProfileRelations.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewProfileRelations.RelProfileID = CType(row.Item("relprofileid"), Integer)
            rowNewProfileRelations.RelationTypeID = CType(row.Item("relationtypeid"), Integer)
            rowNewProfileRelations.RelationType = CType(row.Item("relationtype"), String)
            rowNewProfileRelations.InvRelationTypeID = CType(row.Item("invrelationtypeid"), Integer)
            rowNewProfileRelations.InvRelationType = CType(row.Item("invrelationtype"), String)
            rowNewProfileRelations.MainContact = CType(row.Item("maincontact"), Boolean)
            rowNewProfileRelations.Title = CType(row.Item("title"), String)
            rowNewProfileRelations.ReceivesCommunication = CType(row.Item("receivescommunication"), Boolean)
            rowNewProfileRelations.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewProfileRelations.DateCreated = CType(row.Item("datecreated"), Date)
            mobj_DestTable_ProfileRelations.Rows.Add(rowNewProfileRelations)
        Next
    End Sub

    ''' <summary>
    ''' Copies exactly three columns: the link ID, the code and the profile ID. Any other column
    ''' that select * returns is read into the source table but not carried over.
    ''' </summary>
    Public Sub AddAffPro(ByVal intProfileID As Integer)
        'Add our affpro record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from affpro where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_AffPro)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_AffPro.Rows
            'And add this to our destination
            Dim rowNewAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            ' Each of these three casts throws on DBNull, so a row with a missing code ends the
            ' loop at that row.
            rowNewAffPro.AffProID = CType(row.Item("affproid"), Integer)
            rowNewAffPro.AffCode = CType(row.Item("affcode"), String)
            rowNewAffPro.ProfileID = CType(row.Item("profileid"), Integer)
            mobj_DestTable_AffPro.Rows.Add(rowNewAffPro)
        Next
    End Sub

    ''' <summary>
    ''' Copies every address row for the profile. Most columns are cast directly and throw on
    ''' DBNull; three columns are passed through the gateway first.
    ''' </summary>
    Public Sub AddProfileAddress(ByVal intProfileID As Integer)
        'Add our profileaddress record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profileaddress where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileAddress)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ProfileAddress.Rows
            'And add this to our destination
            Dim rowNewProfileAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
            rowNewProfileAddress.ID = CType(row.Item("id"), Integer)
            rowNewProfileAddress.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewProfileAddress.Address1 = CType(row.Item("address1"), String)
            rowNewProfileAddress.Address2 = CType(row.Item("address2"), String)
            rowNewProfileAddress.City = CType(row.Item("city"), String)
            rowNewProfileAddress.State = CType(row.Item("state"), String)
            rowNewProfileAddress.Zip = CType(row.Item("zip"), String)
            rowNewProfileAddress.ZipExt = CType(row.Item("zipext"), String)
            rowNewProfileAddress.County = CType(row.Item("county"), String)
            rowNewProfileAddress.Country = CType(row.Item("country"), String)
            rowNewProfileAddress.AddressTypeID = CType(row.Item("addresstypeid"), Integer)
            rowNewProfileAddress.AddressType = CType(row.Item("addresstype"), String)
            ' Only profiledefault, startdate and enddate hand the raw value and a fallback to the
            ' gateway's IFNull before the cast. The fallback is False here and 1/1/1900 for the
            ' two dates.
            rowNewProfileAddress.ProfileDefault = CType(mobj_ConversionGateway.IFNull(row.Item("profiledefault"), False), Boolean)
            ' The fallback text "1/1/1900" is parsed by CType under the current culture. Since the
            ' day and the month are both 1, it reads as January 1, 1900 whether the culture puts
            ' the day or the month first.
            rowNewProfileAddress.StartDate = CType(mobj_ConversionGateway.IFNull(row.Item("startdate"), CType("1/1/1900", Date)), Date)
            rowNewProfileAddress.EndDate = CType(mobj_ConversionGateway.IFNull(row.Item("enddate"), CType("1/1/1900", Date)), Date)
            ' The description and the created and changed dates are cast directly again, so unlike
            ' the three columns above they still need values.
            rowNewProfileAddress.Descr = CType(row.Item("descr"), String)
            rowNewProfileAddress.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewProfileAddress.DateChanged = CType(row.Item("datechanged"), Date)
            mobj_DestTable_ProfileAddress.Rows.Add(rowNewProfileAddress)
        Next

    End Sub

    ''' <summary>
    ''' Copies each phone row for the profile. All seven columns are cast directly, so a null in any
    ''' of them throws.
    ''' </summary>
    Public Sub AddProfilePhone(ByVal intProfileID As Integer)
        'Add our profilephone record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profilephone where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfilePhone)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ProfilePhone.Rows
            'And add this to our destination
            Dim rowNewProfilePhone As dsProfilePhone.ProfilePhoneRow = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
            ' The source phone ID is kept as the destination ID, in the same way as the other
            ' tables here keep their source keys.
            rowNewProfilePhone.ProfilePhoneID = CType(row.Item("profilephoneid"), Integer)
            rowNewProfilePhone.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewProfilePhone.Phone = CType(row.Item("phone"), String)
            rowNewProfilePhone.PhoneType = CType(row.Item("phonetype"), String)
            rowNewProfilePhone.Descr = CType(row.Item("descr"), String)
            rowNewProfilePhone.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewProfilePhone.DateCreated = CType(row.Item("datecreated"), Date)
            mobj_DestTable_ProfilePhone.Rows.Add(rowNewProfilePhone)
        Next

    End Sub

    ''' <summary>
    ''' Copies the note ID, the note text and the profile ID. A note whose text is null throws on
    ''' the String cast and stops the loop at that row.
    ''' </summary>
    Public Sub AddProfileNotes(ByVal intProfileID As Integer)
        'Add our profilenotes record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profilenotes where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileNotes)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ProfileNotes.Rows
            'And add this to our destination
            Dim rowNewProfileNotes As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
            rowNewProfileNotes.NoteID = CType(row.Item("noteid"), Integer)
            rowNewProfileNotes.Notes = CType(row.Item("notes"), String)
            rowNewProfileNotes.ProfileID = CType(row.Item("profileid"), Integer)
            mobj_DestTable_ProfileNotes.Rows.Add(rowNewProfileNotes)
        Next

    End Sub

    ''' <summary>
    ''' Copies every listing for the profile with all 24 mapped columns. Every column is cast
    ''' directly, so any null value ends the copy at that row.
    ''' </summary>
    Public Sub AddListing(ByVal intProfileID As Integer)
        'Add our lisitng record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from listing where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Listing.Rows
            'And add this to our destination
            Dim rowNewListing As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
            rowNewListing.ListingID = CType(row.Item("listingid"), Integer)
            rowNewListing.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewListing.CategoryID = CType(row.Item("categoryid"), Integer)
            rowNewListing.SubCategoryID = CType(row.Item("subcategoryid"), Integer)
            rowNewListing.Descr = CType(row.Item("descr"), String)
            rowNewListing.Expires = CType(row.Item("expires"), Boolean)
            rowNewListing.Keywords = CType(row.Item("keywords"), String)
            rowNewListing.WebListing = CType(row.Item("weblisting"), Boolean)
            rowNewListing.PrintListing = CType(row.Item("printlisting"), Boolean)
            rowNewListing.PrimaryListing = CType(row.Item("primarylisting"), Boolean)
            rowNewListing.Active = CType(row.Item("active"), Boolean)
            rowNewListing.Directions = CType(row.Item("directions"), String)
            rowNewListing.ChangedBy = CType(row.Item("changedby"), String)
            rowNewListing.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewListing.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewListing.ListingPrefix = CType(row.Item("listingprefix"), String)
            rowNewListing.DefaultAppearance = CType(row.Item("defaultappearance"), Boolean)
            rowNewListing.ListingNotes = CType(row.Item("listingnotes"), String)
            ' The expiry date is cast regardless of the expires flag, so a listing row still needs
            ' a value in dateexpires for the cast to succeed.
            rowNewListing.DateExpires = CType(row.Item("dateexpires"), Date)
            rowNewListing.OverrideProfileSettings = CType(row.Item("overrideprofilesettings"), Boolean)
            rowNewListing.OverrideSystemPreferences = CType(row.Item("overridesystempreferences"), Boolean)
            ' The entity and listing type IDs are copied as plain integers. Nothing here checks
            ' that the rows they refer to exist in the destination.
            rowNewListing.EntityID = CType(row.Item("entityid"), Integer)
            rowNewListing.ListingTypeID = CType(row.Item("listingtypeid"), Integer)
            rowNewListing.ShortDescr = CType(row.Item("shortdescr"), String)
            mobj_DestTable_Listing.Rows.Add(rowNewListing)
        Next
    End Sub

    ''' <summary>
    ''' Copies the member rows for the profile, keeping the source member ID. The membersince,
    ''' datechanged and datecreated columns must all hold dates.
    ''' </summary>
    Public Sub AddMember(ByVal intProfileID As Integer)
        'Add our member record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from member where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Member)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Member.Rows
            'And add this to our destination
            Dim rowNewMember As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            rowNewMember.MemberID = CType(row.Item("memberid"), Integer)
            rowNewMember.ProfileID = CType(row.Item("profileid"), Integer)
            ' The member-since date goes through the same run-time Date cast, so the source must
            ' supply a value in every member row.
            rowNewMember.MemberSince = CType(row.Item("membersince"), Date)
            rowNewMember.DuesType = CType(row.Item("duestype"), String)
            rowNewMember.MemberSource = CType(row.Item("membersource"), String)
            rowNewMember.Notes = CType(row.Item("notes"), String)
            rowNewMember.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewMember.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewMember.Inactive = CType(row.Item("inactive"), Boolean)
            mobj_DestTable_Member.Rows.Add(rowNewMember)
        Next

    End Sub

    ''' <summary>
    ''' Copies each activity row for the profile. The member and prospect flags and the member-since
    ''' date are copied as stored on the activity row, not looked up from the profile.
    ''' </summary>
    Public Sub AddMemberActivity(ByVal intProfileID As Integer)
        'Add our memberactivity record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from memberactivity where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_MemberActivity)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_MemberActivity.Rows
            'And add this to our destination
            Dim rowNewMemberActivity As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
            rowNewMemberActivity.ActivityID = CType(row.Item("activityid"), Integer)
            rowNewMemberActivity.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewMemberActivity.ActivityTypeID = CType(row.Item("activitytypeid"), Integer)
            rowNewMemberActivity.ActivityType = CType(row.Item("activitytype"), String)
            rowNewMemberActivity.ActivityDate = CType(row.Item("activitydate"), Date)
            rowNewMemberActivity.Descr = CType(row.Item("descr"), String)
            rowNewMemberActivity.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewMemberActivity.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewMemberActivity.ChangedBy = CType(row.Item("changedby"), String)
            rowNewMemberActivity.EntityID = CType(row.Item("entityid"), Integer)
            rowNewMemberActivity.Member = CType(row.Item("member"), Boolean)
            rowNewMemberActivity.Prospect = CType(row.Item("prospect"), Boolean)
            rowNewMemberActivity.Source = CType(row.Item("source"), String)
            rowNewMemberActivity.Status = CType(row.Item("status"), String)
            ' Three dates are cast here (membersince, activitystartdate and activityenddate), so
            ' an activity with no end date still needs a value for the cast.
            rowNewMemberActivity.MemberSince = CType(row.Item("membersince"), Date)
            rowNewMemberActivity.ActivityStartDate = CType(row.Item("activitystartdate"), Date)
            rowNewMemberActivity.ActivityEndDate = CType(row.Item("activityenddate"), Date)
            mobj_DestTable_MemberActivity.Rows.Add(rowNewMemberActivity)
        Next

    End Sub

    ''' <summary>
    ''' Copies the recurring billing rows for the profile, including the bill-to address fields. The
    ''' amount columns go to Double properties and the flags go to Boolean properties.
    ''' </summary>
    Public Sub AddBilling(ByVal intProfileID As Integer)
        'Add our billing record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from billing where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Billing)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Billing.Rows
            'And add this to our destination
            Dim rowNewBilling As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow
            rowNewBilling.BillingID = CType(row.Item("billingid"), Integer)
            rowNewBilling.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewBilling.AnchorDay = CType(row.Item("anchorday"), Integer)
            rowNewBilling.AnchorMonth = CType(row.Item("anchormonth"), Integer)
            rowNewBilling.StartingYear = CType(row.Item("startingyear"), Integer)
            rowNewBilling.RevenueItem = CType(row.Item("revenueitem"), String)
            rowNewBilling.ItemNum = CType(row.Item("itemnum"), Integer)
            ' Quantities and prices become Double. A money value such as 19.99 is stored as the
            ' nearest binary double, not as an exact decimal.
            rowNewBilling.Quantity = CType(row.Item("quantity"), Double)
            rowNewBilling.UnitPrice = CType(row.Item("unitprice"), Double)
            rowNewBilling.BasePrice = CType(row.Item("baseprice"), Double)
            rowNewBilling.FlatFee = CType(row.Item("flatfee"), Double)
            rowNewBilling.BillingCycle = CType(row.Item("billingcycle"), String)
            rowNewBilling.AmountPerCycle = CType(row.Item("amountpercycle"), Double)
            rowNewBilling.YearlyAmount = CType(row.Item("yearlyamount"), Double)
            rowNewBilling.Notes = CType(row.Item("notes"), String)
            rowNewBilling.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewBilling.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewBilling.ChangedBy = CType(row.Item("changedby"), String)
            rowNewBilling.SoldBy = CType(row.Item("soldby"), Integer)
            rowNewBilling.Taxable = CType(row.Item("taxable"), Boolean)
            rowNewBilling.Descr = CType(row.Item("descr"), String)
            rowNewBilling.Options = CType(row.Item("options"), String)
            rowNewBilling.Attention = CType(row.Item("attention"), String)
            rowNewBilling.InvoiceSeparately = CType(row.Item("invoiceseparately"), Boolean)
            rowNewBilling.BillManually = CType(row.Item("billmanually"), Boolean)
            rowNewBilling.ApplyDateDay = CType(row.Item("applydateday"), Integer)
            rowNewBilling.Inactive = CType(row.Item("inactive"), Boolean)
            rowNewBilling.DateInactive = CType(row.Item("dateinactive"), Date)
            rowNewBilling.BillingExpires = CType(row.Item("billingexpires"), Boolean)
            rowNewBilling.BillingExpireDate = CType(row.Item("billingexpiredate"), Date)
            rowNewBilling.FairShare = CType(row.Item("fairshare"), Double)
            rowNewBilling.BTAddress1 = CType(row.Item("btaddress1"), String)
            rowNewBilling.BTAddress2 = CType(row.Item("btaddress2"), String)
            rowNewBilling.BTCity = CType(row.Item("btcity"), String)
            rowNewBilling.BTName = CType(row.Item("btname"), String)
            rowNewBilling.BTState = CType(row.Item("btstate"), String)
            rowNewBilling.BTZip = CType(row.Item("btzip"), String)
            rowNewBilling.BTZipExt = CType(row.Item("btzipext"), String)
            ' The communicate-with profile ID is copied as a plain integer reference. No lookup is
            ' done against the destination profiles.
            rowNewBilling.CommunicateWithProfileID = CType(row.Item("communicatewithprofileid"), Integer)
            mobj_DestTable_Billing.Rows.Add(rowNewBilling)
        Next
    End Sub

    ''' <summary>
    ''' Copies the contact history rows for the profile. The reminder date and the message, sales,
    ''' task and project IDs are all cast directly and must be present.
    ''' </summary>
    Public Sub AddContact(ByVal intProfileID As Integer)
        'Add our contact record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from contact where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Contact)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Contact.Rows
            'And add this to our destination
            Dim rowNewContact As dsContact.ContactRow = mobj_DestTable_Contact.NewContactRow
            ' The contact ID goes to a Decimal property, unlike the Integer IDs elsewhere, so a
            ' large source number keeps its exact value.
            rowNewContact.ContactId = CType(row.Item("contactid"), Decimal)
            rowNewContact.ProfileId = CType(row.Item("profileid"), Integer)
            rowNewContact.ContactDate = CType(row.Item("contactdate"), Date)
            rowNewContact.ContactType = CType(row.Item("contacttype"), String)
            rowNewContact.Descr = CType(row.Item("descr"), String)
            rowNewContact.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewContact.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewContact.ReminderDate = CType(row.Item("reminderdate"), Date)
            rowNewContact.TalkedWith = CType(row.Item("talkedwith"), String)
            rowNewContact.Contactee = CType(row.Item("contactee"), String)
            rowNewContact.ContacteeUserNum = CType(row.Item("contacteeusernum"), Integer)
            rowNewContact.Subject = CType(row.Item("subject"), String)
            rowNewContact.Hours = CType(row.Item("hours"), Double)
            rowNewContact.ChangedBy = CType(row.Item("changedby"), String)
            rowNewContact.MessageID = CType(row.Item("messageid"), Integer)
            rowNewContact.SalesID = CType(row.Item("salesid"), Integer)
            rowNewContact.TaskID = CType(row.Item("taskid"), Integer)
            rowNewContact.TalkedWithEmail = CType(row.Item("talkedwithemail"), String)
            rowNewContact.ContacteeEmail = CType(row.Item("contacteeemail"), String)
            rowNewContact.IsPublic = CType(row.Item("ispublic"), Boolean)
            rowNewContact.ProjectID = CType(row.Item("projectid"), Integer)
            mobj_DestTable_Contact.Rows.Add(rowNewContact)
        Next
    End Sub

    ''' <summary>
    ''' Copies the sales opportunities for the profile. The property EsitmatedClose takes the
    ''' esitmatedclose column under that same spelling, and the amounts become Double.
    ''' </summary>
    Public Sub AddSalesOpportunity(ByVal intProfileID As Integer)
        'Add our salesopportunity record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from salesopportunity where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_SalesOpportunity)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_SalesOpportunity.Rows
            'And add this to our destination
            Dim rowNewSalesOpportunity As dsSalesOpportunity.SalesOpportunityRow = mobj_DestTable_SalesOpportunity.NewSalesOpportunityRow
            rowNewSalesOpportunity.SalesID = CType(row.Item("salesid"), Integer)
            rowNewSalesOpportunity.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewSalesOpportunity.WorkingWithProfileID = CType(row.Item("workingwithprofileid"), Integer)
            rowNewSalesOpportunity.ItemNum = CType(row.Item("itemnum"), Integer)
            rowNewSalesOpportunity.Probability = CType(row.Item("probability"), String)
            rowNewSalesOpportunity.EsitmatedClose = CType(row.Item("esitmatedclose"), Date)
            rowNewSalesOpportunity.EstimatedAmount = CType(row.Item("estimatedamount"), Double)
            rowNewSalesOpportunity.Descr = CType(row.Item("descr"), String)
            rowNewSalesOpportunity.AssignedTo = CType(row.Item("assignedto"), Integer)
            rowNewSalesOpportunity.Closed = CType(row.Item("closed"), Boolean)
            rowNewSalesOpportunity.ClosedDate = CType(row.Item("closeddate"), Date)
            rowNewSalesOpportunity.Expired = CType(row.Item("expired"), Boolean)
            rowNewSalesOpportunity.ExpireDate = CType(row.Item("expiredate"), Date)
            rowNewSalesOpportunity.ActualAmount = CType(row.Item("actualamount"), Double)
            rowNewSalesOpportunity.Source = CType(row.Item("source"), String)
            rowNewSalesOpportunity.Lost = CType(row.Item("lost"), Boolean)
            rowNewSalesOpportunity.LostDate = CType(row.Item("lostdate"), Date)
            rowNewSalesOpportunity.LostReason = CType(row.Item("lostreason"), String)
            rowNewSalesOpportunity.Started = CType(row.Item("started"), Boolean)
            rowNewSalesOpportunity.DateStarted = CType(row.Item("datestarted"), Date)
            rowNewSalesOpportunity.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewSalesOpportunity.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewSalesOpportunity.CreatedBy = CType(row.Item("createdby"), String)
            rowNewSalesOpportunity.LastChangedBy = CType(row.Item("lastchangedby"), String)
            rowNewSalesOpportunity.LastChangeDate = CType(row.Item("lastchangedate"), Date)
            rowNewSalesOpportunity.InitialPayment = CType(row.Item("initialpayment"), Double)
            rowNewSalesOpportunity.ProposalDescr = CType(row.Item("proposaldescr"), String)
            rowNewSalesOpportunity.RenewalAmount = CType(row.Item("renewalamount"), Double)
            rowNewSalesOpportunity.AgreementDescr = CType(row.Item("agreementdescr"), String)
            rowNewSalesOpportunity.PaymentTerms = CType(row.Item("paymentterms"), String)
            rowNewSalesOpportunity.ProjectID = CType(row.Item("projectid"), Integer)
            mobj_DestTable_SalesOpportunity.Rows.Add(rowNewSalesOpportunity)
        Next
    End Sub

    ''' <summary>
    ''' Copies the invoice headers for the profile, keeping each invoice number. AddInvoiceLineItem
    ''' finds its rows through these same numbers in the source invoice table.
    ''' </summary>
    Public Sub AddInvoices(ByVal intProfileID As Integer)
        'Add our invoice record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from invoice where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Invoice)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Invoice.Rows
            'And add this to our destination
            Dim rowNewInvoice As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow
            ' The invoice number is carried over unchanged, so line items and payments that refer
            ' to it still match after the copy.
            rowNewInvoice.InvoiceNum = CType(row.Item("invoicenum"), Integer)
            rowNewInvoice.InvoiceDate = CType(row.Item("invoicedate"), Date)
            rowNewInvoice.AmountPaid = CType(row.Item("amountpaid"), Double)
            rowNewInvoice.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewInvoice.BillToName = CType(row.Item("billtoname"), String)
            rowNewInvoice.BillToAddress1 = CType(row.Item("billtoaddress1"), String)
            rowNewInvoice.BillToAddress2 = CType(row.Item("billtoaddress2"), String)
            rowNewInvoice.BillToCity = CType(row.Item("billtocity"), String)
            rowNewInvoice.BillToState = CType(row.Item("billtostate"), String)
            rowNewInvoice.BillToZip = CType(row.Item("billtozip"), String)
            rowNewInvoice.BillToZipExt = CType(row.Item("billtozipext"), String)
            rowNewInvoice.Attention = CType(row.Item("attention"), String)
            rowNewInvoice.DateDue = CType(row.Item("datedue"), Date)
            rowNewInvoice.Terms = CType(row.Item("terms"), String)
            rowNewInvoice.PO = CType(row.Item("po"), String)
            rowNewInvoice.Rep = CType(row.Item("rep"), String)
            rowNewInvoice.TotalCost = CType(row.Item("totalcost"), Double)
            rowNewInvoice.ReferenceNum = CType(row.Item("referencenum"), String)
            rowNewInvoice.Memo = CType(row.Item("memo"), String)
            rowNewInvoice.CustComments = CType(row.Item("custcomments"), String)
            rowNewInvoice.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewInvoice.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewInvoice.ChangedBy = CType(row.Item("changedby"), String)
            rowNewInvoice.Posted = CType(row.Item("posted"), Boolean)
            rowNewInvoice.DateChanged = CType(row.Item("dateposted"), Date)
            rowNewInvoice.Batch_Creation = CType(row.Item("batch_creation"), String)
            rowNewInvoice.Batch_Posting = CType(row.Item("batch_posting"), String)
            rowNewInvoice.InvoiceSent = CType(row.Item("invoicesent"), Boolean)
            rowNewInvoice.DateChanged = CType(row.Item("datesent"), Date)
            rowNewInvoice.SentBy = CType(row.Item("sentby"), String)
            rowNewInvoice.CollectionRep = CType(row.Item("collectionrep"), Integer)
            rowNewInvoice.PostedBy = CType(row.Item("postedby"), String)
            rowNewInvoice.CommunicateWithProfileID = CType(row.Item("communicatewithprofileid"), Integer)
            rowNewInvoice.ShowMessage = CType(row.Item("showmessage"), Boolean)
            rowNewInvoice.ShowPayLink = CType(row.Item("showpaylink"), Boolean)
            rowNewInvoice.DisableAccess = CType(row.Item("disableaccess"), Boolean)
            rowNewInvoice.NotificationMessage = CType(row.Item("notificationmessage"), String)
            rowNewInvoice.TrackingNumber = CType(row.Item("trackingnumber"), String)
            rowNewInvoice.EstimatedCollectionDate = CType(row.Item("estimatedcollectiondate"), Date)
            mobj_DestTable_Invoice.Rows.Add(rowNewInvoice)
        Next
    End Sub

    ''' <summary>
    ''' Finds line items through their invoices rather than through a profile column. The subquery
    ''' lists the profile's invoice numbers, and the outer select takes every line item on them. For
    ''' example, profile 7 with invoices 100 and 101 yields every line item whose invoicenum is 100
    ''' or 101. The query reads the source invoice table itself, so it does not depend on
    ''' AddInvoices having run.
    ''' </summary>
    Public Sub AddInvoiceLineItem(ByVal intProfileID As Integer)
        'Add our invoicelineitem record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from invoicelineitem where invoicenum in(select invoicenum from invoice where profileid = " & intProfileID & ")"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_InvoiceLineItem)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_InvoiceLineItem.Rows
            'And add this to our destination
            Dim rowNewInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow
            ' The line item ID and its links to billing, events, pledges, projects, sales and tax
            ' lines are copied as plain integers and are not checked against the destination.
            rowNewInvoiceLineItem.LineItemID = CType(row.Item("lineitemid"), Integer)
            rowNewInvoiceLineItem.InvoiceNum = CType(row.Item("invoicenum"), Integer)
            rowNewInvoiceLineItem.Item = CType(row.Item("item"), String)
            rowNewInvoiceLineItem.ItemNum = CType(row.Item("itemnum"), Integer)
            rowNewInvoiceLineItem.UnitPrice = CType(row.Item("unitprice"), Double)
            rowNewInvoiceLineItem.Quantity = CType(row.Item("quantity"), Double)
            rowNewInvoiceLineItem.BasePrice = CType(row.Item("baseprice"), Double)
            rowNewInvoiceLineItem.FlatFee = CType(row.Item("flatfee"), Double)
            rowNewInvoiceLineItem.Descr = CType(row.Item("descr"), String)
            rowNewInvoiceLineItem.Amount = CType(row.Item("amount"), Double)
            rowNewInvoiceLineItem.Taxable = CType(row.Item("taxable"), Boolean)
            rowNewInvoiceLineItem.Options = CType(row.Item("options"), String)
            rowNewInvoiceLineItem.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewInvoiceLineItem.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewInvoiceLineItem.ChangedBy = CType(row.Item("changedby"), String)
            rowNewInvoiceLineItem.SoldBy = CType(row.Item("soldby"), Integer)
            rowNewInvoiceLineItem.ApplyDate = CType(row.Item("applydate"), Date)
            rowNewInvoiceLineItem.ServicePeriod_StartPeriod = CType(row.Item("serviceperiod_startperiod"), Date)
            rowNewInvoiceLineItem.ServicePeriod_EndPeriod = CType(row.Item("serviceperiod_endperiod"), Date)
            rowNewInvoiceLineItem.CommissionPercent = CType(row.Item("commissionpercent"), Double)
            rowNewInvoiceLineItem.CommissionAmount = CType(row.Item("commissionamount"), Double)
            rowNewInvoiceLineItem.EventSignUpID = CType(row.Item("eventsignupid"), Integer)
            rowNewInvoiceLineItem.BillingID = CType(row.Item("billingid"), Integer)
            rowNewInvoiceLineItem.PledgeID = CType(row.Item("pledgeid"), Integer)
            rowNewInvoiceLineItem.ProjectID = CType(row.Item("projectid"), Integer)
            rowNewInvoiceLineItem.eCommerceItemID = CType(row.Item("ecommerceitemid"), Integer)
            rowNewInvoiceLineItem.Posted = CType(row.Item("posted"), Boolean)
            rowNewInvoiceLineItem.DatePosted = CType(row.Item("dateposted"), Date)
            rowNewInvoiceLineItem.Batch_Creation = CType(row.Item("batch_creation"), String)
            rowNewInvoiceLineItem.Batch_Posting = CType(row.Item("batch_posting"), String)
            rowNewInvoiceLineItem.PostedBy = CType(row.Item("postedby"), String)
            rowNewInvoiceLineItem.SalesID = CType(row.Item("salesid"), Integer)
            rowNewInvoiceLineItem.TaxAppliedToLineItemID = CType(row.Item("taxappliedtolineitemid"), Integer)
            mobj_DestTable_InvoiceLineItem.Rows.Add(rowNewInvoiceLineItem)
        Next

    End Sub

    ''' <summary>
    ''' Copies the applied payment rows selected by the payment table's own profileid column. Each
    ''' row keeps its header, invoice and line item references.
    ''' </summary>
    Public Sub AddInvoicePayments(ByVal intProfileID As Integer)
        'Add our invoicepayments record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from invoicepayments where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_InvoicePayments)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_InvoicePayments.Rows
            'And add this to our destination
            Dim rowNewInvoicePayments As dsInvoicePayments.InvoicePaymentsRow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
            rowNewInvoicePayments.PaymentID = CType(row.Item("paymentid"), Integer)
            rowNewInvoicePayments.PaymentHeaderID = CType(row.Item("paymentheaderid"), Integer)
            rowNewInvoicePayments.InvoiceNumber = CType(row.Item("invoicenumber"), Integer)
            rowNewInvoicePayments.InvoiceLineItemID = CType(row.Item("invoicelineitemid"), Integer)
            ' The unapplied payment reference is copied as an integer. A DBNull here throws, so
            ' the source row needs a number even when the payment did not come from an unapplied
            ' payment.
            rowNewInvoicePayments.AppliedFromUnappliedPaymentID = CType(row.Item("appliedfromunappliedpaymentid"), Integer)
            rowNewInvoicePayments.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewInvoicePayments.PaymentDate = CType(row.Item("paymentdate"), Date)
            rowNewInvoicePayments.ApplyDate = CType(row.Item("applydate"), Date)
            rowNewInvoicePayments.PaymentTypeID = CType(row.Item("paymenttypeid"), Integer)
            rowNewInvoicePayments.PaymentType = CType(row.Item("paymenttype"), String)
            rowNewInvoicePayments.Amount = CType(row.Item("amount"), Double)
            rowNewInvoicePayments.Refno = CType(row.Item("refno"), String)
            rowNewInvoicePayments.CheckNum = CType(row.Item("checknum"), String)
            rowNewInvoicePayments.Notes = CType(row.Item("notes"), String)
            rowNewInvoicePayments.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewInvoicePayments.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewInvoicePayments.ChangedBy = CType(row.Item("changedby"), String)
            rowNewInvoicePayments.Posted = CType(row.Item("posted"), Boolean)
            rowNewInvoicePayments.DatePosted = CType(row.Item("dateposted"), Date)
            rowNewInvoicePayments.Batch_Creation = CType(row.Item("batch_creation"), String)
            rowNewInvoicePayments.Batch_Posting = CType(row.Item("batch_posting"), String)
            rowNewInvoicePayments.PaymentSource = CType(row.Item("paymentsource"), String)
            rowNewInvoicePayments.PostedBy = CType(row.Item("postedby"), String)
            mobj_DestTable_InvoicePayments.Rows.Add(rowNewInvoicePayments)
        Next
    End Sub

    ''' <summary>
    ''' Copies the payment header rows for the profile. Their IDs match the paymentheaderid values
    ''' that AddInvoicePayments carries on each applied payment.
    ''' </summary>
    Public Sub AddPaymentHeader(ByVal intProfileID As Integer)
        'Add our paymentheader record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from paymentheader where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_PaymentHeader)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_PaymentHeader.Rows
            'And add this to our destination
            Dim rowNewPaymentHeader As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow
            rowNewPaymentHeader.PaymentHeaderID = CType(row.Item("paymentheaderid"), Integer)
            rowNewPaymentHeader.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewPaymentHeader.PaymentDate = CType(row.Item("paymentdate"), Date)
            rowNewPaymentHeader.ApplyDate = CType(row.Item("applydate"), Date)
            rowNewPaymentHeader.PaymentTypeID = CType(row.Item("paymenttypeid"), Integer)
            rowNewPaymentHeader.Amount = CType(row.Item("amount"), Double)
            rowNewPaymentHeader.Refno = CType(row.Item("refno"), String)
            rowNewPaymentHeader.CheckNum = CType(row.Item("checknum"), String)
            rowNewPaymentHeader.Notes = CType(row.Item("notes"), String)
            rowNewPaymentHeader.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewPaymentHeader.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewPaymentHeader.ChangedBy = CType(row.Item("changedby"), String)
            rowNewPaymentHeader.Posted = CType(row.Item("posted"), Boolean)
            rowNewPaymentHeader.DatePosted = CType(row.Item("dateposted"), Date)
            rowNewPaymentHeader.Batch_Creation = CType(row.Item("batch_creation"), String)
            rowNewPaymentHeader.Batch_Posting = CType(row.Item("batch_posting"), String)
            rowNewPaymentHeader.PaymentSource = CType(row.Item("paymentsource"), String)
            rowNewPaymentHeader.PostedBy = CType(row.Item("postedby"), String)
            mobj_DestTable_PaymentHeader.Rows.Add(rowNewPaymentHeader)
        Next

    End Sub

    ''' <summary>
    ''' Copies the adjustments for the profile. Each row keeps its invoice, line item, payment and
    ''' unapplied payment references, so every one of them must be non-null.
    ''' </summary>
    Public Sub AddAdjustments(ByVal intProfileID As Integer)
        'Add our adjustments record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from adjustments where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Adjustments)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Adjustments.Rows
            'And add this to our destination
            Dim rowNewAdjustments As dsAdjustments.AdjustmentsRow = mobj_DestTable_Adjustments.NewAdjustmentsRow
            rowNewAdjustments.AdjustmentID = CType(row.Item("adjustmentid"), Integer)
            rowNewAdjustments.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewAdjustments.InvoiceNum = CType(row.Item("invoicenum"), Integer)
            rowNewAdjustments.InvoiceLineItemID = CType(row.Item("invoicelineitemid"), Integer)
            rowNewAdjustments.PaymentID = CType(row.Item("paymentid"), Integer)
            rowNewAdjustments.UnappliedPaymentID = CType(row.Item("unappliedpaymentid"), Integer)
            rowNewAdjustments.AdjustmentDate = CType(row.Item("adjustmentdate"), Date)
            rowNewAdjustments.ApplyDate = CType(row.Item("applydate"), Date)
            rowNewAdjustments.AdjustmentTypeID = CType(row.Item("adjustmenttypeid"), Integer)
            rowNewAdjustments.AdjustmentType = CType(row.Item("adjustmenttype"), String)
            rowNewAdjustments.AdjustmentAmount = CType(row.Item("adjustmentamount"), Double)
            rowNewAdjustments.ReferenceNum = CType(row.Item("referencenum"), String)
            rowNewAdjustments.Descr = CType(row.Item("descr"), String)
            rowNewAdjustments.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewAdjustments.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewAdjustments.ChangedBy = CType(row.Item("changedby"), String)
            rowNewAdjustments.Posted = CType(row.Item("posted"), Boolean)
            rowNewAdjustments.DatePosted = CType(row.Item("dateposted"), Date)
            rowNewAdjustments.Batch_Creation = CType(row.Item("batch_creation"), String)
            rowNewAdjustments.Batch_Posting = CType(row.Item("batch_posting"), String)
            mobj_DestTable_Adjustments.Rows.Add(rowNewAdjustments)
        Next
    End Sub

    ''' <summary>
    ''' Copies the task rows for the profile into the typed tasks table. AddTasksUserTime later
    ''' selects time entries through these same task IDs in the source database.
    ''' </summary>
    Public Sub AddTasks(ByVal intProfileID As Integer)
        'Add our tasks record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tasks where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Tasks)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_Tasks.Rows
            'And add this to our destination
            Dim rowNewTasks As dsTasks.TasksRow = mobj_DestTable_Tasks.NewTasksRow
            rowNewTasks.TaskId = CType(row.Item("taskid"), Integer)
            rowNewTasks.Descr = CType(row.Item("descr"), String)
            rowNewTasks.UserNum = CType(row.Item("usernum"), Integer)
            rowNewTasks.Priority = CType(row.Item("priority"), String)
            rowNewTasks.MustConfirm = CType(row.Item("mustconfirm"), Boolean)
            rowNewTasks.Confirmed = CType(row.Item("confirmed"), Boolean)
            rowNewTasks.ConfirmedDate = CType(row.Item("confirmeddate"), Date)
            rowNewTasks.ConfirmedBy = CType(row.Item("confirmedby"), Integer)
            rowNewTasks.TaskType = CType(row.Item("tasktype"), String)
            rowNewTasks.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewTasks.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewTasks.ChangedBy = CType(row.Item("changedby"), String)
            rowNewTasks.DateDue = CType(row.Item("datedue"), Date)
            rowNewTasks.ReminderFlag = CType(row.Item("reminderflag"), Boolean)
            rowNewTasks.Reminder = CType(row.Item("reminder"), Date)
            rowNewTasks.Started = CType(row.Item("started"), Boolean)
            rowNewTasks.DateStarted = CType(row.Item("datestarted"), Date)
            rowNewTasks.StartedBy = CType(row.Item("startedby"), Integer)
            rowNewTasks.Closed = CType(row.Item("closed"), Boolean)
            rowNewTasks.DateClosed = CType(row.Item("dateclosed"), Date)
            rowNewTasks.ClosedBy = CType(row.Item("closedby"), Integer)
            rowNewTasks.GlobalTask = CType(row.Item("globaltask"), Integer)
            rowNewTasks.ContactID = CType(row.Item("contactid"), Integer)
            rowNewTasks.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewTasks.Notes = CType(row.Item("notes"), String)
            rowNewTasks.ProjectID = CType(row.Item("projectid"), Integer)
            rowNewTasks.Hours = CType(row.Item("hours"), Double)
            rowNewTasks.IsPublic = CType(row.Item("ispublic"), Boolean)
            rowNewTasks.AssignedBy = CType(row.Item("assignedby"), Integer)
            rowNewTasks.DateAssigned = CType(row.Item("dateassigned"), Date)
            rowNewTasks.HoursProjected = CType(row.Item("hoursprojected"), Double)
            rowNewTasks.NotifyWhenComplete = CType(row.Item("notifywhencomplete"), String)
            rowNewTasks.Budget = CType(row.Item("budget"), Double)
            rowNewTasks.Actual = CType(row.Item("actual"), Double)
            rowNewTasks.CreateContactOnClose = CType(row.Item("createcontactonclose"), Boolean)
            rowNewTasks.PublicNotes = CType(row.Item("publicnotes"), String)
            ' The parent task ID and the days due after the parent closes are copied as plain
            ' integers. The parent task may belong to another profile.
            rowNewTasks.ParentTaskID = CType(row.Item("parenttaskid"), Integer)
            rowNewTasks.URL = CType(row.Item("url"), String)
            rowNewTasks.OriginalDateDue = CType(row.Item("originaldatedue"), Date)
            rowNewTasks.EstimatedStartDate = CType(row.Item("estimatedstartdate"), Date)
            rowNewTasks.DaysDueFromParentTaskClosed = CType(row.Item("daysduefromparenttaskclosed"), Integer)
            rowNewTasks.Milestone = CType(row.Item("milestone"), Boolean)
            rowNewTasks.FirstResponse = CType(row.Item("firstresponse"), Date)
            rowNewTasks.InitialRequest = CType(row.Item("initialrequest"), Date)
            mobj_DestTable_Tasks.Rows.Add(rowNewTasks)
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other Add methods, this one writes each time entry straight into the destination
    ''' database. It keeps the source id values and stages nothing in memory.
    ''' </summary>
    Public Sub AddTasksUserTime(ByVal intProfileID As Integer)
        Dim intTaskID As System.Data.DataRow
        Dim i As Integer
        Dim cn As System.Data.SqlClient.SqlConnection

        'We have to do each insert separately (at this time) due 
        'to the size of the field and the ability to break up and 
        'put together the description correctly.

        'Add our tasksusertime record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tasksusertime where taskid in(select taskid from tasks where profileid = " & intProfileID & ")"
        ' The time entries are selected through the profile's tasks in the source database. Like
        ' the other source tables, this one keeps rows from earlier calls, and the loop below
        ' inserts every row it holds.
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_TasksUserTime)
        i = mobj_SourceTable_TasksUserTime.Rows.Count()

        '-- Setup our connection to insert the record into the destination
        '   database

        Dim cmd As System.Data.SqlClient.SqlCommand

        ' Each time entry gets its own connection and command: opened here, used for one insert,
        ' and closed again at the end of the pass.
        For Each intTaskID In mobj_SourceTable_TasksUserTime.Rows
            ' The connection is built from the current destination string field, not from the
            ' connection created by InitializeConversion.
            cn = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            cn.Open()
            cmd = New System.Data.SqlClient.SqlCommand()
            cmd.Connection = cn
            ' identity_insert on lets the insert supply the source id value, so the destination
            ' keeps the same ids. SQL Server allows only one table per session to have this
            ' setting on, which is why the same batch switches it off again.
            cmd.CommandText = "set identity_insert tasksusertime on " & _
                "insert into tasksusertime(id, taskid, usernum, date, hours, descr, datecreated, datechanged, changedby) " & _
                "values(@id, @taskid, @usernum, @date, @hours, @descr, @datecreated, @datechanged, @changedby) " & _
                " set identity_insert tasksusertime off"
            ' AddWithValue infers each parameter's SQL type from the boxed value, and a DBNull
            ' value is sent as SQL NULL.
            cmd.Parameters.AddWithValue("@id", intTaskID.Item("id"))
            cmd.Parameters.AddWithValue("@taskid", intTaskID.Item("taskid"))
            cmd.Parameters.AddWithValue("@usernum", intTaskID.Item("usernum"))
            cmd.Parameters.AddWithValue("@date", intTaskID.Item("date"))
            cmd.Parameters.AddWithValue("@hours", intTaskID.Item("hours"))
            ' Only descr is converted with ToString, so it is always sent as text. A DBNull
            ' description arrives as empty text rather than NULL.
            cmd.Parameters.AddWithValue("@descr", intTaskID.Item("descr").ToString())
            cmd.Parameters.AddWithValue("@datecreated", intTaskID.Item("datecreated"))
            cmd.Parameters.AddWithValue("@datechanged", intTaskID.Item("datechanged"))
            cmd.Parameters.AddWithValue("@changedby", intTaskID.Item("changedby"))

            ' Each insert gets 30 seconds, far shorter than the 360 seconds given to the adapters'
            ' selects.
            cmd.CommandTimeout = 30
            cmd.ExecuteNonQuery()
            ' Closing returns the connection to the pool, so the next row's New and Open usually
            ' reuse the same physical connection.
            cn.Close()
        Next

    End Sub

    ''' <summary>
    ''' Copies the referral summary rows for the profile. Their content, listing, coupon, event,
    ''' banner and entity references are all cast to Integer and must be present.
    ''' </summary>
    Public Sub AddReferralSummary(ByVal intProfileID As Integer)
        'Add our referralsummary record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from referralsummary where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ReferralSummary)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ReferralSummary.Rows
            'And add this to our destination
            Dim rowNewReferralSummary As dsReferralSummary.ReferralSummaryRow = mobj_DestTable_ReferralSummary.NewReferralSummaryRow
            rowNewReferralSummary.ReferralID = CType(row.Item("referralid"), Integer)
            rowNewReferralSummary.ReferralType = CType(row.Item("referraltype"), String)
            rowNewReferralSummary.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewReferralSummary.ReferralDate = CType(row.Item("referraldate"), Date)
            rowNewReferralSummary.FirstReferralDateTime = CType(row.Item("firstreferraldatetime"), Date)
            rowNewReferralSummary.LastReferralDateTime = CType(row.Item("lastreferraldatetime"), Date)
            rowNewReferralSummary.ReferralCount = CType(row.Item("referralcount"), Integer)
            rowNewReferralSummary.ContentID = CType(row.Item("contentid"), Integer)
            rowNewReferralSummary.ListingID = CType(row.Item("listingid"), Integer)
            rowNewReferralSummary.CouponID = CType(row.Item("couponid"), Integer)
            rowNewReferralSummary.BCRequestID = CType(row.Item("bcrequestid"), Integer)
            rowNewReferralSummary.InquiryID = CType(row.Item("inquiryid"), Integer)
            rowNewReferralSummary.EventID = CType(row.Item("eventid"), Integer)
            rowNewReferralSummary.OKToShare = CType(row.Item("oktoshare"), Boolean)
            rowNewReferralSummary.MembersOnly = CType(row.Item("membersonly"), Boolean)
            rowNewReferralSummary.ReferralNotes = CType(row.Item("referralnotes"), String)
            rowNewReferralSummary.UserName = CType(row.Item("username"), String)
            rowNewReferralSummary.PageName = CType(row.Item("pagename"), String)
            rowNewReferralSummary.ControlName = CType(row.Item("controlname"), String)
            rowNewReferralSummary.WebInputResponseID = CType(row.Item("webinputresponseid"), Integer)
            rowNewReferralSummary.EntityID = CType(row.Item("entityid"), Integer)
            rowNewReferralSummary.BannerID = CType(row.Item("bannerid"), Integer)
            mobj_DestTable_ReferralSummary.Rows.Add(rowNewReferralSummary)
        Next
    End Sub

    ''' <summary>
    ''' Copies each custom field value for the profile as text, keeping the row ID and the custom
    ''' field ID it answers.
    ''' </summary>
    Public Sub AddProfileCustomFields(ByVal intProfileID As Integer)
        'Add our profilecustomfields record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from profilecustomfields where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ProfileCustomFields)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_ProfileCustomFields.Rows
            'And add this to our destination
            Dim rowNewProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            rowNewProfileCustomFields.ID = CType(row.Item("id"), Integer)
            rowNewProfileCustomFields.CustomFieldID = CType(row.Item("customfieldid"), Integer)
            rowNewProfileCustomFields.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewProfileCustomFields.FieldValue = CType(row.Item("fieldvalue"), String)
            mobj_DestTable_ProfileCustomFields.Rows.Add(rowNewProfileCustomFields)
        Next
    End Sub

    ''' <summary>
    ''' Copies each event sign-up for the profile, with its contact details, payment fields and
    ''' flags. Every column is cast directly, so a null in any of them throws.
    ''' </summary>
    Public Sub AddEventSignUps(ByVal intProfileID As Integer)
        'Add our eventsignups record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from eventsignups where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventSignUps)

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_EventSignUps.Rows
            'And add this to our destination
            Dim eventSignUps As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow
            eventSignUps.EventSignUpID = CType(row.Item("eventsignupid"), Integer)
            eventSignUps.EventID = CType(row.Item("eventid"), Integer)
            eventSignUps.ProfileID = CType(row.Item("profileid"), Integer)
            eventSignUps.FName = CType(row.Item("fname"), String)
            eventSignUps.LName = CType(row.Item("lname"), String)
            eventSignUps.Phone = CType(row.Item("phone"), String)
            eventSignUps.Ext = CType(row.Item("ext"), String)
            eventSignUps.Email = CType(row.Item("email"), String)
            eventSignUps.Address1 = CType(row.Item("address1"), String)
            eventSignUps.Address2 = CType(row.Item("address2"), String)
            eventSignUps.City = CType(row.Item("city"), String)
            eventSignUps.State = CType(row.Item("state"), String)
            eventSignUps.Zip = CType(row.Item("zip"), String)
            eventSignUps.ZipExt = CType(row.Item("zipext"), String)
            eventSignUps.Comments = CType(row.Item("comments"), String)
            eventSignUps.DateChanged = CType(row.Item("datechanged"), Date)
            eventSignUps.DateCreated = CType(row.Item("datecreated"), Date)
            eventSignUps.ReminderType = CType(row.Item("remindertype"), String)
            eventSignUps.Prefix = CType(row.Item("prefix"), String)
            eventSignUps.Suffix = CType(row.Item("suffix"), String)
            ' The attendee count and quantity are copied as separate values: attendees as an
            ' Integer and quantity as a Double.
            eventSignUps.Attendees = CType(row.Item("attendees"), Integer)
            eventSignUps.OrgProfileID = CType(row.Item("orgprofileid"), Integer)
            eventSignUps.Paid = CType(row.Item("paid"), Boolean)
            eventSignUps.Attended = CType(row.Item("attended"), Boolean)
            eventSignUps.Comp = CType(row.Item("comp"), Boolean)
            eventSignUps.DoNotInvoice = CType(row.Item("donotinvoice"), Boolean)
            eventSignUps.EventPriceID = CType(row.Item("eventpriceid"), Integer)
            eventSignUps.Amount = CType(row.Item("amount"), Double)
            eventSignUps.Quantity = CType(row.Item("quantity"), Double)
            eventSignUps.OrgInd = CType(row.Item("orgind"), Boolean)
            eventSignUps.OrgName = CType(row.Item("orgname"), String)
            eventSignUps.Title = CType(row.Item("title"), String)
            eventSignUps.PaymentOption = CType(row.Item("paymentoption"), Integer)
            eventSignUps.PaymentTypeID = CType(row.Item("paymenttypeid"), Integer)
            eventSignUps.CheckNum = CType(row.Item("checknum"), String)
            eventSignUps.RefNo = CType(row.Item("refno"), String)
            eventSignUps.SignUpDate = CType(row.Item("signupdate"), Date)
            eventSignUps.SurveyResponseID = CType(row.Item("surveyresponseid"), Integer)
            eventSignUps.CommunicateWithProfileID = CType(row.Item("communicatewithprofileid"), String)
            mobj_DestTable_EventSignUps.Rows.Add(eventSignUps)
        Next
    End Sub

    ''' <summary>
    ''' Copies the attendee rows for the profile. The organization name goes through IFNull and the
    ''' email is shortened to fit; all other columns are cast directly.
    ''' </summary>
    Public Sub AddEventAttendees(ByVal intProfileID As Integer)
        'Add our eventattendees record
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from eventattendees where profileid = " & intProfileID
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventAttendees)
        Dim i As Integer
        i = mobj_SourceTable_EventAttendees.Rows.Count

        'Now, we can read it through
        For Each row As System.Data.DataRow In mobj_SourceTable_EventAttendees.Rows
            'And add this to our destination
            Dim rowNewEventAttendees As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
            rowNewEventAttendees.AttendeeID = CType(row.Item("attendeeid"), Integer)
            rowNewEventAttendees.EventSignUpID = CType(row.Item("eventsignupid"), Integer)
            rowNewEventAttendees.ProfileID = CType(row.Item("profileid"), Integer)
            rowNewEventAttendees.EventID = CType(row.Item("eventid"), Integer)
            ' Only orgname hands the raw value and an empty-string fallback to the gateway's
            ' IFNull before the cast. The other text columns are cast directly.
            rowNewEventAttendees.OrgName = CType(mobj_ConversionGateway.IFNull(row.Item("orgname"), ""), String)
            rowNewEventAttendees.Prefix = CType(row.Item("prefix"), String)
            rowNewEventAttendees.FName = CType(row.Item("fname"), String)
            rowNewEventAttendees.MI = CType(row.Item("mi"), String)
            rowNewEventAttendees.LName = CType(row.Item("lname"), String)
            rowNewEventAttendees.Suffix = CType(row.Item("suffix"), String)
            rowNewEventAttendees.Title = CType(row.Item("title"), String)
            ' Left cuts the email to the typed column's MaxLength. A 60-character address with a
            ' MaxLength of 50 keeps its first 50 characters, while a shorter address passes
            ' unchanged. Left rejects a negative length, so this depends on the column having a
            ' set MaxLength rather than -1.
            rowNewEventAttendees.Email = Left(CType(row.Item("email"), String), mobj_DestTable_EventAttendees.EmailColumn.MaxLength())
            rowNewEventAttendees.Phone = CType(row.Item("phone"), String)
            rowNewEventAttendees.Address1 = CType(row.Item("address1"), String)
            rowNewEventAttendees.Address2 = CType(row.Item("address2"), String)
            rowNewEventAttendees.City = CType(row.Item("city"), String)
            rowNewEventAttendees.State = CType(row.Item("state"), String)
            rowNewEventAttendees.Zip = CType(row.Item("zip"), String)
            rowNewEventAttendees.Attended = CType(row.Item("attended"), Boolean)
            rowNewEventAttendees.Custom1 = CType(row.Item("custom1"), String)
            rowNewEventAttendees.Custom2 = CType(row.Item("custom2"), String)
            rowNewEventAttendees.Custom3 = CType(row.Item("custom3"), String)
            rowNewEventAttendees.Custom4 = CType(row.Item("custom4"), String)
            rowNewEventAttendees.Custom5 = CType(row.Item("custom5"), String)
            rowNewEventAttendees.Notes = CType(row.Item("notes"), String)
            rowNewEventAttendees.DateCreated = CType(row.Item("datecreated"), Date)
            rowNewEventAttendees.DateChanged = CType(row.Item("datechanged"), Date)
            rowNewEventAttendees.ChangedBy = CType(row.Item("changedby"), String)
            rowNewEventAttendees.SurveyResponseID = CType(row.Item("surveyresponseid"), Integer)
            mobj_DestTable_EventAttendees.Rows.Add(rowNewEventAttendees)
        Next
    End Sub

End Class
