Imports System.Data.OleDb
Imports WelviNo


''' <summary>
''' Moves source records into the destination tables. Set both connection strings, call
''' InitializeConversion, then SetStatusMessage before running. Reads go through one shared OleDb
''' adapter and writes go through the Belbenix_Conversion gateway. Some mapped rows collect in
''' instance tables instead of being written at once.
''' </summary>
Public Class _ApprovedPlus
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor first, so InitializeComponent has built the
        ' components container before this component registers itself with the supplied container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the designer's container; the finalizer path skips
        ' managed objects and goes straight to the base class.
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

#Region " Public Properties "
    ''' <summary>
    ''' Read by InitializeConversion when it builds the OleDb connection, so a change made
    ''' afterwards has no effect until InitializeConversion runs again.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Handed to the Belbenix_Conversion constructor by InitializeConversion, so it too must be set
    ''' before that call.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property
#End Region

#Region " Public Functions "
    ''' <summary>
    ''' Created by InitializeConversion. Every Populate call and the IsValidDate and IFNull helpers
    ''' go through it, so any mapping method called before initialization fails on a null reference.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' The single adapter behind every source query. Each method overwrites its CommandText, and
    ''' the parameterised queries clear the Parameters collection before and after Fill so that no
    ''' value is carried into the next query.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Supplies both the ProfileId of an individual and the RelProfileID of its employer link in
    ''' MapProfileDataRow; it starts at 1 and this class reads it without changing it.
    ''' </summary>
    Private mint_ProfileNumber As Integer = 1

    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' Affiliation links and affiliation codes built by MapAffPro; they grow for the life of the
    ''' instance and are not written by the method that fills them.
    ''' </summary>
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Secondary addresses queued by MapAddress; rows accumulate here rather than being sent to the
    ''' gateway.
    ''' </summary>
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable


    Private marl_ORG As New ArrayList
    ''' <summary>
    ''' Filled by AddCommittee through the shared adapter and kept on the instance, together with
    ''' the destination committee table it feeds.
    ''' </summary>
    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_SourceTable_CommitteeMember As New DataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Revenue items built by AddRevenueItem. GetRevenueItemNum searches this table, so invoice
    ''' line items get item numbers other than 0 only after AddRevenueItem has run on the same
    ''' instance.
    ''' </summary>
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    ''' <summary>
    ''' Join and Drop activity rows added by AddMemberActivity; they stay in this table and are not
    ''' written by the method that adds them.
    ''' </summary>
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_EventTypes As New dsEventTypes.EventTypesDataTable
    ''' <summary>
    ''' Shared by both event imports. AddEventsFromPROJ and AddEventsFromtblActivities each add rows
    ''' and then pass the whole table to the gateway, so if both run on one instance the second
    ''' write includes the first import's rows again.
    ''' </summary>
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    ''' <summary>
    ''' Keys of affiliation codes already present in mobj_DestTable_Affiliation, so each code gets
    ''' one affiliation row per instance.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Status sink set by SetStatusMessage; AddEventHistoryFromtblParticipantActivitySumm writes to
    ''' it for every participant row and fails on a null reference if it was never set.
    ''' </summary>
    Private mobj_Message As StatusMessage
    Private mhst_Organization As New Hashtable
    ''' <summary>
    ''' Maps source affiliation IDs to destination profile IDs for MapParentSubsidiaryRelation, so
    ''' it must hold an entry for every AffiliateOrg value before that method runs.
    ''' </summary>
    Private mhst_AffiliateOrg As New Hashtable
    ''' <summary>
    ''' First-batch flags, one per table written in batches. Each starts True, is passed to the
    ''' gateway as the second argument on the first batch, and is set False only after that call
    ''' returns, so a first call that throws leaves the flag True for the next attempt.
    ''' </summary>
    Private mbol_FirstProfileRelationInsert As Boolean = True
    Private mbol_FirstMemberInsert As Boolean = True
    Private mbol_FirstBillingInsert As Boolean = True
    ''' <summary>
    ''' Running IDs for invoice line items and payments. They live on the instance so the IDs keep
    ''' rising from one customer to the next and stay unique within one instance's run.
    ''' </summary>
    Private mint_LineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstEventSignUpsInsert As Boolean = True
    Private mbol_FirstEventAttendeesInsert As Boolean = True
    ''' <summary>
    ''' Used as both EventSignUpID and AttendeeID, then advanced once per participant row.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1
    Private mbol_FirstProfileNotesInsert As Boolean = True
    ''' <summary>
    ''' Builds the connection without opening it; the adapter's Fill opens a closed connection and
    ''' closes it again afterwards, so each query runs on a briefly opened connection.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Lets each source query run for up to 360 seconds before OleDb abandons it.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before any event history import, which writes a progress line to this object
    ''' for each participant row.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Runs the project-to-event import. Any failure is rethrown as a new Exception whose message
    ''' is the innermost exception's full text, so the caller loses the original exception type but
    ''' keeps its stack trace as text.
    ''' </summary>
    Public Sub RunConversion()
        Try
            AddEventsFromPROJ()

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fills DestRow either for an organization from SourceRow or for an individual from
    ''' IndivSourceRow, which must then be passed. As side effects it writes members, billing,
    ''' notes, employer relations and open invoices through the gateway and queues activities and
    ''' addresses in instance tables. SourceRow is read in both branches, because an individual's
    ''' employer link comes from its customer ID. The filled row is returned and is not added to any
    ''' table here.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As System.Data.DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As System.Data.DataRow = Nothing) As dsProfile.ProfileRow
        Try
            ' Per-call tables for relation and note rows; whatever they hold at the end of the
            ' method is sent to the gateway as one batch each.
            Dim dtProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
            Dim drProfileRelations1 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim drProfileRelations2 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim drProfileRelations3 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim drProfileRelations4 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim dtProfileNotes As New dsProfileNotes.ProfileNotesDataTable
            Dim drProfileNotes As dsProfileNotes.ProfileNotesRow = dtProfileNotes.NewProfileNotesRow

            ' OrgInd decides which branch maps the row; the value passed in is stored unchanged.
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd = True Then
                DestRow.OrgName = SourceRow("AR CUST Name").ToString.Trim
                ' Organization profiles keep the source customer ID as their ProfileId, so a
                ' non-numeric ID throws here. Member, billing, address and invoice rows for the
                ' organization are all keyed by this value.
                DestRow.ProfileId = CInt(SourceRow("AR CUST Customer ID").ToString.Trim)
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = DestRow.OrgName
                DestRow.CustStatus = SourceRow("strMemberType").ToString.Trim
                ' With a valid join date, a Join activity is added for every organization, member
                ' or not, while a Member row is written only when ysnMember is set. Without a
                ' valid date, only members get a Member row and a Join activity, and both are
                ' dated now.
                If mobj_ConversionGateway.IsValidDate(SourceRow("dtmJoinedDate")) Then
                    If SourceRow("ysnMember") Then
                        DestRow.Member = True
                        ' The trimmed date text is converted implicitly to the DateTime parameter
                        ' of AddMember.
                        AddMember(DestRow.ProfileId, SourceRow("dtmJoinedDate").ToString.Trim)
                    End If
                    AddMemberActivity(DestRow.ProfileId, 1, "Join", SourceRow("dtmJoinedDate").ToString, "Initial Member Signup")
                Else
                    If SourceRow("ysnMember") Then
                        AddMember(DestRow.ProfileId, Date.Now)
                        AddMemberActivity(DestRow.ProfileId, 1, "Join", Date.Now, "Initial Member Signup")
                    End If
                End If
                If mobj_ConversionGateway.IsValidDate(SourceRow("dtmTerminatedDate")) Then
                    ' A terminated date equal to 12/30/1899, the zero point of OLE Automation
                    ' dates, counts as no termination. Any other valid date adds a Drop activity
                    ' of type 3, with a default reason when strTermReason is null.
                    If CDate(SourceRow("dtmTerminatedDate")) <> CDate("12/30/1899") Then
                        AddMemberActivity(DestRow.ProfileId, 3, "Drop", CDate(SourceRow("dtmTerminatedDate")), mobj_ConversionGateway.IFNull(SourceRow("strTermReason"), "No reason given."))
                    End If
                End If
                ' The trimmed dues text is compared numerically with zero, so "125.00" passes and
                ' a zero amount skips billing. Members get active billing and non-members get
                ' inactive billing.
                If mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim > 0 Then
                    If DestRow.Member = True Then
                        AddBilling(DestRow.ProfileId, SourceRow, False)
                    Else
                        AddBilling(DestRow.ProfileId, SourceRow, True)
                    End If
                End If

                ' Val reads the leading number, so "12 staff" gives 12 and an empty field gives 0.
                DestRow.EmployeesFT = CDec(Val(SourceRow("intEmployees").ToString.Trim))
                DestRow.EmployeesPT = CDec(Val(SourceRow("intPartEmployees").ToString.Trim))

                ' Cut to 150 characters, the same width used for Address1 in both branches and in
                ' MapAddress.
                DestRow.Address1 = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(SourceRow("strPhysAddress"), "").ToString.Trim, 150)
                DestRow.Address2 = ""
                DestRow.City = mobj_ConversionGateway.IFNull(SourceRow("strPhysToCity"), "").ToString.Trim
                DestRow.State = mobj_ConversionGateway.IFNull(SourceRow("strPhysToState"), "").ToString.Trim
                DestRow.Country = mobj_ConversionGateway.IFNull(SourceRow("strPhysToCountry"), "").ToString.Trim
                DestRow.County = ""
                DestRow.Zip = mobj_ConversionGateway.IFNull(SourceRow("strPhysToZip"), "").ToString.Trim
                DestRow.ZipExt = mobj_ConversionGateway.IFNull(SourceRow("strPhysToZipPlus"), "").ToString.Trim
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("AR CUST Fax"), "").ToString.Trim)
                DestRow.DBA = mobj_ConversionGateway.IFNull(SourceRow("strOtherName"), "").ToString.Trim
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("AR CUST Phone"), "").ToString.Trim)
                DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("AR CUST Phone Ext"), "").ToString.Trim
                DestRow.PhoneDefault = "Work"

                ' Keeps only the text before the first "#" when one appears after the first
                ' character, so "abc#def#" becomes "abc"; a value that starts with "#" or has none
                ' is kept whole.
                If mobj_ConversionGateway.IFNull(SourceRow("strEmailToPublish"), "").ToString.IndexOf("#") > 0 Then
                    DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("strEmailToPublish"), "").ToString.Trim.Substring(0, SourceRow("strEmailToPublish").ToString.IndexOf("#"))
                Else
                    DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("strEmailToPublish"), "").ToString.Trim
                End If

                ' Applies the same "#" split as the email, then limits the result to 150
                ' characters.
                If mobj_ConversionGateway.IFNull(SourceRow("strURLAddress"), "").ToString.IndexOf("#") > 0 Then
                    DestRow.Website = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(SourceRow("strURLAddress"), "").ToString.Trim.Substring(0, SourceRow("strURLAddress").ToString.IndexOf("#")), 150)
                Else
                    DestRow.Website = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(SourceRow("strURLAddress"), "").ToString.Trim, 150)
                End If


                ' A separate Mailing address is queued only when the mailing street is present and
                ' differs from the physical street already on the profile row. Billing follows the
                ' same rule using the customer's first billing address line.
                If mobj_ConversionGateway.IFNull(SourceRow("strMailAddress"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("strMailAddress"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("strPhysAddress"), "").ToString.Trim Then
                    MapAddress(DestRow.ProfileId, "Mailing", SourceRow)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("AR CUST Address 1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("AR CUST Address 1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("strPhysAddress"), "").ToString.Trim Then
                    MapAddress(DestRow.ProfileId, "Billing", SourceRow)
                End If
                ' Non-blank customer notes become one note row, written in the notes batch near
                ' the end of this method.
                If mobj_ConversionGateway.IFNull(SourceRow("AR CUST Notes"), "").ToString.Trim <> "" Then
                    drProfileNotes.ProfileID = DestRow.ProfileId
                    drProfileNotes.Notes = SourceRow("AR CUST Notes").ToString.Trim
                    dtProfileNotes.Rows.Add(drProfileNotes)
                End If
                ' Open invoices for this organization are written right away, before the profile
                ' row itself is returned to the caller.
                AddTransactions(SourceRow)
            Else
                ' Individuals take mint_ProfileNumber as their ProfileId, and the same value
                ' becomes RelProfileID in the employer relation below.
                DestRow.ProfileId = mint_ProfileNumber
                DestRow.FirstName = mobj_ConversionGateway.IFNull(IndivSourceRow("strFirstName"), "").ToString.Trim
                DestRow.LastName = mobj_ConversionGateway.IFNull(IndivSourceRow("strLastName"), "").ToString.Trim
                DestRow.Mi = mobj_ConversionGateway.IFNull(IndivSourceRow("strMiddleInit"), "").ToString.Trim
                DestRow.Prefix = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(IndivSourceRow("strPrefix"), "").ToString.Trim, 20)
                DestRow.Suffix = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(IndivSourceRow("strSuffix"), "").ToString.Trim, 20)
                DestRow.Title = mobj_ConversionGateway.IFNull(IndivSourceRow("strTitle"), "").ToString.Trim
                ' ASF reads "Last, First" and ReportName reads "First Last", so a missing first
                ' name leaves a trailing ", " in ASF and a leading space in ReportName.
                DestRow.ASF = DestRow.LastName + ", " + DestRow.FirstName
                DestRow.ReportName = DestRow.FirstName + " " + DestRow.LastName

                DestRow.Address1 = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(IndivSourceRow("strAddress"), "").ToString.Trim, 150)
                DestRow.Address2 = ""
                DestRow.City = mobj_ConversionGateway.IFNull(IndivSourceRow("strCity"), "").ToString.Trim
                DestRow.State = mobj_ConversionGateway.IFNull(IndivSourceRow("strState"), "").ToString.Trim
                DestRow.Country = mobj_ConversionGateway.IFNull(IndivSourceRow("strCountry"), "").ToString.Trim
                DestRow.County = mobj_ConversionGateway.IFNull(IndivSourceRow("strCounty"), "").ToString.Trim
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(IndivSourceRow("strFaxNumber"), "").ToString.Trim)

                ' Splits a ZIP+4 value by position. "12345-6789" gives Zip "12345" and ZipExt
                ' "6789", taken from index 6 so the separator is skipped. A value of 5 or 6
                ' characters gives an empty ZipExt, and fewer than 5 characters clear both fields.
                If Len(IndivSourceRow("strZip").ToString.Trim) >= 5 Then
                    DestRow.Zip = CType(IndivSourceRow("strZip").ToString.Trim, String).Substring(0, 5)
                    If Len(IndivSourceRow("strZip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = CType(IndivSourceRow("strZip").ToString.Trim, String).Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' FormatPhone receives the raw value, so its result is trimmed here rather than
                ' its input.
                DestRow.CellPhone = FormatPhone(mobj_ConversionGateway.IFNull(IndivSourceRow("strMobilePhone"), "")).ToString.Trim
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(IndivSourceRow("strWorkPhone"), "")).ToString.Trim
                DestRow.Ext = mobj_ConversionGateway.IFNull(IndivSourceRow("strWorkExtension"), "").ToString.Trim
                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(IndivSourceRow("strHomePhone"), "")).ToString.Trim
                DestRow.PhoneDefault = "Work"
                ' Applies the same "#" split as the organization email, but reads the person's
                ' email column.
                If mobj_ConversionGateway.IFNull(IndivSourceRow("strEmailName"), "").ToString.IndexOf("#") > 0 Then
                    DestRow.Email = mobj_ConversionGateway.IFNull(IndivSourceRow("strEmailName"), "").ToString.Trim.Substring(0, IndivSourceRow("strEmailName").ToString.IndexOf("#"))
                Else
                    DestRow.Email = mobj_ConversionGateway.IFNull(IndivSourceRow("strEmailName"), "").ToString.Trim
                End If

            End If
            ' Both timestamps are set at mapping time, whichever branch ran.
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now
            ' Employer links are made only for individuals whose SourceRow customer ID compares
            ' above zero; the ID text is converted to a number for the comparison.
            If blnOrganization = False And SourceRow("AR CUST Customer ID").ToString.Trim > 0 Then
                ' Worked example: employer 500 and individual 1 give a row 500→1 typed Employer
                ' (1) with inverse Employee (2), then a mirror row 1→500 typed Employee (2) with
                ' inverse Employer (1).
                drProfileRelations1.ProfileID = CInt(SourceRow("AR CUST Customer ID").ToString.Trim)
                drProfileRelations1.RelProfileID = mint_ProfileNumber
                drProfileRelations1.RelationTypeID = 1
                drProfileRelations1.RelationType = "Employer"
                drProfileRelations1.InvRelationTypeID = 2
                drProfileRelations1.InvRelationType = "Employee"
                drProfileRelations1.Title = DestRow.Title
                ' The communication and main-contact flags come from the person's source row and
                ' are set only on the employer-side row; the mirror row has MainContact False.
                drProfileRelations1.ReceivesCommunication = IndivSourceRow("ysnGetsMailings")
                drProfileRelations1.DateChanged = Date.Now
                drProfileRelations1.DateCreated = Date.Now
                If IndivSourceRow("ysnIsPrimary") Then
                    drProfileRelations1.MainContact = True
                End If
                dtProfileRelations.Rows.Add(drProfileRelations1)
                ' The mirror row swaps the profile IDs and the relation types, so the relation can
                ' be read from either profile.
                drProfileRelations2.ProfileID = drProfileRelations1.RelProfileID
                drProfileRelations2.RelProfileID = drProfileRelations1.ProfileID
                drProfileRelations2.RelationTypeID = drProfileRelations1.InvRelationTypeID
                drProfileRelations2.RelationType = drProfileRelations1.InvRelationType
                drProfileRelations2.InvRelationTypeID = drProfileRelations1.RelationTypeID
                drProfileRelations2.InvRelationType = drProfileRelations1.RelationType
                drProfileRelations2.MainContact = False
                drProfileRelations2.Title = DestRow.Title
                drProfileRelations2.DateChanged = Date.Now
                drProfileRelations2.DateCreated = Date.Now
                dtProfileRelations.Rows.Add(drProfileRelations2)
            End If
            ' Notes are written first, then relations. For each table, the first batch in the
            ' instance passes True to the gateway and every later batch passes False.
            If dtProfileNotes.Rows.Count > 0 Then
                Dim bolInsertMode As Boolean = False
                If mbol_FirstProfileNotesInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateProfileNotesTable(dtProfileNotes, bolInsertMode, False, Nothing)
                mbol_FirstProfileNotesInsert = False
            End If

            If dtProfileRelations.Rows.Count > 0 Then

                Dim bolInsertMode As Boolean = False
                If mbol_FirstProfileRelationInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateProfileRelations(dtProfileRelations, bolInsertMode, False, Nothing)
                mbol_FirstProfileRelationInsert = False

            End If
            ' The caller receives the filled row and decides where to add it.
            Return DestRow

        Catch e As Exception
            ' Failures wrapped by called methods carry no InnerException, so they count as their
            ' own base exception and their full text, stack trace included, nests inside this new
            ' message.
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Copies every source user's name and password unchanged into a users table, appends one fixed
    ''' conversion user, and writes them all in one gateway call with the first-batch flag True.
    ''' </summary>
    Private Sub MapUsers()
        Try
            Dim dtUsersTable As New DsUsers.UsersDataTable
            Dim dtSourceTable As New DataTable
            Dim drSourceRow As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "Select * From tblUsers"
            mobj_SourceDataAdapter.Fill(dtSourceTable)
            Dim intSourceCnt As Integer = dtSourceTable.Rows.Count

            For Each drSourceRow In dtSourceTable.Rows
                Dim drDestRow As DsUsers.UsersRow = dtUsersTable.NewUsersRow
                drDestRow.UserName = drSourceRow("Name").ToString.Trim
                drDestRow.Pass = drSourceRow("Password").ToString.Trim

                drDestRow.DateCreated = Date.Now
                drDestRow.DateChanged = Date.Now
                drDestRow.Inactive = False
                dtUsersTable.Rows.Add(drDestRow)
            Next
            Dim drAdminRow As DsUsers.UsersRow = dtUsersTable.NewUsersRow
            drAdminRow.UserName = "conversionadmin".ToString.Trim
            drAdminRow.Pass = "CHANGE_ME_PASSWORD".ToString.Trim
            drAdminRow.DateCreated = Date.Now
            drAdminRow.DateChanged = Date.Now
            drAdminRow.Inactive = False
            dtUsersTable.Rows.Add(drAdminRow)
            ' The count is at least one once the fixed user has been added, so the write happens
            ' even when the source table is empty.
            If dtUsersTable.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateUsersTable(dtUsersTable, True, False, Nothing)
            End If

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds one dues billing row for the profile and writes it at once. Billing is anchored on
    ''' day 1 of the join month, or January when the join date is invalid, and starts in the current
    ''' year.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal bolInactive As Boolean)
        Try
            Dim dtBilling As New dsBilling.BillingDataTable
            Dim drBilling As dsBilling.BillingRow = dtBilling.NewBillingRow
            drBilling.ProfileID = intProfileID
            drBilling.Inactive = bolInactive
            drBilling.AnchorDay = 1
            If mobj_ConversionGateway.IsValidDate(SourceRow("dtmJoinedDate")) Then
                drBilling.AnchorMonth = CDate(SourceRow("dtmJoinedDate")).Month
            Else
                drBilling.AnchorMonth = 1
            End If
            drBilling.StartingYear = Date.Now.Year
            drBilling.ItemNum = 1
            drBilling.RevenueItem = "Membership Dues"
            drBilling.Quantity = 1

            ' The frequency text is compared numerically with each case. With dues of 1000, "12"
            ' gives "Every Month" at 83.33, "4" gives 250 and "2" gives 500. A frequency matching
            ' no case leaves BillingCycle and AmountPerCycle unassigned here.
            Select Case SourceRow("intDuesFrequency").ToString.Trim.ToUpper()
                Case 2
                    drBilling.BillingCycle = "Every 6 Months"
                    ' Math.Round to 2 places uses banker's rounding by default, so an exact
                    ' midpoint such as 0.125 rounds to 0.12.
                    drBilling.AmountPerCycle = Math.Round(Val(mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim) / 2, 2)

                Case 4
                    drBilling.BillingCycle = "Every 3 Months"
                    drBilling.AmountPerCycle = Math.Round(Val(mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim) / 4, 2)

                Case 12
                    drBilling.BillingCycle = "Every Month"
                    drBilling.AmountPerCycle = Math.Round(Val(mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim) / 12, 2)

                Case 1
                    drBilling.BillingCycle = "Every 12 Months"
                    drBilling.AmountPerCycle = Val(mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim)
            End Select
            ' YearlyAmount keeps the full dues whatever the cycle, while UnitPrice below copies
            ' the per-cycle amount.
            drBilling.YearlyAmount = Val(mobj_ConversionGateway.IFNull(SourceRow("curDuesAmt"), 0).ToString.Trim)

            drBilling.UnitPrice = drBilling.AmountPerCycle
            drBilling.DateCreated = Date.Now
            drBilling.DateChanged = Date.Now
            drBilling.ChangedBy = "wc conversion"
            dtBilling.Rows.Add(drBilling)

            ' Follows the same first-batch pattern as the other immediate writes, tracked by
            ' mbol_FirstBillingInsert.
            If dtBilling.Rows.Count > 0 Then
                Dim bolInsertMode As Boolean = False
                If mbol_FirstBillingInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateBillingTable(dtBilling, bolInsertMode, False, Nothing)
                mbol_FirstBillingInsert = False
            End If

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Writes one Member row per call, dated with the supplied join date, using
    ''' mbol_FirstMemberInsert for the gateway's first-batch flag.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As DateTime)
        Try
            Dim dtMember As New dsMember.MemberDataTable
            Dim drMember As dsMember.MemberRow = dtMember.NewMemberRow
            drMember.ProfileID = intProfileID
            drMember.MemberSince = dteMemberSinceDate
            drMember.DateCreated = Date.Now
            drMember.DateChanged = Date.Now
            dtMember.Rows.Add(drMember)

            If dtMember.Rows.Count > 0 Then
                Dim bolInsertMode As Boolean = False
                If mbol_FirstMemberInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateMemberTable(dtMember, bolInsertMode, False, Nothing)
                mbol_FirstMemberInsert = False
            End If

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues one secondary address in mobj_DestTable_ProfileAddress and writes nothing. Billing
    ''' uses AddressTypeID 4 and the customer's billing columns, and Mailing uses 2 and the mail
    ''' columns; any other type gets only the shared fields set after the Select.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal strAddressType As String, Optional ByVal Source_Row As DataRow = Nothing)
        ' Start and end dates are both January 1 of the current year, built as text and converted
        ' to DateTime.
        Dim dteStartDate As DateTime = "1/1/" + Date.Now.Year.ToString
        Dim dr_ProfileAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        dr_ProfileAddress.AddressType = strAddressType
        dr_ProfileAddress.ProfileID = intProfileID
        Select Case strAddressType
            Case Is = "Billing"
                dr_ProfileAddress.AddressTypeID = 4
                dr_ProfileAddress.Address1 = Source_Row("AR CUST Address 1").ToString.Trim
                dr_ProfileAddress.Address2 = Source_Row("AR CUST Address 1").ToString.Trim
                dr_ProfileAddress.City = Source_Row("AR CUST City").ToString.Trim
                dr_ProfileAddress.State = Source_Row("AR CUST State").ToString.Trim
                dr_ProfileAddress.Country = ""
                dr_ProfileAddress.County = ""
                ' Uses the same split by position as the individual ZIP: the first five characters
                ' go to Zip and everything from index 6 onward goes to ZipExt.
                If Len(mobj_ConversionGateway.IFNull(Source_Row("AR CUST Postal"), "").ToString.Trim) >= 5 Then
                    dr_ProfileAddress.Zip = CType(Source_Row("AR CUST Postal").ToString.Trim, String).Substring(0, 5)
                    If Len(mobj_ConversionGateway.IFNull(Source_Row("AR CUST Postal"), "").ToString.Trim) > 6 Then
                        dr_ProfileAddress.ZipExt = CType(Source_Row("AR CUST Postal").ToString.Trim, String).Substring(6)
                    Else
                        dr_ProfileAddress.ZipExt = ""
                    End If
                Else
                    dr_ProfileAddress.Zip = ""
                    dr_ProfileAddress.ZipExt = ""
                End If

            Case Is = "Mailing"
                dr_ProfileAddress.AddressTypeID = 2
                dr_ProfileAddress.Address1 = Microsoft.VisualBasic.Left(Source_Row("strMailAddress").ToString.Trim, 150)
                dr_ProfileAddress.Address2 = ""
                dr_ProfileAddress.City = Source_Row("strMailCity").ToString.Trim
                dr_ProfileAddress.State = Source_Row("strMailState").ToString.Trim
                dr_ProfileAddress.County = ""
                dr_ProfileAddress.Zip = mobj_ConversionGateway.IFNull(Source_Row("strMailZip"), "").ToString.Trim
                dr_ProfileAddress.ZipExt = mobj_ConversionGateway.IFNull(Source_Row("strMailZipPlus"), "").ToString.Trim
                dr_ProfileAddress.Country = mobj_ConversionGateway.IFNull(Source_Row("strMailCountry"), "").ToString.Trim
        End Select
        ' Each queued address is marked as not the profile default, and its start and end dates
        ' fall on the same day.
        dr_ProfileAddress.DateChanged = Date.Now
        dr_ProfileAddress.DateCreated = Date.Now
        dr_ProfileAddress.Descr = ""
        dr_ProfileAddress.EndDate = dteStartDate
        dr_ProfileAddress.ProfileDefault = False
        dr_ProfileAddress.StartDate = dteStartDate

        mobj_DestTable_ProfileAddress.Rows.Add(dr_ProfileAddress)

    End Sub
    ''' <summary>
    ''' Makes sure the fixed Member and All affiliation codes and the given code each have one row
    ''' in the affiliation table, then links the profile to the given code. Both tables live on the
    ''' instance and are only appended to.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)
        Dim dr_Aff As dsAffiliation1.AffiliationRow
        Try
            ''Map Affiliations.
            If marl_Aff.Contains("Member") = False Then
                dr_Aff = mobj_DestTable_Affiliation.NewAffiliationRow
                dr_Aff.AffCode = "Member"
                dr_Aff.Descr = "Member Profile"
                dr_Aff.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dr_Aff)
                marl_Aff.Add("Member")
            End If

            If marl_Aff.Contains("All") = False Then
                dr_Aff = mobj_DestTable_Affiliation.NewAffiliationRow
                dr_Aff.AffCode = "All"
                dr_Aff.Descr = "All Profile"
                dr_Aff.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dr_Aff)
                marl_Aff.Add("All")
            End If

            ' The given code is tracked by its upper-case form, so "Retail" and "RETAIL" share one
            ' affiliation row that keeps the spelling seen first; the link row below still uses
            ' the caller's spelling.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                dr_Aff = mobj_DestTable_Affiliation.NewAffiliationRow
                dr_Aff.AffCode = strAffCode
                dr_Aff.Descr = dr_Aff.AffCode
                dr_Aff.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(dr_Aff)
                marl_Aff.Add(strAffCode.ToUpper)
            End If
            ' A link row is added on every call, so mapping the same code twice for one profile
            ' adds two links.
            Dim dr_AffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            dr_AffPro.AffCode = strAffCode
            dr_AffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(dr_AffPro)

        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the interest group descriptions of one source person and links each one to the
    ''' destination profile with code type 0. No parameters are added here; the parameterised
    ''' methods clear the collection after each Fill, so none are left over for this query.
    ''' </summary>
    Private Sub MapAffProForIndividual(ByVal intSourceID As Integer, ByVal intProfileID As Integer)
        Try
            Dim dtAff As New DataTable
            Dim drAff As DataRow

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select strintdesc from tblpersoninterestgroups inner join tblinterestgroups on tblpersoninterestgroups.strintid = tblinterestgroups.strinterestid where intPersonID = " + intSourceID.ToString
            mobj_SourceDataAdapter.Fill(dtAff)
            For Each drAff In dtAff.Rows
                MapAffPro(intProfileID, drAff("strintdesc").ToString.Trim, 0)
            Next
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the individual version but for an organization. The val() call in the query turns
    ''' the customer ID text into a number, so "00042" matches 42, and the organization ID also
    ''' serves as its ProfileID.
    ''' </summary>
    Private Sub MapAffProForOrg(ByVal intOrgID As Integer)
        Try
            Dim dtAff As New DataTable
            Dim drAff As DataRow

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select strintdesc from tblcompanyinterestgroups inner join tblinterestgroups on tblcompanyinterestgroups.strintid = tblinterestgroups.strinterestid where val([AR CUST Customer ID]) = " + intOrgID.ToString
            mobj_SourceDataAdapter.Fill(dtAff)
            For Each drAff In dtAff.Rows
                MapAffPro(intOrgID, drAff("strintdesc").ToString.Trim, 0)
            Next
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each source SIC code above zero into a listing category whose CategoryID is the code
    ''' itself, then writes all of them in one call that takes one more Boolean argument than the
    ''' other Populate methods.
    ''' </summary>
    Private Sub AddListingCategory()
        Dim dtCategories As New DataTable
        Dim dsListingCategory As New dsListingCategory.ListingCategoryDataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "Select * from tblSIC where [intSICCode] > 0"
        mobj_SourceDataAdapter.Fill(dtCategories)
        For Each drCategory As DataRow In dtCategories.Rows
            Dim drListingCategory As dsListingCategory.ListingCategoryRow = dsListingCategory.NewListingCategoryRow
            drListingCategory.CategoryID = drCategory("intSICCode")
            drListingCategory.Category = drCategory("strSICDesc").ToString.Trim
            drListingCategory.DateChanged = Date.Now
            drListingCategory.DateCreated = Date.Now
            drListingCategory.ChangedBy = "wc conversion"
            dsListingCategory.Rows.Add(drListingCategory)
        Next
        mobj_ConversionGateway.PopulateListingCategoryTable(dsListingCategory, True, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Builds one listing for each company SIC code that has a customer and a code above zero,
    ''' carrying the customer's description, and writes them all in one batch. The customer ID text
    ''' is converted to the integer ProfileID, matching the IDs given to organization profiles.
    ''' </summary>
    Public Sub AddListing()
        Try
            Dim dtListing As New DataTable
            Dim dt_Table As New dsListing.ListingDataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT tblCompanySIC.*, [AR Customer].strDescription FROM tblCompanySIC inner join [AR Customer] on tblCompanySIC.[AR CUST Customer ID] = [AR Customer].[AR CUST Customer ID] where tblCompanySIC.[AR CUST Customer ID] <> '' and tblCompanySIC.[intSICCode] > 0"
            mobj_SourceDataAdapter.Fill(dtListing)
            Dim intCNT As Integer = dtListing.Rows.Count

            For Each dr_Source As DataRow In dtListing.Rows
                ' Repeats the query's code filter in code; the trimmed text is compared
                ' numerically with zero.
                If mobj_ConversionGateway.IFNull(dr_Source("intSICCode"), "").ToString.Trim > 0 Then
                    Dim dr_Dest As dsListing.ListingRow = dt_Table.NewListingRow
                    dr_Dest.ProfileID = dr_Source("AR CUST Customer ID").ToString.Trim
                    dr_Dest.CategoryID = dr_Source("intSICCode")
                    dr_Dest.Descr = mobj_ConversionGateway.IFNull(dr_Source("strDescription"), "").ToString.Trim
                    dr_Dest.ListingPrefix = "ZZ"
                    ' ysnDirectory sets both the web and the print listing, and only a sort order
                    ' of 1 marks the primary listing.
                    dr_Dest.WebListing = CBool(dr_Source("ysnDirectory"))
                    dr_Dest.PrintListing = dr_Dest.WebListing
                    If dr_Source("intSortOrder") = 1 Then
                        dr_Dest.PrimaryListing = True
                    Else
                        dr_Dest.PrimaryListing = False
                    End If
                    dr_Dest.Active = True
                    dr_Dest.DateCreated = Date.Now
                    dr_Dest.DateChanged = Date.Now
                    dr_Dest.ChangedBy = "wc conversion"
                    dr_Dest.Keywords = ""
                    dt_Table.Rows.Add(dr_Dest)
                End If
            Next
            mobj_ConversionGateway.PopulateListingTable(dt_Table, True, False, Nothing)
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Strips parentheses, and dashes and spaces whose first occurrence is past the first
    ''' character, then formats by digit count. Ten digits give "555-123-4567", seven give
    ''' "123-4567", and more than ten keep the remainder after a space, so "55512345679" gives
    ''' "555-123-4567 9". Any other length is returned stripped but not formatted.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone As Object) As String
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If
        If strPhone.ToString.Trim.IndexOf("(") > -1 Then
            strPhone = strPhone.ToString.Trim.Replace("(", "")
        End If
        If strPhone.ToString.Trim.IndexOf(")") > -1 Then
            strPhone = strPhone.ToString.Trim.Replace(")", "")
        End If
        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If
        ' Each branch produces text longer than the lengths tested after it, so at most one format
        ' is applied.
        If strPhone.ToString.Trim.Length > 10 Then
            strPhone = Left(strPhone, 3) + "-" + Mid(strPhone, 4, 3) + "-" + Mid(strPhone, 7, 4) + " " + Mid(strPhone, 11)
        End If

        If strPhone.ToString.Trim.Length = 10 Then
            strPhone = Left(strPhone, 3) + "-" + Mid(strPhone, 4, 3) + "-" + Mid(strPhone, 7, 4)
        End If
        If strPhone.ToString.Trim.Length = 7 Then
            strPhone = Left(strPhone, 3) + "-" + Mid(strPhone, 4, 4)
        End If
        Return strPhone
    End Function
    ''' <summary>
    ''' Searches the revenue items built by AddRevenueItem one by one for a trimmed ItemName match
    ''' and returns the first match's ItemNum, or 0 when nothing matches or the table is empty.
    ''' ItemName holds at most 100 characters, so a longer key is not found.
    ''' </summary>
    Private Function GetRevenueItemNum(ByVal strACCTCODE As String) As Integer
        Dim intCnt As Integer
        Dim intItemNum As Integer = 0
        For intCnt = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(intCnt)("ItemName").ToString.Trim = strACCTCODE.Trim Then
                intItemNum = mobj_DestTable_RevenueItem.Rows(intCnt)("ItemNum")
                Exit For
            End If
        Next
        Return intItemNum
    End Function

    ''' <summary>
    ''' Queues one activity row in mobj_DestTable_MemberActivity with the given type ID and label
    ''' (this class passes 1 for Join and 3 for Drop) and writes nothing.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal intActivityTypeID As Integer, ByVal strActivityType As String, ByVal dteActivityDate As Date, ByVal strDescr As String)
        Dim dr_MemberActivity As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        dr_MemberActivity.ProfileID = intProfileID
        dr_MemberActivity.ActivityTypeID = intActivityTypeID
        dr_MemberActivity.ActivityType = strActivityType
        dr_MemberActivity.ActivityDate = dteActivityDate
        dr_MemberActivity.Descr = strDescr
        dr_MemberActivity.DateChanged = Date.Now
        dr_MemberActivity.DateCreated = Date.Now
        dr_MemberActivity.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(dr_MemberActivity)
    End Sub

    ''' <summary>
    ''' Converts one customer's open source sales (balance due above zero, not cancelled, total
    ''' above zero) into invoices, line items, invoice payments and payment headers. It then writes
    ''' the four tables in that order, each as one batch for this customer with its own first-batch
    ''' flag. Line item and payment IDs come from the instance counters, so they stay unique across
    ''' customers.
    ''' </summary>
    Private Sub AddTransactions(ByVal SourceRow_Profile As DataRow)
        Dim dtInvoice As New dsInvoice.InvoiceDataTable
        Dim dr_Invoice As dsInvoice.InvoiceRow
        Dim dtInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim drInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
        Dim dtInvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim drInvoicePayments As dsInvoicePayments.InvoicePaymentsRow
        Dim dtPaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim drPaymentHeader As dsPaymentHeader.PaymentHeaderRow
        Dim dt_Unapplied As New dsUnappliedPayments.UnappliedPaymentsDataTable
        Dim dtTransactions As New DataTable
        ' OleDb binds "?" placeholders by position, so the parameter name is only a label. The
        ' collection is cleared before and after Fill because the adapter is shared.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [AR Sales] where [AR SALE Customer ID] = ? AND  [AR SALE Balance Due] > 0 AND [CancelledYN] = 0 and [AR SALE Total] > 0"
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@CustomerID", SourceRow_Profile("AR CUST Customer ID").ToString)
        mobj_SourceDataAdapter.Fill(dtTransactions)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        Dim intRow As Integer = dtTransactions.Rows.Count

        For Each drTransactions As DataRow In dtTransactions.Rows

            Dim decPaidAmount As Decimal = 0
            Dim decPaidAmountTotal As Decimal = 0

            Dim dtPayments As New DataTable
            ' Loads the payments applied to this invoice, ordered by payment ID. Their applied
            ' amounts are summed into decPaidAmount, and the last row read, which has the highest
            ' payment ID, stays in drPayment for the payment dates set below.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [AR Payment Header] as h, [AR Payment Invoice Cross Reference] AS HD WHERE H.[AR PAY ID] = HD.[AR CROSS Payment ID] and [AR CROSS Payed ID] = ? ORDER BY H.[AR PAY ID]"
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@DocumentNumber", drTransactions("AR SALE Document #"))
            mobj_SourceDataAdapter.Fill(dtPayments)
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            Dim intCnt As Integer = dtPayments.Rows.Count
            Dim drPayment As DataRow
            For Each drPayment In dtPayments.Rows
                decPaidAmount = decPaidAmount + drPayment("AR CROSS Applied Amount")
            Next
            dr_Invoice = dtInvoice.NewInvoiceRow
            dr_Invoice.ProfileID = CInt(SourceRow_Profile("AR CUST Customer ID").ToString.Trim)
            ' The source document number becomes the invoice number and is used again to fetch the
            ' invoice's detail lines.
            dr_Invoice.InvoiceNum = CInt(drTransactions("AR SALE Document #"))
            dr_Invoice.TotalCost = CDec(drTransactions("AR SALE Total"))
            If mobj_ConversionGateway.IsValidDate(drTransactions("AR SALE Date")) Then
                dr_Invoice.InvoiceDate = CDate(drTransactions("AR SALE Date"))
            Else
                ' An invalid sale date falls back to 1/1/1900, and an invalid due date below falls
                ' back to whichever invoice date was chosen.
                dr_Invoice.InvoiceDate = CDate("1/1/1900")
            End If
            dr_Invoice.Attention = drTransactions("AR SALE Bill To").ToString.Trim
            dr_Invoice.BillToName = drTransactions("AR SALE Bill To").ToString.Trim
            dr_Invoice.BillToAddress1 = mobj_ConversionGateway.IFNull(drTransactions("AR SALE Billing Address 1"), "")
            dr_Invoice.BillToAddress2 = mobj_ConversionGateway.IFNull(drTransactions("AR SALE Billing Address 2"), "")
            dr_Invoice.BillToCity = mobj_ConversionGateway.IFNull(drTransactions("AR SALE Billing City"), "")
            dr_Invoice.BillToState = mobj_ConversionGateway.IFNull(drTransactions("AR SALE Billing State"), "")

            ' Uses the same ZIP split by position as the profile addresses.
            If Len(drTransactions("AR SALE Billing Postal").ToString.Trim) >= 5 Then
                dr_Invoice.BillToZip = CType(drTransactions("AR SALE Billing Postal").ToString.Trim, String).Substring(0, 5)
                If Len(drTransactions("AR SALE Billing Postal").ToString.Trim) > 6 Then
                    dr_Invoice.BillToZipExt = CType(drTransactions("AR SALE Billing Postal").ToString.Trim, String).Substring(6)
                Else
                    dr_Invoice.BillToZipExt = ""
                End If
            Else
                dr_Invoice.BillToZip = ""
                dr_Invoice.BillToZipExt = ""
            End If

            dr_Invoice.DiscountAmount = 0
            If mobj_ConversionGateway.IsValidDate(drTransactions("AR SALE Due Date")) Then
                dr_Invoice.DateDue = CDate(drTransactions("AR SALE Due Date"))
            Else
                dr_Invoice.DateDue = dr_Invoice.InvoiceDate
            End If
            dr_Invoice.DateCreated = Date.Now
            dr_Invoice.DateChanged = Date.Now
            dr_Invoice.ChangedBy = "wc conversion"

            Dim dtTransactionDetail As New DataTable
            ' Only detail lines with a positive total become line items.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [AR Sales Detail] where [AR SALED Item Total] > 0 and [AR SALED Document #] = ?"
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@DocumentNumber", drTransactions("AR SALE Document #"))
            mobj_SourceDataAdapter.Fill(dtTransactionDetail)
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            Dim intCntDt As Integer = dtTransactionDetail.Rows.Count

            For Each drTransactionDetail As DataRow In dtTransactionDetail.Rows
                drInvoiceLineItem = dtInvoiceLineItem.NewInvoiceLineItemRow
                ' LineItemID comes from the instance counter, which advances once per line item
                ' whether or not a payment is made.
                drInvoiceLineItem.LineItemID = mint_LineItemID
                drInvoiceLineItem.InvoiceNum = dr_Invoice.InvoiceNum

                Dim strDescr As String = ""
                ' The item ID names the line, falling back to the description when blank.
                ' AddRevenueItem builds its keys the same way, so GetRevenueItemNum can find the
                ' item.
                strDescr = drTransactionDetail("AR SALED Item Id").ToString.Trim
                If strDescr = "" Then
                    strDescr = drTransactionDetail("AR SALED Description").ToString.Trim
                End If
                drInvoiceLineItem.Descr = strDescr

                drInvoiceLineItem.ItemNum = GetRevenueItemNum(strDescr)
                drInvoiceLineItem.Item = strDescr
                drInvoiceLineItem.Amount = CDbl(drTransactionDetail("AR SALED Item Total"))
                drInvoiceLineItem.UnitPrice = drInvoiceLineItem.Amount
                drInvoiceLineItem.Quantity = 1
                drInvoiceLineItem.ApplyDate = dr_Invoice.InvoiceDate
                drInvoiceLineItem.ServicePeriod_StartPeriod = drInvoiceLineItem.ApplyDate
                drInvoiceLineItem.ServicePeriod_EndPeriod = drInvoiceLineItem.ApplyDate
                drInvoiceLineItem.DateCreated = Date.Now
                drInvoiceLineItem.DateChanged = Date.Now
                drInvoiceLineItem.ChangedBy = "wc conversion"
                dtInvoiceLineItem.Rows.Add(drInvoiceLineItem)


                ' Each line item gets its own payment and header row when anything was applied.
                ' The payment is the smaller of the applied total and the line amount, so 60
                ' applied to a 100 line gives 60, and 150 applied gives 100.
                If decPaidAmount > 0 Then
                    drInvoicePayments = dtInvoicePayments.NewInvoicePaymentsRow
                    drPaymentHeader = dtPaymentHeader.NewPaymentHeaderRow
                    drInvoicePayments.PaymentID = mint_PaymentID
                    ' PaymentHeaderID equals PaymentID, which pairs each payment with exactly one
                    ' header row.
                    drInvoicePayments.PaymentHeaderID = drInvoicePayments.PaymentID
                    drInvoicePayments.PaymentTypeID = 2
                    drInvoicePayments.PaymentType = "Check"
                    drInvoicePayments.ProfileID = dr_Invoice.ProfileID
                    If decPaidAmount > drInvoiceLineItem.Amount Then
                        drInvoicePayments.Amount = drInvoiceLineItem.Amount
                    Else
                        drInvoicePayments.Amount = decPaidAmount
                    End If

                    drPaymentHeader.Amount = drInvoicePayments.Amount
                    decPaidAmountTotal = decPaidAmountTotal + drInvoicePayments.Amount
                    drInvoicePayments.InvoiceNumber = dr_Invoice.InvoiceNum
                    drInvoicePayments.InvoiceLineItemID = drInvoiceLineItem.LineItemID
                    ' drPayment still holds the last row of the payment loop. This branch runs
                    ' only when that loop summed a positive amount, so at least one row was read.
                    drInvoicePayments.PaymentDate = CDate(drPayment("AR PAY Transaction Date"))
                    drInvoicePayments.ApplyDate = drInvoicePayments.PaymentDate
                    drInvoicePayments.DateCreated = Date.Now
                    drInvoicePayments.DateChanged = Date.Now
                    drInvoicePayments.ChangedBy = "wc conversion"
                    dtInvoicePayments.Rows.Add(drInvoicePayments)
                    drPaymentHeader.PaymentHeaderID = drInvoicePayments.PaymentHeaderID
                    drPaymentHeader.PaymentTypeID = drInvoicePayments.PaymentTypeID
                    drPaymentHeader.ProfileID = dr_Invoice.ProfileID
                    drPaymentHeader.PaymentDate = drInvoicePayments.PaymentDate
                    drPaymentHeader.ApplyDate = drInvoicePayments.ApplyDate
                    drPaymentHeader.DateCreated = Date.Now
                    drPaymentHeader.DateChanged = Date.Now
                    drPaymentHeader.ChangedBy = "wc conversion"
                    dtPaymentHeader.Rows.Add(drPaymentHeader)
                    ' The payment counter advances only when a payment row was made.
                    mint_PaymentID += 1
                End If
                mint_LineItemID += 1

            Next
            ' AmountPaid is the sum of the payments made per line, not the source balance.
            dr_Invoice.AmountPaid = decPaidAmountTotal
            dtInvoice.Rows.Add(dr_Invoice)
        Next

        If dtInvoice.Rows.Count > 0 Then
            Dim bolInsertMode As Boolean = False
            If mbol_FirstInvoiceInsert = True Then
                bolInsertMode = True
            Else
                bolInsertMode = False
            End If

            ' Invoices, line items, payments and headers are written in this order, with True as
            ' the third gateway argument.
            mobj_ConversionGateway.PopulateInvoiceTable(dtInvoice, bolInsertMode, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If
        If dtInvoiceLineItem.Rows.Count > 0 Then
            Dim bolInsertMode As Boolean = False
            If mbol_FirstInvoiceLineItemInsert = True Then
                bolInsertMode = True
            Else
                bolInsertMode = False
            End If

            mobj_ConversionGateway.PopulateInvoiceLineItemTable(dtInvoiceLineItem, bolInsertMode, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If
        If dtInvoicePayments.Rows.Count > 0 Then
            Dim bolInsertMode As Boolean = False
            If mbol_FirstInvoicePaymentInsert = True Then
                bolInsertMode = True
            Else
                bolInsertMode = False
            End If

            mobj_ConversionGateway.PopulateInvoicePaymentsTable(dtInvoicePayments, bolInsertMode, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If
        If dtPaymentHeader.Rows.Count > 0 Then
            Dim bolInsertMode As Boolean = False
            If mbol_FirstPaymentHeaderInsert = True Then
                bolInsertMode = True
            Else
                bolInsertMode = False
            End If
            mobj_ConversionGateway.PopulatePaymentHeaderTable(dtPaymentHeader, bolInsertMode, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If
    End Sub

    ''' <summary>
    ''' Maps each board or committee that has a BoardID to an active, ongoing committee keyed by
    ''' that ID, and writes all of them in one call. The name also serves as the affiliation code,
    ''' cut to 254 characters.
    ''' </summary>
    Private Sub AddCommittee()
        Dim dr_Source_Committee As DataRow
        Try

            mobj_SourceDataAdapter.SelectCommand.CommandText = "Select * From tblBoardCommittee"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)
            For Each dr_Source_Committee In mobj_SourceTable_Committee.Rows
                If Not IsDBNull(dr_Source_Committee("BoardID")) Then
                    Dim dr_Committee As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow
                    dr_Committee.CommitteeID = dr_Source_Committee("BoardID")
                    dr_Committee.Name = dr_Source_Committee("BoardCommitteeName")
                    If Len(dr_Source_Committee("BoardCommitteeName")) > 254 Then
                        dr_Committee.AffCode = Microsoft.VisualBasic.Left(dr_Source_Committee("BoardCommitteeName"), 254)
                    Else
                        dr_Committee.AffCode = dr_Source_Committee("BoardCommitteeName")
                    End If
                    dr_Committee.Active = True
                    dr_Committee.OnGoing = True
                    dr_Committee.StartDate = IIf(mobj_ConversionGateway.IsValidDate(dr_Source_Committee("DateStarted")), CDate(dr_Source_Committee("DateStarted")), CDate("1/1/" + Date.Now.Year.ToString))
                    ' The mission text becomes the committee notes, with null read as empty.
                    dr_Committee.Notes = mobj_ConversionGateway.IFNull(dr_Source_Committee("BoardCommMission"), "").ToString.Trim
                    mobj_DestTable_Committee.Rows.Add(dr_Committee)
                End If
            Next
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)
            Return
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the committee seats of one source contact, limited to boards listed in
    ''' tblBoardCommittee, and queues a member row for each seat with positive board and contact
    ''' IDs. Each row links the individual and the organization profile; nothing is written here.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal strRep_Id As String, ByVal OrgProfileId As Integer, ByVal IndProfileID As Integer)
        Try
            Dim dtCommitteeMember As New DataTable
            Dim dr_CommitteeMember As DataRow

            mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT * FROM tblBoardMembersSummary WHERE BoardID in (SELECT BoardID FROM tblBoardCommittee) AND ContactID = ?"
            dtCommitteeMember.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@ContactID", strRep_Id)
            mobj_SourceDataAdapter.Fill(dtCommitteeMember)
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

            For Each dr_CommitteeMember In dtCommitteeMember.Rows

                If mobj_ConversionGateway.IFNull(dr_CommitteeMember("BoardID"), 0) > 0 And mobj_ConversionGateway.IFNull(dr_CommitteeMember("ContactID"), 0) > 0 Then
                    Dim dr_DestCommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow()

                    dr_DestCommitteeMember.CommitteeID = dr_CommitteeMember("BoardID")
                    dr_DestCommitteeMember.ProfileID = IndProfileID
                    dr_DestCommitteeMember.OrgProfileID = OrgProfileId
                    ' MemberSince uses the appointment date only when its text is exactly 8
                    ' characters, parses as a date and falls after 1/1/1900. Eight characters that
                    ' do not parse, or any other length, give today's date, while a parsed date on
                    ' or before 1/1/1900 leaves MemberSince unset.
                    If Len(mobj_ConversionGateway.IFNull(dr_CommitteeMember("DateAppointed"), "").ToString.Trim) = 8 Then
                        If IsDate(dr_CommitteeMember("DateAppointed")) Then
                            If CDate(dr_CommitteeMember("DateAppointed")) > CDate("01/01/1900") Then
                                dr_DestCommitteeMember.MemberSince = dr_CommitteeMember("DateAppointed")
                            End If
                        Else
                            dr_DestCommitteeMember.MemberSince = Date.Now
                        End If
                    Else
                        dr_DestCommitteeMember.MemberSince = Date.Now
                    End If
                    If dr_CommitteeMember("Active") Then
                        dr_DestCommitteeMember.Active = True
                    Else
                        dr_DestCommitteeMember.Active = False
                    End If
                    mobj_DestTable_CommitteeMember.Rows.Add(dr_DestCommitteeMember)
                End If

            Next
            Return
        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the revenue item list from the distinct item ID and description pairs in the sales
    ''' detail. The key is the item ID, or the description when the ID is null or blank, and blank
    ''' keys and repeats are skipped. Items are numbered 1, 2, 3 in the order read, and the whole
    ''' table is written in one call.
    ''' </summary>
    Private Sub AddRevenueItem()
        Dim alItems As New ArrayList
        Dim dtItem As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT distinct [AR SALED Item Id], [AR SALED Description] from [AR Sales Detail]"
        mobj_SourceDataAdapter.Fill(dtItem)
        Dim drItem As DataRow
        Dim intItemCnt As Integer = 1

        For Each drItem In dtItem.Rows
            Dim strKey As String = ""
            If Not IsDBNull(drItem("AR SALED Item Id")) Then
                If drItem("AR SALED Item Id").ToString.Trim <> "" Then
                    strKey = drItem("AR SALED Item Id").ToString.Trim
                Else
                    If Not IsDBNull(drItem("AR SALED Description")) Then
                        strKey = drItem("AR SALED Description").ToString.Trim
                    Else
                        strKey = ""
                    End If
                End If
            Else
                If Not IsDBNull(drItem("AR SALED Description")) Then
                    strKey = drItem("AR SALED Description").ToString.Trim
                Else
                    strKey = ""
                End If
            End If
            ' Keys are compared exactly, so the same ID seen with two descriptions yields a single
            ' item.
            If strKey.Trim <> "" And alItems.Contains(strKey) = False Then
                Dim drDest As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                drDest.ItemNum = intItemCnt
                drDest.ItemName = Microsoft.VisualBasic.Left(strKey.Trim, 100)
                drDest.Descr = strKey
                ' DuesType is set when "Dues" occurs after the first character, as in "Annual
                ' Dues"; the test is case-sensitive.
                If strKey.IndexOf("Dues") > 0 Then
                    drDest.DuesType = True
                Else
                    drDest.DuesType = False
                End If
                drDest.DateCreated = Date.Now
                drDest.DateChanged = Date.Now
                mobj_DestTable_RevenueItem.Rows.Add(drDest)
                alItems.Add(strKey)
                intItemCnt += 1
            End If
        Next
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, False, Nothing)
    End Sub


    ''' <summary>
    ''' Links each member to its affiliate organization with a pair of mirrored relations, Affiliate
    ''' Member (3) in one direction and Affiliate Organization (4) in the other. The organization's
    ''' profile ID is looked up in mhst_AffiliateOrg by the source AffiliateOrg value, and the
    ''' member's ID comes from MemberID.
    ''' </summary>
    Public Sub MapParentSubsidiaryRelation()
        Try
            Dim dtProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
            Dim drProfileRelations1 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim drProfileRelations2 As dsProfileRelations.ProfileRelationsRow = dtProfileRelations.NewProfileRelationsRow
            Dim dtAffSumm As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT tblCustVendorAffiliateSumm.* FROM tblAffiliateOrgs INNER JOIN (tblCustVendor INNER JOIN tblCustvendorAffiliateSumm ON tblCustVendorAffiliateSumm.MemberID = tblCustVendor.ID) ON tblCustVendorAffiliateSumm.AffiliateOrg = tblAffiliateOrgs.AffiliationID"
            mobj_SourceDataAdapter.Fill(dtAffSumm)
            Dim drAffSumm As DataRow
            For Each drAffSumm In dtAffSumm.Rows
                drProfileRelations1 = dtProfileRelations.NewProfileRelationsRow
                drProfileRelations1.ProfileID = mhst_AffiliateOrg(drAffSumm("AffiliateOrg"))
                drProfileRelations1.RelProfileID = CInt(drAffSumm("MemberID"))
                drProfileRelations1.RelationTypeID = 3
                drProfileRelations1.RelationType = "Affiliate Member"
                drProfileRelations1.InvRelationType = "Affiliate Organization"
                drProfileRelations1.InvRelationTypeID = 4
                drProfileRelations1.DateChanged = Date.Now
                drProfileRelations1.DateCreated = Date.Now
                drProfileRelations1.MainContact = False
                drProfileRelations1.ReceivesCommunication = False
                dtProfileRelations.Rows.Add(drProfileRelations1)
                drProfileRelations2 = dtProfileRelations.NewProfileRelationsRow
                drProfileRelations2.ProfileID = drProfileRelations1.RelProfileID
                drProfileRelations2.RelProfileID = drProfileRelations1.ProfileID
                drProfileRelations2.RelationTypeID = drProfileRelations1.InvRelationTypeID
                drProfileRelations2.InvRelationTypeID = drProfileRelations1.RelationTypeID
                drProfileRelations2.RelationType = drProfileRelations1.InvRelationType
                drProfileRelations2.InvRelationType = drProfileRelations1.RelationType
                drProfileRelations2.MainContact = False
                drProfileRelations2.ReceivesCommunication = False
                drProfileRelations2.DateChanged = Date.Now
                drProfileRelations2.DateCreated = Date.Now
                dtProfileRelations.Rows.Add(drProfileRelations2)

            Next
            Dim intCnt As Integer = dtProfileRelations.Rows.Count
            ' Written with the first-batch flag False, without reading or changing
            ' mbol_FirstProfileRelationInsert.
            mobj_ConversionGateway.PopulateProfileRelations(dtProfileRelations, False, False, Nothing)


        Catch e As Exception
            Throw New Exception(e.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Turns each source project into an organization event named after the project and typed by
    ''' its project ID, then writes mobj_DestTable_EventList in one call.
    ''' </summary>
    Private Sub AddEventsFromPROJ()
        Dim dtProjects As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [proj projects] where [proj start date] > 1/1/1900"
        mobj_SourceDataAdapter.Fill(dtProjects)
        For Each drEvent As DataRow In dtProjects.Rows
            Dim dr_Event As dsEventList.EventListRow
            dr_Event = mobj_DestTable_EventList.NewEventListRow
            If mobj_ConversionGateway.IsValidDate(drEvent("proj start date")) Then
                dr_Event.EventDate = CDate(drEvent("proj start date"))
            End If
            ' Without a valid completion date, the event ends on its start date.
            If mobj_ConversionGateway.IsValidDate(drEvent("proj completion date")) Then
                dr_Event.EventEndDate = CDate(drEvent("proj completion date"))
            Else
                dr_Event.EventEndDate = dr_Event.EventDate
            End If
            ' Only the time part is kept. A null time uses 1/1/1900, whose TimeOfDay is midnight,
            ' so the text becomes "00:00:00".
            dr_Event.EventTime = CDate(mobj_ConversionGateway.IFNull(drEvent("dtmstarttime"), "1/1/1900")).TimeOfDay.ToString
            dr_Event.EndTime = CDate(mobj_ConversionGateway.IFNull(drEvent("dtmendtime"), "1/1/1900")).TimeOfDay.ToString
            If mobj_ConversionGateway.IFNull(drEvent("proj name"), "") <> "" Then
                dr_Event.EventName = mobj_ConversionGateway.IFNull(drEvent("proj name"), "")
            End If
            dr_Event.EventType = drEvent("proj id").ToString.Trim
            dr_Event.Location = ""
            dr_Event.OrgEvent = True
            dr_Event.DateChanged = Date.Now
            dr_Event.DateCreated = Date.Now
            ' Events that ended before now are closed, and registration is disabled for them as
            ' well.
            dr_Event.Closed = IIf(dr_Event.EventEndDate < Date.Now, True, False)
            dr_Event.DisableRegistration = dr_Event.Closed
            mobj_DestTable_EventList.Rows.Add(dr_Event)
        Next
        mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Turns each activity with a positive id into an event that keeps that id as EventId, with
    ''' version 2 and the event category as its type, then writes the shared event table in one
    ''' call.
    ''' </summary>
    Private Sub AddEventsFromtblActivities()
        Dim dtActivities As New DataTable
        Dim dr_Event As dsEventList.EventListRow
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tblActivities where id > 0"
        mobj_SourceDataAdapter.Fill(dtActivities)
        For Each drEvent As DataRow In dtActivities.Rows
            dr_Event = mobj_DestTable_EventList.NewEventListRow
            dr_Event.EventId = drEvent("id")
            dr_Event.Version = 2
            If mobj_ConversionGateway.IsValidDate(drEvent("classdate")) Then
                dr_Event.EventDate = CDate(drEvent("classdate").ToString.Trim)
            End If
            If mobj_ConversionGateway.IsValidDate(drEvent("enddate")) Then
                dr_Event.EventEndDate = CDate(drEvent("enddate").ToString.Trim)
            End If

            If mobj_ConversionGateway.IFNull(drEvent("activity"), "") <> "" Then
                dr_Event.EventName = mobj_ConversionGateway.IFNull(drEvent("activity"), "")
            End If
            dr_Event.DateCreated = Date.Now
            dr_Event.DateChanged = Date.Now
            dr_Event.Location = ""
            dr_Event.OrgEvent = True
            dr_Event.DateChanged = Date.Now
            dr_Event.DateCreated = Date.Now
            dr_Event.EventType = drEvent("eventcategory").ToString.Trim
            dr_Event.ConfirmationMessage = ""
            ' An activity without a valid end date is treated as closed.
            If mobj_ConversionGateway.IsValidDate(drEvent("enddate")) Then
                dr_Event.Closed = IIf(CDate(drEvent("enddate").ToString.Trim) < Date.Now, True, False)
            Else
                dr_Event.Closed = True
            End If
            mobj_DestTable_EventList.Rows.Add(dr_Event)
        Next
        mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, False, Nothing)

    End Sub
    ''' <summary>
    ''' Converts one source participant's activity history into event sign-ups and attendees. Each
    ''' source row is sent to the gateway on its own as one sign-up and one attendee, and both
    ''' tables are cleared afterwards so the next batch holds only the next row.
    ''' </summary>
    Private Sub AddEventHistoryFromtblParticipantActivitySumm(ByVal strSourceID As String, ByVal intOrgID As Integer, ByVal intDestID As Integer)
        Dim dtEventSignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim drEventSignUps As dsEventSignUps.EventSignUpsRow
        Dim dtEventAttendees As New dsEventAttendees.EventAttendeesDataTable
        Dim drEventAttendees As dsEventAttendees.EventAttendeesRow
        'Event History.
        Dim dtEvents As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tblParticipantActivitySumm, tblParticipantsNew where tblParticipantActivitySumm.participantid = tblParticipantsNew.id and masterid = ?"
        dtEvents.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@MasterID", strSourceID)
        mobj_SourceDataAdapter.Fill(dtEvents)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        For Each drEvents As DataRow In dtEvents.Rows
            ' One status line is added for each participant row, not once per call.
            mobj_Message.AddMessage("Adding EventSignUps for " + strSourceID, StatusMessage.MessageType.Message)
            drEventSignUps = dtEventSignUps.NewEventSignUpsRow
            drEventSignUps.EventSignUpID = mint_EventSignUpID
            ' A null activity becomes event 0.
            drEventSignUps.EventID = CInt(mobj_ConversionGateway.IFNull(drEvents("activity"), 0))
            ' The sign-up belongs to the organization when intOrgID is above zero and to the
            ' individual otherwise, while the attendee row below always names the individual.
            drEventSignUps.ProfileID = CInt(IIf(intOrgID > 0, intOrgID, intDestID))
            drEventSignUps.OrgProfileID = intOrgID
            drEventSignUps.OrgName = mobj_ConversionGateway.IFNull(drEvents("last name"), "").ToString.Trim
            drEventSignUps.Quantity = 1
            ' The source ID is kept in CheckNum and the participant status in RefNo.
            drEventSignUps.CheckNum = strSourceID
            drEventSignUps.RefNo = mobj_ConversionGateway.IFNull(drEvents("status"), "")
            drEventSignUps.DateCreated = Date.Now
            drEventSignUps.DateChanged = Date.Now
            drEventSignUps.ReminderType = ""
            dtEventSignUps.Rows.Add(drEventSignUps)

            drEventAttendees = dtEventAttendees.NewEventAttendeesRow
            ' The attendee and the sign-up share the same ID, taken from mint_EventSignUpID.
            drEventAttendees.AttendeeID = drEventSignUps.EventSignUpID
            drEventAttendees.EventSignUpID = drEventSignUps.EventSignUpID
            drEventAttendees.ProfileID = intDestID
            drEventAttendees.EventID = drEventSignUps.EventID
            drEventAttendees.Email = ""
            drEventAttendees.Phone = mobj_ConversionGateway.IFNull(drEvents("phone"), "")
            drEventAttendees.Address1 = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("address"), "").ToString.Trim, 150)
            drEventAttendees.Address2 = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("address2"), "").ToString.Trim, 150)
            drEventAttendees.City = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("city"), "").ToString.Trim, 100)
            drEventAttendees.State = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("state"), "").ToString.Trim, 50)
            drEventAttendees.Zip = mobj_ConversionGateway.IFNull(drEvents("zip"), "")
            drEventAttendees.FName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("first name"), "").ToString.Trim, 100)
            ' The last name comes from the reallastnae column, while the "last name" column fills
            ' OrgName above.
            drEventAttendees.LName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drEvents("reallastnae"), "").ToString.Trim, 100)
            drEventAttendees.OrgName = drEventSignUps.OrgName
            dtEventAttendees.Rows.Add(drEventAttendees)

            If dtEventSignUps.Rows.Count > 0 Then
                Dim bolInsertMode As Boolean = False
                If mbol_FirstEventSignUpsInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateEventSignUpsTable(dtEventSignUps, bolInsertMode, False, Nothing)
                mbol_FirstEventSignUpsInsert = False
                dtEventSignUps.Clear()
            End If

            If dtEventAttendees.Rows.Count > 0 Then
                Dim bolInsertMode As Boolean = False
                If mbol_FirstEventAttendeesInsert = True Then
                    bolInsertMode = True
                Else
                    bolInsertMode = False
                End If

                mobj_ConversionGateway.PopulateEventAttendeesTable(dtEventAttendees, bolInsertMode, False, Nothing)
                mbol_FirstEventAttendeesInsert = False
                dtEventAttendees.Clear()
            End If

            ' Advanced once per participant row, after both writes have returned.
            mint_EventSignUpID += 1
        Next

    End Sub


#End Region

End Class
