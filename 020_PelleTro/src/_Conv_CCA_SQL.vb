' Reads a membership database over a SQL Server connection and rebuilds its organizations,
' representatives, billing, invoices, listings, committees, contacts, referrals and users as typed
' destination tables, which a conversion gateway object writes to the destination database.
' InitializeConversion must run first to build the shared source adapter and the gateway, and
' SetStatusMessage must supply the message sink before RunConversion starts. RunConversion loads
' the lookup-style data first, then walks each organization and its representatives through
' MapProfileDataRow. That method fans out into address, billing, activity, transaction and
' affiliation helpers, which append to class-level tables. Most of those tables are written once
' at the end of RunConversion, while AddTransactions and the event helpers write on each call and
' use first-insert flags. Class fields such as the rep auto number, the duplicate-tracking lists
' and the ID counters carry state across the whole run.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.IO
Imports Microsoft.VisualBasic
Imports BraraLin

''' <summary>
''' Every piece of conversion state lives in instance fields, and nothing here resets the lists,
''' counters or first-insert flags, so a second RunConversion on the same instance starts from
''' whatever the first run left behind.
''' </summary>
Public Class _Conv_CCA_SQL
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Designer constructor: it chains to the parameterless constructor so the component container
    ''' exists, then registers this instance with the supplied container so the instance is disposed
    ''' along with it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Builds the designer container through InitializeComponent; conversion work needs
    ''' InitializeConversion as well.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit dispose path releases the designer container; a finalizer call, with
        ' disposing False, skips the managed cleanup.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#End Region

    ''' <summary>
    ''' A quoted, comma-separated list spliced directly into the IN clause of the organization and
    ''' listing queries, so each code must keep its single quotes; it is not sent as a query
    ''' parameter.
    ''' </summary>
    Private mstr_StatusCodesNotToConvert As String = "'ZZZ'"
    ''' <summary>
    ''' Auto number handed to each representative profile. RunConversion copies it into mint_RepID
    ''' before each rep row, and MapProfileDataRow increments it after mapping an individual.
    ''' </summary>
    Private mint_ProfileAutoNumber As Integer = 0
    ''' <summary>
    ''' Writes every destination table and supplies the IFNull, IsValidDate and CheckDate helpers
    ''' used throughout; it is created in InitializeConversion from the destination connection
    ''' string.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>
    ''' The single source connection and adapter serve every read. Each query replaces the adapter's
    ''' command text and parameters, so a read must set its command immediately before its Fill.
    ''' </summary>
    Private mobj_SourceConnectionObject As SqlConnection
    Private mobj_SourceDataAdapter As SqlDataAdapter
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Holds the source organization rows loaded once by RunConversion; each of the other
    ''' mobj_SourceTable fields likewise holds the result of one bulk read.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' The destination tables below gather rows across the whole run and go to the gateway in one
    ''' write, either at the end of RunConversion or at the end of the Add method that fills them.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    ''' <summary>
    ''' Source rep ids already mapped as individual profiles, stored as trimmed strings, so a rep
    ''' returned by several organization queries or joined rows becomes only one profile.
    ''' </summary>
    Private marl_INDID As New ArrayList
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private marl_Address As New ArrayList
    Private mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to the affiliation table. 'Member' and 'All' are stored as
    ''' written and every other code is upper-cased, so codes that differ only by case share one
    ''' affiliation row.
    ''' </summary>
    Private marl_Aff As New ArrayList
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Private mobj_SourceTable_Contact As New DataTable
    Private mobj_DestTable_Contact As New dsContact.ContactDataTable
    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_SourceTable_Listing As New DataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_SourceTable_CommitteeMember As New DataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Next committee member id; it increases by one after each committee member row is added.
    ''' </summary>
    Private mint_CommitteeMemberID As Integer = 1
    Private mobj_SourceTable_Users As New DataTable
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable
    Private mobj_SourceTable_Events As New DataTable
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Profile id of the representative currently being mapped. RunConversion sets it from
    ''' mint_ProfileAutoNumber, and MapProfileDataRow, AddCommitteeMember and the event history
    ''' helpers all read it.
    ''' </summary>
    Private mint_RepID As Integer = 0
    ''' <summary>
    ''' These running ids for invoice line items, payments and adjustments live at class level, so
    ''' they keep climbing across every organization's AddTransactions call instead of restarting at
    ''' 1.
    ''' </summary>
    Private mint_InvoiceLineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mint_AdjustmentID As Integer = 1
    ''' <summary>
    ''' Source document ids already turned into invoices; a document reached again through another
    ''' transaction row yields no second invoice.
    ''' </summary>
    Private marl_DOCID As New ArrayList
    ''' <summary>
    ''' First-insert flags: the first gateway write for each transaction or event table passes True,
    ''' and every later write passes False.
    ''' </summary>
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True
    Private mint_EventSignUpID As Integer = 1
    Private mbol_FirstEventSignUpsInsert As Boolean = True

    ''' <summary>
    ''' Must be set before InitializeConversion, which reads it once when it builds the source
    ''' connection.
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
    ''' Read by InitializeConversion for the gateway, and read again directly by AddContactType and
    ''' AddReferralType, which open their own destination connections.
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
    ''' Builds the shared source connection and adapter and the gateway, all of which RunConversion
    ''' and every helper dereference, so this must run first. The connection is not opened here,
    ''' because Fill opens a closed connection itself and closes it afterwards.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New SqlDataAdapter

            mobj_SourceDataAdapter.SelectCommand = New SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Sets 360 seconds per source query; the value applies to every later read because the
            ' same command object is reused.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            ' Rethrows the same exception object; in .NET, Throw ex restarts the stack trace at
            ' this line.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' RunConversion and MapProfileDataRow write to this object on nearly every step, so it has to
    ''' be supplied before RunConversion.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        Me.mobj_Message = StatusMessage
    End Sub

    Private Sub SetSourceCommand(ByVal strSQL As String, ByVal objValue As Object)
        If objValue Is Nothing Then objValue = DBNull.Value
        mobj_SourceDataAdapter.SelectCommand.CommandText = strSQL
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@id", objValue)
    End Sub

    ''' <summary>
    ''' Helper calls write their own tables immediately, then organizations and reps are mapped into
    ''' memory, and every profile-related table is written at the end. Any exception is rewrapped
    ''' with the text of its base exception.
    ''' </summary>
    Public Sub RunConversion()
        Dim drwSource As DataRow
        Dim dtREPR As DataTable
        Dim dtScheme As DataTable
        Dim strBus As String
        Dim drwREPR As DataRow

        ' The process id is logged with the start time so this run's messages can be matched to
        ' its process.
        mobj_Message.AddMessage("Conversion Started:  " + System.DateTime.Now.ToString.Trim + " PID:  " + CStr(Diagnostics.Process.GetCurrentProcess().Id), StatusMessage.MessageType.Message)

        ' Order matters here: AddReferralType reads the referral summary rows just written by
        ' AddReferralSummary, AddContactType reads the contacts written by AddContact, and
        ' AddListing resolves category ids from the table AddListingCategory fills.
        AddReferralSummary()
        AddReferralType()
        AddContact()
        AddContactType()
        AddListingCategory()
        AddListing()
        ' Revenue items have to be in memory before organizations are mapped, since
        ' AddTransactions looks up line item numbers in that table.
        AddRevenueItem()
        AddUsers()
        ' Group-membership affiliations are only added to the in-memory tables here; they reach
        ' the database with the rest when the affiliation tables are written at the end.
        Add_MGRP()

        Try
            ' Loads non-deleted organizations above source id 1 whose status code is not in the
            ' exclusion list, with a second condition for code XX based on the dropped date.
            ' Ordering by id makes organizations and their reps consume auto numbers in source
            ' order.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, stat.id2 as status, stat.[desc] from mem inner join stat on statid = stat.id where mem.isdeleted = 0 and mem.id > 1 and (stat.id2 not in (" + mstr_StatusCodesNotToConvert + ") or (stat.id2 = 'XX' and dropped >= '01/01/2004')) order by mem.id"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            For Each drwSource In mobj_SourceTable_Profile.Rows
                ' Val reads a non-numeric id as zero, so such rows are skipped entirely.
                If Val(drwSource("id").ToString.Trim) > 0 Then
                    Dim drDest As dsProfile.ProfileRow
                    drDest = mobj_DestTable_Profile.NewProfileRow

                    ' The upper-cased status code from the stat join decides the destination
                    ' status text and the Member and Prospect flags; a code not listed below
                    ' leaves all three unset.
                    Dim strStatusCode As String = UCase(IIf(IsDBNull(drwSource("status").ToString.Trim), "", drwSource("status").ToString.Trim))
                    ' Eight codes mark a member (A, B, C, E, H, L, M, S), P marks a prospect, and
                    ' D, G, N, O and R set only the status text.
                    Select Case strStatusCode
                        Case "A"
                            drDest.CustStatus = "Active"
                            drDest.Member = True
                        Case "B"
                            drDest.CustStatus = "Active w/ Auto Debit"
                            drDest.Member = True
                        Case "C"
                            drDest.CustStatus = "Courtesy Member"
                            drDest.Member = True
                        Case "D"
                            drDest.CustStatus = "Dropped"
                        Case "E"
                            drDest.CustStatus = "Active - Combo"
                            drDest.Member = True
                        Case "G"
                            drDest.CustStatus = "Gone out of Business"
                        Case "H"
                            drDest.CustStatus = "Active, Home Based"
                            drDest.Member = True
                        Case "L"
                            drDest.CustStatus = "Lifetime Member"
                            drDest.Member = True
                        Case "M"
                            drDest.CustStatus = "Membership Directory"
                            drDest.Member = True
                        Case "N"
                            drDest.CustStatus = "Non-Member"
                        Case "O"
                            drDest.CustStatus = "Other Chambers"
                        Case "P"
                            drDest.CustStatus = "Prospective Member"
                            drDest.Prospect = True
                        Case "R"
                            drDest.CustStatus = "Reference-Cross"
                        Case "S"
                            drDest.CustStatus = "Active, Special"
                            drDest.Member = True
                    End Select

                    dtScheme = New DataTable
                    ' Each scheme linked to the organization becomes an affiliation of type 0 on
                    ' the organization's id2; blank scheme names are skipped.
                    SetSourceCommand("select name from schm, memschm where memschm.schmid = schm.id and memschm.isdeleted = 0 and memschm.memid = @id order by name", drwSource("ID"))
                    dtScheme.Clear()
                    mobj_SourceDataAdapter.Fill(dtScheme)
                    Dim drwSchm As DataRow
                    For Each drwSchm In dtScheme.Rows
                        If drwSchm("name").ToString.Trim = "" Then Continue For
                        MapAffPro(drwSource("id2"), drwSchm("name").ToString.Trim, 0)
                    Next

                    ' The status flags are set above before this call because MapProfileDataRow
                    ' reads Member to decide on the member row and on the billing row's Inactive
                    ' flag.
                    drDest = MapProfileDataRow(drwSource, drDest, True)
                    mobj_DestTable_Profile.Rows.Add(drDest)

                    'get indys now
                    dtREPR = New DataTable
                    Dim intBusCount As Integer = 0
                    Dim strReprStat As String = ""
                    ' The left joins to ratr and attr return one row per attribute a rep carries,
                    ' so the same rep id can appear several times; GetStatusCode later gathers
                    ' every code for a rep from this table.
                    SetSourceCommand("select rep.*, attr.id2 as status_code from rep left outer join ratr on rep.id = ratr.repid left outer join attr on ratr.attrid = attr.id where rep.isdeleted = 0 and rep.memid = @id order by rep.id", drwSource("id"))
                    mobj_SourceDataAdapter.Fill(dtREPR)
                    For Each drwREPR In dtREPR.Rows
                        ' mint_RepID takes the current auto number; the groups, committee rows and
                        ' the profile for this rep all use it, and MapProfileDataRow increments
                        ' the auto number afterwards.
                        mint_RepID = mint_ProfileAutoNumber

                        ' A rep is mapped only once across the whole run through marl_INDID. The
                        ' condition also requires the current auto number to differ from
                        ' intBusCount, which holds the value recorded after the previous rep
                        ' mapped for this organization.
                        If marl_INDID.Contains(drwREPR("id").ToString.Trim) = False And intBusCount <> mint_RepID Then
                            Dim dtBus As New DataTable
                            ' Loads the groups the rep belongs to; ordering by name lets strBus
                            ' skip consecutive rows carrying the same group name.
                            SetSourceCommand("select rgrp.id as committeeid, * from rgrp, rgrprep where rgrp.isdeleted = 0 and rgrp.id = RGRPREP.rgrpid and RGRPREP.RepID = @id order by name", drwREPR("id"))
                            dtBus.Clear()
                            mobj_SourceDataAdapter.Fill(dtBus)
                            Dim drwBus As DataRow
                            strBus = ""
                            For Each drwBus In dtBus.Rows
                                If strBus <> drwBus("name").ToString.Trim Then
                                    ' Group names containing COMMITTEE or BOARD OF, in any case,
                                    ' become committees with this rep as a member; every other
                                    ' group becomes an affiliation on the rep's profile id.
                                    If drwBus("name").ToString.Trim.ToUpper.IndexOf("COMMITTEE") >= 0 Or drwBus("Name").ToString.Trim.ToUpper.IndexOf("BOARD OF") >= 0 Then
                                        AddCommittee(drwBus)
                                        ' Passes the organization's id2 as OrgProfileID; the
                                        ' member's own profile id comes from mint_RepID inside
                                        ' AddCommitteeMember.
                                        AddCommitteeMember(drwBus, drwSource("id2"))
                                    Else
                                        MapAffPro(mint_RepID, drwBus("name").ToString.Trim, 0)
                                    End If

                                    strBus = drwBus("name").ToString.Trim
                                End If
                            Next
                            ' Joins every attribute code for this rep, so rows with P and M give
                            ' 'P,M'. MapProfileDataRow reads that text to set the relation type,
                            ' contact flags and affiliations.
                            strReprStat = GetStatusCode(dtREPR, drwREPR("id").ToString.Trim)
                            ' The individual is mapped after its groups, so the committee and
                            ' affiliation rows above already carry the same mint_RepID that this
                            ' profile receives.
                            drDest = mobj_DestTable_Profile.NewProfileRow
                            drDest = MapProfileDataRow(drwSource, drDest, False, drwREPR, strReprStat)
                            mobj_DestTable_Profile.Rows.Add(drDest)
                            marl_INDID.Add(drwREPR("id").ToString.Trim)
                            ' Records the pre-increment value. MapProfileDataRow has just raised
                            ' the auto number, so the next rep's mint_RepID differs from this
                            ' value.
                            intBusCount = mint_RepID
                        End If
                    Next
                End If
            Next

            'insert affpro
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
            ' Writes start only after every organization is mapped, so an exception during mapping
            ' leaves these tables unwritten. The address, phone and AffPro tables pass False as
            ' the second argument, while the others pass True.
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfilePhoneTable(mobj_DestTable_ProfilePhone, False, False, Nothing)
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)
            mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, True, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

            ' The completion message is only reached when every write above has returned.
            mobj_Message.AddMessage("Conversion Completed:  " + System.DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Wraps the innermost exception's full text, including its stack trace, in a new plain
            ' Exception, so callers lose the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a profile row either for an organization (blnOrganization True, read from SourceRow)
    ''' or for one of its reps (False, read from IndivSourceRow, with SourceRow as the parent
    ''' organization). Side effects land in the class-level notes, address, phone, member, billing,
    ''' activity, affiliation and relation tables, and AddTransactions writes invoices immediately.
    ''' Returns the same row it was given.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As DataRow = Nothing, Optional strReprStat As String = "") As dsProfile.ProfileRow
        Try
            DestRow.OrgInd = blnOrganization
            If DestRow.OrgInd = True Then
                ' Organizations keep the source id2 as their profile id, and UC1 keeps the source
                ' primary key.
                DestRow.ProfileId = SourceRow("id2")
                DestRow.UC1 = SourceRow("id")

                ' The company name is used when present; an empty company falls back to the
                ' file-by name, and the same text becomes the report name.
                If SourceRow("company").ToString.Trim <> "" Then
                    DestRow.OrgName = SourceRow("company").ToString.Trim
                    mobj_Message.AddMessage("ORG " + SourceRow("id").ToString.Trim + " " + SourceRow("company").ToString.Trim, StatusMessage.MessageType.Message)
                Else
                    DestRow.OrgName = SourceRow("fileby").ToString.Trim
                    mobj_Message.AddMessage("ORG " + SourceRow("id").ToString.Trim + " " + SourceRow("fileby").ToString.Trim, StatusMessage.MessageType.Message)
                End If

                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow("fileby").ToString.Trim
                ' CInt on the trimmed text throws on blank or non-numeric employee counts, and
                ' that exception leaves through the Catch below as a wrapped exception.
                DestRow.EmployeesFT = CInt(SourceRow("employfull").ToString.Trim)
                DestRow.EmployeesPT = CInt(SourceRow("employpart").ToString.Trim)
                DestRow.SoldBy = SourceRow("salesid")

                ' The primary address is mapped before the secondary one so its line-1 key is
                ' already in marl_Address, and MapAddress will not add it a second time.
                MapPrimaryAddress(DestRow, SourceRow, blnOrganization)

                ' Adds only organization-level secondary addresses (no rep, type S), each as a
                ' ProfileAddress row, plus a Secondary phone row when the address has a phone.
                MapAddress("Secondary", DestRow.ProfileId, "select * from addr where isdeleted = 0 and memid = @id and repid < 1 and type = 'S'", SourceRow.Item("id"))

                ' Organization notes become one ProfileNotes row under the organization's profile
                ' id; empty notes add nothing.
                If SourceRow("notes").ToString.Trim <> "" Then
                    Dim drDest As dsProfileNotes.ProfileNotesRow
                    drDest = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    drDest.ProfileID = DestRow.ProfileId
                    drDest.Notes = SourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(drDest)
                End If

                ' A valid join date after the early default date gives a Join activity (type 1)
                ' and, for members, a member row dated on joining. Members without a usable join
                ' date still get a member row carrying the default date, and non-members get no
                ' member row.
                If mobj_ConversionGateway.IsValidDate(SourceRow("joined")) = True Then
                    If SourceRow("joined") > #1/1/1900# Then
                        AddMemberActivity(DestRow.ProfileId, "Join", CDate(SourceRow("joined")), 1, "Initial Member Signup")
                        If DestRow.Member = True Then
                            AddMember(DestRow.ProfileId, CDate(SourceRow("joined")))
                        End If
                    Else
                        If DestRow.Member = True Then
                            AddMember(DestRow.ProfileId, #1/1/1900#)
                        End If
                    End If
                Else
                    If DestRow.Member = True Then
                        AddMember(DestRow.ProfileId, #1/1/1900#)
                    End If
                End If

                ' A billing row is created only when annual dues are positive; IFNull makes null
                ' dues count as zero.
                If mobj_ConversionGateway.IFNull(SourceRow("anndues"), 0) > 0 Then
                    AddBilling(DestRow.ProfileId, SourceRow, DestRow.Member)
                End If

                ' Invoices, payments and adjustments for this organization are built and written
                ' to the destination right away inside AddTransactions, before the profile itself
                ' is written.
                AddTransactions(SourceRow)

                ' A Drop activity (type 3) carries the source drop reason as its description.
                If mobj_ConversionGateway.IsValidDate(SourceRow("dropped")) = True Then
                    If SourceRow("dropped") > #1/1/1900# Then
                        AddMemberActivity(DestRow.ProfileId, "Drop", CDate(SourceRow("dropped")), 3, SourceRow("dropreason").ToString.Trim)
                    End If
                End If

                ' A Date Established activity (type 8) is added only for valid dates that pass the
                ' threshold comparison below.
                If mobj_ConversionGateway.IsValidDate(SourceRow("establish")) = True Then
                    If SourceRow("establish") > "1/1/1901" Then
                        AddMemberActivity(DestRow.ProfileId, "Date Established", CDate(SourceRow("establish")), 8, "Company Began Operations")
                    End If
                End If

                Dim dtUSCC As New DataTable
                Dim drwUSCC As DataRow
                ' The classification code linked through usccid becomes an affiliation of type 6
                ' labelled 'code - description'; the NAICS lookup below uses type 0 and a 'NAICS -
                ' ' prefix.
                SetSourceCommand("select id, id2, [desc] from uscc where isdeleted = 0 and id = @id", SourceRow.Item("usccid").ToString.Trim)
                mobj_SourceDataAdapter.Fill(dtUSCC)
                For Each drwUSCC In dtUSCC.Rows
                    If drwUSCC.Item("id2").ToString.Trim <> "" Or drwUSCC.Item("desc").ToString.Trim <> "" Then
                        MapAffPro(DestRow.ProfileId, drwUSCC.Item("id2").ToString.Trim + " - " + drwUSCC.Item("desc").ToString.Trim, 6)
                    End If
                Next

                Dim dtNAICS As New DataTable
                Dim drwNAICS As DataRow
                SetSourceCommand("select id, id2, [desc] from naics where isdeleted = 0 and id = @id", SourceRow.Item("naicsid1").ToString.Trim)
                mobj_SourceDataAdapter.Fill(dtNAICS)
                For Each drwNAICS In dtNAICS.Rows
                    If drwNAICS.Item("id2").ToString.Trim <> "" Or drwNAICS.Item("desc").ToString.Trim <> "" Then
                        MapAffPro(DestRow.ProfileId, "NAICS - " + drwNAICS.Item("id2").ToString.Trim + " - " + drwNAICS.Item("desc").ToString.Trim, 0)
                    End If
                Next

            Else
                ' Rep profiles take the auto number held in mint_RepID instead of a source id, and
                ' the source rep id goes to UC1.
                DestRow.ProfileId = mint_RepID
                DestRow.UC1 = IndivSourceRow("id").ToString.Trim
                ' Prefix and suffix are cut to 20 characters; the names and title are copied
                ' whole.
                DestRow.Prefix = Left(IndivSourceRow("prefix").ToString.Trim, 20)
                DestRow.FirstName = IndivSourceRow("fname").ToString.Trim
                DestRow.LastName = IndivSourceRow("lname").ToString.Trim
                ' The file-as name is 'Last, First'.
                DestRow.ASF = IndivSourceRow("lname").ToString.Trim + ", " + IndivSourceRow("fname").ToString.Trim

                DestRow.Suffix = Left(IndivSourceRow("suffix").ToString.Trim, 20)
                DestRow.Title = IndivSourceRow("title").ToString.Trim
                ' A Billing address is added only when this rep is the organization's billing rep
                ' and the rep's wiaddrid is positive and equal to its mailing address id.
                If SourceRow("billrep").ToString.Trim = IndivSourceRow("id") And Val(IndivSourceRow("wiaddrid").ToString.Trim) > 0 And Val(IndivSourceRow("wiaddrid").ToString.Trim) = Val(IndivSourceRow("maddid").ToString.Trim) Then
                    MapAddress("Billing", DestRow.ProfileId, "select * from addr where isdeleted = 0 and addr.id = @id", IndivSourceRow.Item("wiaddrid").ToString.Trim)
                End If
                ' When the rep neither uses one address for everything nor has an all-address id
                ' (-1), the home address is added as well. Both branches then map the primary
                ' address in individual mode, because blnOrganization is False here.
                If Not CBool(IndivSourceRow("alladdr")) And IndivSourceRow("alladdrid") = -1 Then
                    If Val(IndivSourceRow("hmaddrid").ToString.Trim) > 0 Then
                        MapAddress("Home", DestRow.ProfileId, "select * from addr where isdeleted = 0 and addr.id = @id", IndivSourceRow.Item("hmaddrid").ToString.Trim)
                    End If
                    MapPrimaryAddress(DestRow, IndivSourceRow, False)
                Else
                    MapPrimaryAddress(DestRow, IndivSourceRow, blnOrganization)

                End If

                ' When the rep's mailing address or phone address is the organization's own
                ' address, the profile records that it inherits it from the organization's id2.
                If IndivSourceRow("maddid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                    DestRow.InheritAddressFrom = SourceRow("id2")
                End If
                If IndivSourceRow("p1addid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                    DestRow.InheritPhoneFrom = SourceRow("id2")
                End If

                ' Rep notes go under mint_RepID, which equals DestRow.ProfileId at this point.
                If IndivSourceRow("notes").ToString.Trim <> "" Then
                    Dim drDest As dsProfileNotes.ProfileNotesRow
                    drDest = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    drDest.ProfileID = mint_RepID
                    drDest.Notes = IndivSourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(drDest)
                End If


            End If

            ' Every profile, organization or rep, defaults to the work phone and gets the current
            ' time as its creation and change time.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' Each rep gets a pair of relation rows: organization to rep, and the mirror with ids,
            ' type ids and names swapped. The inverse row copies only ids, types and dates, so
            ' Title, MainContact and ReceivesCommunication are set on the forward row alone.
            If DestRow.OrgInd = False And IndivSourceRow IsNot Nothing Then
                Dim drDestProfileRelations As dsProfileRelations.ProfileRelationsRow
                drDestProfileRelations = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim drDestProfileRelations_IVRS As dsProfileRelations.ProfileRelationsRow
                drDestProfileRelations_IVRS = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                drDestProfileRelations.ProfileID = SourceRow("id2").ToString.Trim
                drDestProfileRelations.RelProfileID = mint_RepID
                drDestProfileRelations.ReceivesCommunication = False
                ' Attribute code L marks a former employee (type ids 3 and 4); any other set of
                ' codes gives employer and employee (1 and 2).
                If strReprStat.Contains("L") = True Then
                    drDestProfileRelations.RelationTypeID = 3
                    drDestProfileRelations.RelationType = "Former Employer"
                    drDestProfileRelations.InvRelationType = "Former Employee"
                    drDestProfileRelations.InvRelationTypeID = 4
                Else
                    drDestProfileRelations.RelationTypeID = 1
                    drDestProfileRelations.RelationType = "Employer"
                    drDestProfileRelations.InvRelationType = "Employee"
                    drDestProfileRelations.InvRelationTypeID = 2
                End If
                drDestProfileRelations.Title = DestRow.Item("title").ToString.Trim
                drDestProfileRelations.DateCreated = Date.Now
                drDestProfileRelations.DateChanged = Date.Now
                ' Contains looks for the letter anywhere in the comma-joined codes, so any code
                ' that contains the letter sets the matching flag.
                If strReprStat.Contains("P") = True Then
                    drDestProfileRelations.MainContact = True
                End If
                ' M both lets the relation receive communication and adds a Receives Mail
                ' affiliation on the rep.
                If strReprStat.Contains("M") = True Then
                    drDestProfileRelations.ReceivesCommunication = True
                    MapAffPro(DestRow.ProfileId, "Receives Mail", 0)
                End If
                mobj_DestTable_ProfileRelations.Rows.Add(drDestProfileRelations)
                drDestProfileRelations_IVRS.ProfileID = drDestProfileRelations.RelProfileID
                drDestProfileRelations_IVRS.RelProfileID = drDestProfileRelations.ProfileID
                drDestProfileRelations_IVRS.RelationTypeID = drDestProfileRelations.InvRelationTypeID
                drDestProfileRelations_IVRS.InvRelationTypeID = drDestProfileRelations.RelationTypeID
                drDestProfileRelations_IVRS.RelationType = drDestProfileRelations.InvRelationType
                drDestProfileRelations_IVRS.InvRelationType = drDestProfileRelations.RelationType
                drDestProfileRelations_IVRS.DateCreated = Date.Now
                drDestProfileRelations_IVRS.DateChanged = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(drDestProfileRelations_IVRS)
                If strReprStat.Contains("B") = True Then
                    MapAffPro(DestRow.ProfileId, "Billing Contact", 0)
                End If
                If strReprStat.Contains("C") = True Then
                    MapAffPro(DestRow.ProfileId, "Committee Member Only", 0)
                End If
                If strReprStat.Contains("D") = True Then
                    MapAffPro(DestRow.ProfileId, "List in Directory", 0)
                End If
                If strReprStat.Contains("E") = True Then
                    MapAffPro(DestRow.ProfileId, "E-Mail - All includes M2M", 0)
                End If
                If strReprStat.Contains("V") = True Then
                    MapAffPro(DestRow.ProfileId, "Voting Rep", 0)
                End If
                ' PreferedContact is assigned in the order Z, F, G, H, O, so the last matching
                ' letter wins; codes 'F,G' give E-Mail, and any O gives None and also sets
                ' NoEmail.
                If strReprStat.Contains("Z") Then
                    MapAffPro(DestRow.ProfileId, "Primary Contact - No Mail", 0)
                    DestRow.PreferedContact = "None"
                End If
                If strReprStat.Contains("F") = True Then
                    DestRow.PreferedContact = "FAX"
                End If
                If strReprStat.Contains("G") = True Then
                    DestRow.PreferedContact = "E-Mail"
                End If
                If strReprStat.Contains("H") = True Then
                    DestRow.PreferedContact = "Standard Mail"
                End If
                If strReprStat.Contains("N") = True Then
                    MapAffPro(DestRow.ProfileId, "Chamber Newsletter & Events", 0)
                End If
                If strReprStat.Contains("O") = True Then        'added 4/22/2011
                    MapAffPro(DestRow.ProfileId, "Opt Out of All Email", 0)
                    DestRow.PreferedContact = "None"
                    DestRow.NoEmail = True
                End If
            End If

            ' Only individuals consume an auto number, because organizations keep their id2.
            If DestRow.OrgInd = False Then
                mint_ProfileAutoNumber += 1
            End If

            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Builds one dues billing row for an organization. The amount per cycle follows billfreq: '6'
    ''' halves the yearly amount, '3' quarters it, '1' divides it by 12, and any other value keeps
    ''' the whole yearly amount; yearly 600 with billfreq 3 gives 150. UnitPrice equals the
    ''' per-cycle amount.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal bolMember As Boolean)
        Try
            Dim dr As dsBilling.BillingRow
            dr = mobj_DestTable_Billing.NewBillingRow
            dr.ProfileID = intProfileID
            'changed 9/20
            dr.AnchorMonth = IIf(mobj_ConversionGateway.IFNull(SourceRow("billannv"), 0) > 0, CInt(SourceRow("billannv")), 1)
            ' The anchor month above is billannv when positive, otherwise month 1. The day is
            ' always 1, and billing starts in the current year.
            dr.AnchorDay = 1
            dr.StartingYear = Date.Now.Year
            dr.ItemNum = 1
            dr.RevenueItem = "Dues Revenue"
            dr.Quantity = 1
            ' Non-members get an inactive billing row.
            dr.Inactive = Not bolMember

            ' Cycle text: billfreq 1 gives 'Every Month', and n gives 'Every n Months'; zero or
            ' null leaves the cycle unset.
            If IIf(IsDBNull(SourceRow("billfreq")), 0, Val(SourceRow("billfreq"))) > 0 Then
                If Val(SourceRow("billfreq")) = 1 Then
                    dr.BillingCycle = "Every Month"
                Else
                    dr.BillingCycle = "Every " + CStr(SourceRow("billfreq")) + " Months"
                End If
            End If
            ' Attention is set to the billing rep's first and last name; if the lookup returns
            ' several rows, the last one wins.
            If Val(SourceRow("billrep")) > 0 Then
                Dim rep As New DataTable
                SetSourceCommand("select fname, lname from rep where isdeleted = 0 and id = @id", SourceRow("billrep"))
                mobj_SourceDataAdapter.Fill(rep)
                For Each drwRep As DataRow In rep.Rows
                    dr.Attention = drwRep("fname").ToString.Trim + " " + drwRep("lname").ToString.Trim
                Next
            End If
            'changed 9/20
            dr.DateCreated = Date.Now
            dr.DateChanged = Date.Now
            dr.ChangedBy = "wc conversion"
            ' Val of the dues, where a null value is read as an empty string and therefore as
            ' zero.
            dr.YearlyAmount = Val(IIf(IsDBNull(SourceRow("anndues")), "", SourceRow("anndues")))
            If Not IsDBNull(SourceRow("billfreq")) Then

                Select Case SourceRow("billfreq").ToString.Trim
                    Case "6"                       'changed 7/29
                        dr.AmountPerCycle = Math.Round(dr.YearlyAmount / 2, 2)
                    Case "3"
                        dr.AmountPerCycle = Math.Round(dr.YearlyAmount / 4, 2)
                    Case "1"
                        dr.AmountPerCycle = Math.Round(dr.YearlyAmount / 12, 2)
                    Case Else
                        dr.AmountPerCycle = dr.YearlyAmount
                End Select
            End If
            'changed 9/20
            dr.UnitPrice = dr.AmountPerCycle
            'changed 9/20
            mobj_DestTable_Billing.Rows.Add(dr)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one member row per call. MapProfileDataRow reaches it at most once per organization,
    ''' and only for members.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            Dim dr As dsMember.MemberRow
            dr = mobj_DestTable_Member.NewMemberRow
            dr.ProfileID = intProfileID
            dr.MemberSince = dteMemberSince
            dr.DateCreated = Date.Now
            dr.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(dr)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies address, phones, fax, email and web site onto the profile row. Organizations read one
    ''' primary (type P) address by addrid and take every contact field from it. Individuals read
    ''' the address by alladdrid or maddid, then read phone 1, phone 2, fax and email from separate
    ''' address rows named by p1addid, p2addid, FAddID and eaddid, and never get a web site.
    ''' </summary>
    Private Sub MapPrimaryAddress(ByVal DestRow As dsProfile.ProfileRow, ByVal SourceRow As DataRow, Optional blnOrganization As Boolean = True)
        Dim dtAddr As New DataTable
        Dim drwAddr As DataRow
        Dim dtAddr1 As New DataTable
        Dim dtAddr2 As New DataTable
        Dim dtAddr3 As New DataTable
        Dim dtAddr4 As New DataTable
        Dim strPhone1 As String = ""
        Dim strPhone2 As String = ""
        Dim strFax As String = ""
        Dim strEmail As String = ""
        Dim strWebSite As String = ""
        Dim strCellPhone As String = ""

        If blnOrganization = True Then
            ' Only the first matching row is used; an organization without a primary address keeps
            ' its address fields unset and its contact fields empty.
            SetSourceCommand("select * from addr where isdeleted = 0 and id = @id and type = 'P'", SourceRow("addrid"))
            mobj_SourceDataAdapter.Fill(dtAddr)
            If dtAddr.Rows.Count > 0 Then
                drwAddr = dtAddr.Rows(0)
                If drwAddr("line1").ToString.Trim <> "" Then
                    DestRow.Address1 = drwAddr("line1").ToString.Trim
                    DestRow.Address2 = drwAddr("line2").ToString.Trim
                Else
                    DestRow.Address1 = drwAddr("line2").ToString.Trim
                End If
                DestRow.City = drwAddr("city").ToString.Trim
                DestRow.State = drwAddr("state").ToString.Trim
                ' The zip is split with the first five characters to Zip and anything after
                ' position 6 to ZipExt, skipping the separator. '12345-6789' gives '12345' and
                ' '6789', and a zip shorter than five characters clears both fields; the same
                ' split is used everywhere in this class.
                If Len(drwAddr("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = drwAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(drwAddr("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = drwAddr("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                marl_Address.Add(DestRow.ProfileId.ToString.Trim + DestRow.Address1)
                ' The area code and number are concatenated before FormatPhone adds punctuation.
                strPhone1 = FormatPhone(drwAddr("AC1").ToString.Trim + drwAddr("Phone1").ToString.Trim)
                strPhone2 = FormatPhone(drwAddr("AC2").ToString.Trim + drwAddr("Phone2").ToString.Trim)
                strFax = FormatPhone(drwAddr("FaxAC").ToString.Trim + drwAddr("Fax").ToString.Trim)
                strEmail = drwAddr("Email").ToString.Trim
                strWebSite = drwAddr("WebAddr").ToString.Trim
            End If
        Else
            ' alladdr chooses the single address the rep uses for everything; otherwise the
            ' mailing address id applies.
            If CBool(SourceRow("alladdr")) Then
                SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", SourceRow("alladdrid").ToString.Trim)
            Else
                SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", CStr(SourceRow("maddid")))
            End If
            mobj_SourceDataAdapter.Fill(dtAddr)
            If dtAddr.Rows.Count > 0 Then
                drwAddr = dtAddr.Rows(0)
                If drwAddr("line1").ToString.Trim <> "" Then
                    DestRow.Address1 = drwAddr("line1").ToString.Trim
                    DestRow.Address2 = drwAddr("line2").ToString.Trim
                Else
                    DestRow.Address1 = drwAddr("line2").ToString.Trim
                End If
                DestRow.City = drwAddr("city").ToString.Trim
                DestRow.State = drwAddr("state").ToString.Trim
                If Len(drwAddr("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = drwAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(drwAddr("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = drwAddr("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If
            End If
            ' Each contact field comes from its own address row, so a rep's phone can come from a
            ' different address than its mailing address.
            SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", SourceRow("p1addid"))
            mobj_SourceDataAdapter.Fill(dtAddr1)
            If dtAddr1.Rows.Count > 0 Then
                strPhone1 = FormatPhone(dtAddr1.Rows(0).Item("ac1").ToString.Trim + dtAddr1.Rows(0).Item("phone1").ToString.Trim)
            End If
            SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", SourceRow("p2addid"))
            mobj_SourceDataAdapter.Fill(dtAddr2)
            If dtAddr2.Rows.Count > 0 Then
                strPhone2 = FormatPhone(dtAddr2.Rows(0).Item("ac2").ToString.Trim + dtAddr2.Rows(0).Item("phone2").ToString.Trim)
            End If
            SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", SourceRow("FAddID"))
            mobj_SourceDataAdapter.Fill(dtAddr3)
            If dtAddr3.Rows.Count > 0 Then
                strFax = FormatPhone(dtAddr3.Rows(0).Item("faxac").ToString.Trim + dtAddr3.Rows(0).Item("fax").ToString.Trim)
            End If
            SetSourceCommand("select * from addr where isdeleted = 0 and id = @id", CStr(SourceRow("eaddid")))
            mobj_SourceDataAdapter.Fill(dtAddr4)
            If dtAddr4.Rows.Count > 0 Then
                strEmail = dtAddr4.Rows(0).Item("email").ToString.Trim
            End If


        End If

        ' Formatted values of five characters or fewer are blanked, as are the other phone values
        ' below.
        If Len(strPhone1) > 5 Then
            strPhone1 = strPhone1
        Else
            strPhone1 = ""
        End If

        If Len(strPhone2) > 5 Then
            strPhone2 = strPhone2
        Else
            strPhone2 = ""
        End If

        If Len(strCellPhone) > 5 Then
            strCellPhone = strCellPhone
        Else
            strCellPhone = ""
        End If

        If Len(strFax) > 5 Then
            strFax = strFax
        Else
            strFax = ""
        End If

        ' HomePhone takes strCellPhone when it is non-empty, otherwise the second phone.
        DestRow.WorkPhone = strPhone1
        If strCellPhone <> "" Then
            DestRow.HomePhone = strCellPhone
        Else
            DestRow.HomePhone = strPhone2
        End If
        DestRow.Fax = strFax
        DestRow.Email = strEmail
        DestRow.Website = strWebSite
    End Sub

    ''' <summary>
    ''' Makes sure the 'Member' and 'All' affiliations exist. The first time the upper-case form of
    ''' strAffCode is seen, it is added as an affiliation with the given type id, and every call
    ''' adds one AffPro row linking the code to intProfileID. Calling it twice with the same profile
    ''' and code therefore adds two AffPro rows.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)
        Try

            If marl_Aff.Contains("Member") = False Then
                Dim drDest As dsAffiliation1.AffiliationRow
                drDest = mobj_DestTable_Affiliation.NewAffiliationRow
                drDest.AffCode = "Member"
                drDest.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drDest)
                marl_Aff.Add("Member")
            End If

            If marl_Aff.Contains("All") = False Then
                Dim drDest As dsAffiliation1.AffiliationRow
                drDest = mobj_DestTable_Affiliation.NewAffiliationRow
                drDest.AffCode = "All"
                drDest.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drDest)
                marl_Aff.Add("All")
            End If

            ' The affiliation keeps the casing of the first caller; later calls using other casing
            ' only add AffPro rows.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim drDest As dsAffiliation1.AffiliationRow
                drDest = mobj_DestTable_Affiliation.NewAffiliationRow
                drDest.AffCode = strAffCode
                drDest.Descr = strAffCode
                drDest.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(drDest)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim drDestAffPro As DsAffPro.AffProRow
            drDestAffPro = mobj_DestTable_AffPro.NewAffProRow
            drDestAffPro.AffCode = strAffCode
            drDestAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(drDestAffPro)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the whole rep table for rows whose id equals intID and joins their status codes with
    ''' commas. An empty leading code is replaced by the next one rather than leaving a leading
    ''' comma, and no matching row returns an empty string.
    ''' </summary>
    Private Function GetStatusCode(ByVal SourceTable_REPR As DataTable, ByVal intID As String) As String
        Dim drwREPR As DataRow
        Dim strStatusCode As String = ""

        For Each drwREPR In SourceTable_REPR.Rows
            If intID = drwREPR("id") Then
                If strStatusCode.Trim = "" Then
                    strStatusCode = drwREPR("status_code").ToString.Trim
                Else
                    strStatusCode += "," + drwREPR("status_code").ToString.Trim
                End If
            End If
        Next
        Return strStatusCode
    End Function

    ''' <summary>
    ''' Turns every non-deleted business category into a listing category numbered from 1 in id2
    ''' order, and keeps the source id in OtherCode1 for GetCategoryID. The table is written
    ''' immediately.
    ''' </summary>
    Private Sub AddListingCategory()
        Try
            Dim drwBus As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from bus where isdeleted = 0 order by id2"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
            Dim intCategoryID As Integer = 1
            For Each drwBus In mobj_SourceTable_ListingCategory.Rows
                ' Skipped rows do not consume a category id, because the counter only advances
                ' after a row is added.
                If drwBus("id").ToString.Trim = "" Then Continue For
                Dim drListingCategory As dsListingCategory.ListingCategoryRow
                drListingCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow
                drListingCategory.CategoryID = intCategoryID
                drListingCategory.Category = drwBus("desc").ToString.Trim
                drListingCategory.Descr = drwBus("desc").ToString.Trim
                drListingCategory.DateChanged = System.DateTime.Now
                drListingCategory.DateCreated = System.DateTime.Now
                drListingCategory.ChangedBy = "wc conversion"
                drListingCategory.OtherCode1 = drwBus("id").ToString.Trim
                mobj_DestTable_ListingCategory.Rows.Add(drListingCategory)
                intCategoryID += 1
            Next

            mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates up to five listings per organization from busid1 through busid5, each with the
    ''' organization's business description and the category mapped from that busid; only busid1 is
    ''' primary. Listings are active only for status A, C, H or S. The query reuses the exclusion
    ''' list but not the dropped-date condition of RunConversion.
    ''' </summary>
    Sub AddListing()
        Try
            Dim drwListing As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, stat.id2 as status from mem, stat where mem.statid = stat.id and mem.isdeleted = 0 and mem.id > 1 and stat.id2 not in (" + mstr_StatusCodesNotToConvert + ") order by mem.id"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)
            Dim strTextListing As String = ""
            For Each drwListing In mobj_SourceTable_Listing.Rows
                strTextListing = drwListing("busdesc")
                Dim bolActive As Boolean = False
                Select Case drwListing.Item("status").ToString.Trim
                    Case "A"
                        bolActive = True
                    Case "C"
                        bolActive = True
                    Case "H"
                        bolActive = True
                    Case "S"
                        bolActive = True
                    Case Else
                        bolActive = False
                End Select
                ' Val reads a blank or non-numeric busid as zero, and zero skips that listing.
                If Val(drwListing.Item("busid1").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    ' GetCategoryID returns 0 when the source id has no category.
                    drListing.CategoryID = GetCategoryID(drwListing.Item("busid1").ToString.Trim)
                    drListing.ProfileID = drwListing.Item("id2")
                    drListing.Descr = strTextListing
                    drListing.ListingPrefix = "ZZ"
                    drListing.PrimaryListing = True
                    drListing.WebListing = True
                    drListing.PrintListing = True
                    drListing.Active = bolActive
                    drListing.ChangedBy = "wc conversion"
                    drListing.DateCreated = System.DateTime.Now
                    drListing.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(drListing)
                End If
                If Val(drwListing.Item("busid2").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    drListing.CategoryID = GetCategoryID(drwListing.Item("busid2").ToString.Trim)
                    drListing.ProfileID = drwListing.Item("id2")
                    drListing.Descr = strTextListing
                    drListing.ListingPrefix = "ZZ"
                    drListing.PrimaryListing = False
                    drListing.WebListing = True
                    drListing.PrintListing = True
                    drListing.Active = bolActive
                    drListing.ChangedBy = "wc conversion"
                    drListing.DateCreated = System.DateTime.Now
                    drListing.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(drListing)
                End If
                If Val(drwListing.Item("busid3").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    drListing.CategoryID = GetCategoryID(drwListing.Item("busid3").ToString.Trim)
                    drListing.ProfileID = drwListing.Item("id2")
                    drListing.Descr = strTextListing
                    drListing.ListingPrefix = "ZZ"
                    drListing.PrimaryListing = False
                    drListing.WebListing = True
                    drListing.PrintListing = True
                    drListing.Active = bolActive
                    drListing.ChangedBy = "wc conversion"
                    drListing.DateCreated = System.DateTime.Now
                    drListing.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(drListing)
                End If
                If Val(drwListing.Item("busid4").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    drListing.CategoryID = GetCategoryID(drwListing.Item("busid4").ToString.Trim)
                    drListing.ProfileID = drwListing.Item("id2")
                    drListing.Descr = strTextListing
                    drListing.ListingPrefix = "ZZ"
                    drListing.PrimaryListing = False
                    drListing.WebListing = True
                    drListing.PrintListing = True
                    drListing.Active = bolActive
                    drListing.ChangedBy = "wc conversion"
                    drListing.DateCreated = System.DateTime.Now
                    drListing.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(drListing)
                End If
                If Val(drwListing.Item("busid5").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    drListing.CategoryID = GetCategoryID(drwListing.Item("busid5").ToString.Trim)
                    drListing.ProfileID = drwListing.Item("id2")
                    drListing.Descr = strTextListing
                    drListing.ListingPrefix = "ZZ"
                    drListing.PrimaryListing = False
                    drListing.WebListing = True
                    drListing.PrintListing = True
                    drListing.Active = bolActive
                    drListing.ChangedBy = "wc conversion"
                    drListing.DateCreated = System.DateTime.Now
                    drListing.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(drListing)
                End If
            Next

            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Linear search of the in-memory category table by OtherCode1; the first match wins, and no
    ''' match returns 0.
    ''' </summary>
    Private Function GetCategoryID(ByVal ID As String) As Integer
        Dim intCounter As Integer
        Dim strReturn As Integer = 0
        For intCounter = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
            If mobj_DestTable_ListingCategory.Rows.Item(intCounter).Item("othercode1").ToString.Trim = ID.Trim Then
                strReturn = mobj_DestTable_ListingCategory.Rows.Item(intCounter).Item("categoryid")
                Exit For
            End If
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Appends one activity row. The name and type id pairs used in this class are Join/1, Drop/3
    ''' and Date Established/8.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strActivityType As String, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer, ByVal strDescr As String)
        Dim dr As dsMemberActivity.MemberActivityRow
        dr = mobj_DestTable_MemberActivity.NewMemberActivityRow
        dr.ProfileID = intProfileID
        dr.ActivityTypeID = intActivityTypeID
        dr.ActivityType = strActivityType
        dr.ActivityDate = dteActivityDate
        dr.Descr = strDescr
        dr.DateChanged = Date.Now
        dr.DateCreated = Date.Now
        dr.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Each joined row is one membership of an organization in an mgrp group. Rows with a company
    ''' name, a positive id2 and a group name become type 0 affiliations on id2.
    ''' </summary>
    Private Sub Add_MGRP()
        Dim dt As New DataTable
        Dim dr As DataRow
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, mgrp.name from mem, mgrpmem, mgrp where mgrpmem.memid = mem.id and mgrpmem.mgrpid = mgrp.id and mem.id <> 1 and mem.isdeleted = 0 order by mem.id"
        mobj_SourceDataAdapter.Fill(dt)
        For Each dr In dt.Rows
            If mobj_ConversionGateway.IFNull(dr.Item("company"), "").ToString.Trim <> "" Then
                ' CInt throws on a blank or non-numeric id2, and this method has no Catch of its
                ' own.
                If CInt(dr.Item("id2").ToString.Trim) > 0 Then
                    If dr.Item("name").ToString.Trim <> "" Then
                        MapAffPro(dr.Item("id2"), dr.Item("name").ToString.Trim, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub MapAddress(ByVal strAddressType As String, ByVal intProfileID As Integer, ByVal strAddressSQL As String, ByVal objAddressKey As Object)

        Dim dt As New DataTable
        Dim dr As DataRow
        SetSourceCommand(strAddressSQL, objAddressKey)
        mobj_SourceDataAdapter.Fill(dt)
        For Each dr In dt.Rows
            If dr.Item("line1").ToString.Trim <> "" And marl_Address.Contains(intProfileID.ToString.Trim + dr.Item("line1").ToString.Trim) = False Then
                marl_Address.Add(intProfileID.ToString.Trim + dr.Item("line1").ToString.Trim)
                Dim drDest As dsProfileAddress.ProfileAddressRow
                drDest = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                Select Case strAddressType.ToUpper
                    Case "BILLING"
                        drDest.AddressTypeID = 4
                    Case "HOME"
                        drDest.AddressTypeID = 3
                    Case "SECONDARY"
                        drDest.AddressTypeID = 6
                        ' Secondary addresses with a first phone also produce a Secondary phone
                        ' row for the same profile.
                        If dr.Item("phone1").ToString.Trim <> "" Then
                            Dim drDestPhone As dsProfilePhone.ProfilePhoneRow
                            drDestPhone = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
                            drDestPhone.ProfileID = intProfileID
                            drDestPhone.Phone = FormatPhone(dr.Item("ac1").ToString.Trim + dr.Item("phone1").ToString.Trim)
                            drDestPhone.PhoneType = "Secondary"
                            drDestPhone.DateCreated = Date.Now
                            drDestPhone.DateChanged = Date.Now
                            mobj_DestTable_ProfilePhone.Rows.Add(drDestPhone)
                        End If
                    Case "WRITE-IN"
                        drDest.AddressTypeID = 12
                End Select
                drDest.Address1 = dr.Item("line1").ToString.Trim
                drDest.Address2 = dr.Item("line2").ToString.Trim
                drDest.AddressType = strAddressType
                drDest.City = dr.Item("city").ToString.Trim
                drDest.Country = ""
                drDest.County = ""
                drDest.DateChanged = Date.Now
                drDest.DateCreated = Date.Now
                drDest.Descr = ""
                ' Start and end dates get the fixed early default date, and the row is never the
                ' profile's default address.
                drDest.EndDate = #1/1/1900#
                drDest.ProfileDefault = False
                drDest.ProfileID = intProfileID
                drDest.StartDate = #1/1/1900#
                drDest.State = dr.Item("state").ToString.Trim
                If Len(dr.Item("zip").ToString.Trim) >= 5 Then
                    drDest.Zip = dr.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(dr.Item("zip").ToString.Trim) > 6 Then
                        drDest.ZipExt = dr.Item("zip").ToString.Trim.Substring(6)
                    Else
                        drDest.ZipExt = ""
                    End If
                Else
                    drDest.Zip = ""
                    drDest.ZipExt = ""
                End If
                mobj_DestTable_ProfileAddress.Rows.Add(drDest)
            End If
        Next
    End Sub

    Private Sub MapMailingPOBOX(ByVal intProfileID As Integer, ByVal SourceRow As DataRow)
        Dim drDest As dsProfileAddress.ProfileAddressRow
        drDest = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        drDest.BeginEdit()
        drDest.AddressTypeID = 2
        drDest.AddressType = "Mailing"
        drDest.Address1 = SourceRow("line2").ToString.Trim
        drDest.Address2 = ""
        drDest.City = SourceRow("city").ToString.Trim
        drDest.Country = ""
        drDest.County = ""
        drDest.DateChanged = Date.Now
        drDest.DateCreated = Date.Now
        drDest.Descr = ""
        drDest.EndDate = #1/1/1900#
        drDest.ProfileDefault = False
        drDest.ProfileID = intProfileID
        drDest.StartDate = #1/1/1900#
        drDest.State = SourceRow("state").ToString.Trim
        If Len(SourceRow("zip").ToString.Trim) >= 5 Then
            drDest.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
            If Len(SourceRow("zip").ToString.Trim) > 6 Then
                drDest.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
            Else
                drDest.ZipExt = ""
            End If
        Else
            drDest.Zip = ""
            drDest.ZipExt = ""
        End If
        drDest.EndEdit()
        mobj_DestTable_ProfileAddress.Rows.Add(drDest)

    End Sub

    ''' <summary>
    ''' Converts one organization's receivable invoices into invoice, line item, payment, payment
    ''' header and adjustment rows, then writes all five tables before returning. Through marl_DOCID
    ''' each invoice document is handled once across the run, and payments and credits are spread
    ''' over its line items in order.
    ''' </summary>
    Private Sub AddTransactions(ByVal SourceRow_Profile As DataRow)
        Dim dtDestInvoice As New dsInvoice.InvoiceDataTable
        Dim dtDestInvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim dtDestInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim dtDestPaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim dtDestAdjustments As New dsAdjustments.AdjustmentsDataTable
        'get headers and detail
        Dim dtTran As New DataTable
        ' Loads invoice debit items whose subledger account is this organization, each carrying
        ' the transaction, its document id and the bill-to snapshot from tadd; only unreversed,
        ' non-deleted transactions with a document id are included.
        SetSourceCommand("select [tran].id as tranid, [tran].type, [tran].date, [tran].docid, item.id as itemid, item.dr, item.glacctid, item.slacctid, item.[desc], " + _
        "(ltrim(rtrim(tadd.fname)) + ' ' + ltrim(rtrim(tadd.lname))) as attention, tadd.company as billtoname, tadd.line1 as billtoaddress1, tadd.line2 as billtoaddress2, " + _
        "tadd.city as billtocity, tadd.state as billtostate, tadd.zip as billtozip, tbat.name as batch " + _
        "from [tran] inner join item on [tran].id = item.tranid left outer join tadd on [tran].id = tadd.tranid " + _
        "left outer join tbat on [tran].batchid = tbat.id where [tran].isdeleted = 0 and item.slacctid = @id and [tran].type = 'A/R Inv' and item.dr > 0 and [tran].docid > 0 and [tran].reversed = 0 and [tran].date >= '1/1/2000'", SourceRow_Profile("id"))
        mobj_SourceDataAdapter.Fill(dtTran)
        Dim drwPmt As DataRow
        Dim dteCheckDate As Date
        For Each drwTran As DataRow In dtTran.Rows
            Dim decAmtPaid As Decimal = 0.0
            Dim decAmtDue As Decimal = 0.0
            Dim decTotalAmt As Decimal = 0.0
            Dim dtPmt As New DataTable
            ' Loads payments applied to this debit item, oldest first.
            SetSourceCommand("select appl.*, item.id, item.[desc], [tran].id, [tran].date from appl inner join item on appl.itemidfrom = item.id inner join [tran] on item.tranid = [tran].id where [tran].isdeleted = 0 and appl.isdeleted = 0 and [tran].type = 'A/R Pmt' and appl.itemidto = @id order by [tran].date", drwTran("itemid"))
            mobj_SourceDataAdapter.Fill(dtPmt)
            Dim strPayNotes As String = ""
            Dim intPayCount As Integer = 1
            Dim strPayDates As String = ""
            ' decAmtPaid totals the payments, dteCheckDate ends as the last payment's date, and
            ' the descriptions and dates are joined into one note, as in 'Check 101, Check 102
            ' Actual Pay Dates:  d1, d2'.
            For Each drwPmt In dtPmt.Rows
                decAmtPaid += drwPmt("amount")
                dteCheckDate = mobj_ConversionGateway.CheckDate(drwPmt("date"), #1/1/1900#)
                If intPayCount = 1 Then
                    strPayNotes = drwPmt("desc").ToString.Trim
                    strPayDates = "Actual Pay Dates:  " & drwPmt("date")
                Else
                    strPayNotes += ", " + drwPmt("desc").ToString.Trim
                    strPayDates = strPayDates + ", " & drwPmt("date")
                End If
                intPayCount += 1
            Next
            Dim strAdjustNotes As String = ""
            Dim decAdjAmt As Decimal = 0.0
            Dim decEffectiveAdjustAmount As Decimal = 0.0
            Dim dteApplyDate As Date = Date.Now
            Dim dtAdj As New DataTable
            ' Credit memo amounts applied to the item are subtracted, which makes decAdjAmt
            ' negative; the last credit date becomes the adjustment date.
            SetSourceCommand("select appl.*, item.id, [tran].id, [tran].date from appl inner join item on appl.itemidfrom = item.id inner join [tran] on item.tranid = [tran].id where [tran].isdeleted = 0 and appl.isdeleted = 0 and [tran].type = 'A/R CrM' and appl.itemidto = @id", drwTran("itemid"))
            mobj_SourceDataAdapter.Fill(dtAdj)
            For Each drwAdj As DataRow In dtAdj.Rows
                decAdjAmt -= drwAdj("amount")
                strAdjustNotes = strAdjustNotes & drwAdj("date") & " "
                dteApplyDate = drwAdj("date")
            Next
            Dim dtDoc As New DataTable
            ' Other debit items on the same document, outside GL account 1, are also subtracted
            ' from decAdjAmt, and their item dates are added to the adjustment notes.
            SetSourceCommand("select [tran].docid, item.id as itemid, item.dr, item.glacctid, item.[desc], item.date as itemdate from [tran] inner join item on [tran].id = item.tranid where [tran].isdeleted = 0 and [tran].type = 'A/R Inv' and item.dr > 0 and item.glacctid <> 1 and [tran].docid = @id", drwTran("docid").ToString.Trim)
            mobj_SourceDataAdapter.Fill(dtDoc)
            For Each drwDoc As DataRow In dtDoc.Rows
                decAdjAmt -= drwDoc("dr")
                strAdjustNotes = strAdjustNotes & mobj_ConversionGateway.CheckDate(drwDoc("itemdate"), #1/1/1900#) & " "
                dteApplyDate = mobj_ConversionGateway.CheckDate(drwDoc("itemdate"), #1/1/1900#)
            Next
            Dim drDestInvoice As dsInvoice.InvoiceRow
            drDestInvoice = dtDestInvoice.NewInvoiceRow
            ' A document is filled and its line items built only the first time its id is seen.
            ' For a repeated document decTotalAmt stays zero, so the unfilled invoice row below is
            ' not added.
            If CInt(drwTran.Item("tranid").ToString.Trim) > 0 And marl_DOCID.Contains(drwTran.Item("docid").ToString.Trim) = False Then
                marl_DOCID.Add(drwTran.Item("docid").ToString.Trim)
                drDestInvoice.ProfileID = SourceRow_Profile("id2").ToString.Trim
                drDestInvoice.InvoiceNum = drwTran("docid")
                drDestInvoice.InvoiceDate = mobj_ConversionGateway.CheckDate(drwTran("date"), #1/1/1900#)
                ' The reference number keeps the source transaction id with a fixed prefix.
                drDestInvoice.ReferenceNum = "CCA TranID " + drwTran("tranid").ToString.Trim
                drDestInvoice.Attention = drwTran("attention").ToString.Trim
                drDestInvoice.Batch_Creation = mobj_ConversionGateway.IFNull(drwTran("batch"), "").ToString.Trim
                drDestInvoice.BillToName = drwTran("billtoname").ToString.Trim
                drDestInvoice.BillToAddress1 = drwTran("billtoaddress1").ToString.Trim
                drDestInvoice.BillToAddress2 = drwTran("billtoaddress2").ToString.Trim
                drDestInvoice.BillToCity = drwTran("billtocity").ToString.Trim
                drDestInvoice.BillToState = drwTran("billtostate").ToString.Trim
                If Len(drwTran("billtozip").ToString.Trim) >= 5 Then
                    drDestInvoice.BillToZip = drwTran("billtozip").ToString.Trim.Substring(0, 5)
                    If Len(drwTran("billtozip").ToString.Trim) > 6 Then
                        drDestInvoice.BillToZipExt = drwTran("billtozip").ToString.Trim.Substring(6)
                    Else
                        drDestInvoice.BillToZipExt = ""
                    End If
                Else
                    drDestInvoice.BillToZip = ""
                    drDestInvoice.BillToZipExt = ""
                End If

                drDestInvoice.DiscountAmount = 0.0
                ' The due date equals the invoice date.
                drDestInvoice.DateDue = drDestInvoice.InvoiceDate
                drDestInvoice.DateCreated = System.DateTime.Now
                drDestInvoice.DateChanged = System.DateTime.Now
                drDestInvoice.ChangedBy = "wc conversion"

                'line items
                Dim dtTranCR As New DataTable
                ' Credit items on the document become line items. Each one consumes a line item id
                ' even when its amount is not positive and the row is skipped.
                SetSourceCommand("select [tran].docid, item.id as itemid, item.cr, item.glacctid, item.[desc], item.date as itemdate, termbeg, termend from [tran] inner join item on [tran].id = item.tranid where [tran].type = 'A/R Inv' and [tran].isdeleted = 0 and item.cr > 0 and [tran].docid = @id", drwTran("docid").ToString.Trim)
                mobj_SourceDataAdapter.Fill(dtTranCR)
                For Each drwCR As DataRow In dtTranCR.Rows
                    Dim drDestInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
                    drDestInvoiceLineItem = dtDestInvoiceLineItem.NewInvoiceLineItemRow
                    Dim decItemAmount As Double = 0.0
                    drDestInvoiceLineItem.LineItemID = mint_InvoiceLineItemID
                    drDestInvoiceLineItem.InvoiceNum = drDestInvoice.InvoiceNum
                    drDestInvoiceLineItem.Descr = drwCR("desc").ToString.Trim
                    ' The item number comes from the revenue item whose credit account equals the
                    ' source GL account id, or 0 when there is none.
                    drDestInvoiceLineItem.ItemNum = GetRevenueItemNum(drwCR("glacctid"))
                    drDestInvoiceLineItem.Item = "CCA ItemID " & CInt(drwCR("itemid"))
                    drDestInvoiceLineItem.Amount = drwCR("cr")
                    decItemAmount = drDestInvoiceLineItem.Amount
                    decTotalAmt += drDestInvoiceLineItem.Amount
                    drDestInvoiceLineItem.UnitPrice = drDestInvoiceLineItem.Amount
                    drDestInvoiceLineItem.Quantity = 1
                    drDestInvoiceLineItem.ApplyDate = mobj_ConversionGateway.CheckDate(drwCR("itemdate"), #1/1/1900#)
                    drDestInvoiceLineItem.ServicePeriod_StartPeriod = mobj_ConversionGateway.CheckDate(drwCR("termbeg"), drDestInvoiceLineItem.ApplyDate)
                    drDestInvoiceLineItem.ServicePeriod_EndPeriod = mobj_ConversionGateway.CheckDate(drwCR("termend"), drDestInvoiceLineItem.ApplyDate)
                    drDestInvoiceLineItem.DateCreated = System.DateTime.Now
                    drDestInvoiceLineItem.DateChanged = System.DateTime.Now
                    drDestInvoiceLineItem.ChangedBy = "wc conversion"
                    If decTotalAmt > 0 And drDestInvoiceLineItem.Amount > 0 Then
                        dtDestInvoiceLineItem.Rows.Add(drDestInvoiceLineItem)
                    End If
                    ' Payments are applied line by line: when more was paid than the item amount,
                    ' the item is paid in full and the rest carries on to later items. With 150
                    ' paid against items of 100 and 80, the first payment is 100 and 50 is left.
                    If decAmtPaid > 0 And decItemAmount > 0 And decTotalAmt > 0 Then
                        Dim drDestInvoicePayments As dsInvoicePayments.InvoicePaymentsRow
                        drDestInvoicePayments = dtDestInvoicePayments.NewInvoicePaymentsRow
                        Dim drDestPaymentHeader As dsPaymentHeader.PaymentHeaderRow
                        drDestPaymentHeader = dtDestPaymentHeader.NewPaymentHeaderRow
                        drDestInvoicePayments.PaymentID = mint_PaymentID
                        drDestInvoicePayments.PaymentHeaderID = drDestInvoicePayments.PaymentID
                        ' The payment type is read from the description of the last row visited by
                        ' the payment loop above: Check, Cash, card names, Bank, otherwise Check.
                        ' For Check, the text from six characters past the word becomes the check
                        ' number.
                        If drwPmt("desc").ToString.Trim.IndexOf("Check") > 0 Then
                            drDestInvoicePayments.PaymentType = "Check"
                            drDestInvoicePayments.PaymentTypeID = 2
                            drDestPaymentHeader.PaymentTypeID = 2
                            If Len(drwPmt("desc").ToString.Trim) > (drwPmt("desc").ToString.Trim.IndexOf("Check") + 6) Then
                                drDestInvoicePayments.CheckNum = drwPmt("desc").ToString.Trim.Substring(drwPmt("desc").ToString.Trim.IndexOf("Check") + 6)
                            Else
                                Dim str As String = drwPmt("desc").ToString.Trim
                            End If
                        ElseIf drwPmt("desc").ToString.Trim.IndexOf("Cash") > 0 Then
                            drDestInvoicePayments.PaymentType = "Cash"
                            drDestInvoicePayments.PaymentTypeID = 1
                        ElseIf drwPmt("desc").ToString.Trim.IndexOf("Visa") > 0 Or drwPmt("desc").ToString.Trim.IndexOf("Master") > 0 Or drwPmt("desc").ToString.Trim.IndexOf("Amex") > 0 Then
                            drDestInvoicePayments.PaymentType = "Credit Card"
                            drDestInvoicePayments.PaymentTypeID = 3
                        ElseIf drwPmt("desc").ToString.Trim.IndexOf("Bank") > 0 Then
                            drDestInvoicePayments.PaymentType = "Bank Draft"
                            drDestInvoicePayments.PaymentTypeID = 5
                        Else
                            drDestInvoicePayments.PaymentTypeID = 2
                            drDestInvoicePayments.PaymentType = "Check"
                        End If
                        drDestInvoicePayments.Refno = "CCA ItemIDTo = " + drwTran("itemid").ToString.Trim
                        drDestInvoicePayments.ProfileID = drDestInvoice.ProfileID
                        ' Notes are cut to 2000 characters.
                        drDestInvoicePayments.Notes = Left((strPayNotes + " " + strPayDates).ToString.Trim, 2000)
                        If decAmtPaid > decItemAmount Then
                            drDestInvoicePayments.Amount = decItemAmount
                            decAmtDue += drDestInvoicePayments.Amount
                            decAmtPaid -= drDestInvoicePayments.Amount
                        Else
                            drDestInvoicePayments.Amount = decAmtPaid
                            decAmtDue += decAmtPaid
                            decAmtPaid -= decAmtDue
                        End If
                        drDestPaymentHeader.Amount = drDestInvoicePayments.Amount
                        decItemAmount -= drDestInvoicePayments.Amount
                        drDestInvoicePayments.InvoiceNumber = drDestInvoice.InvoiceNum
                        drDestInvoicePayments.InvoiceLineItemID = drDestInvoiceLineItem.LineItemID
                        drDestInvoicePayments.PaymentDate = dteCheckDate
                        drDestInvoicePayments.ApplyDate = drDestInvoicePayments.PaymentDate
                        drDestInvoicePayments.DateCreated = System.DateTime.Now
                        drDestInvoicePayments.DateChanged = System.DateTime.Now
                        drDestInvoicePayments.ChangedBy = "wc conversion"
                        dtDestInvoicePayments.Rows.Add(drDestInvoicePayments)

                        'add paymentheader

                        drDestPaymentHeader.PaymentHeaderID = drDestInvoicePayments.PaymentID
                        ' Each payment gets its own header, sharing the payment's id, type,
                        ' profile, amount and date.
                        drDestPaymentHeader.PaymentTypeID = drDestInvoicePayments.PaymentTypeID
                        drDestPaymentHeader.ProfileID = drDestInvoice.ProfileID
                        drDestPaymentHeader.PaymentDate = drDestInvoicePayments.PaymentDate
                        drDestPaymentHeader.ApplyDate = drDestInvoicePayments.PaymentDate
                        drDestPaymentHeader.DateCreated = System.DateTime.Now
                        drDestPaymentHeader.DateChanged = System.DateTime.Now
                        drDestPaymentHeader.ChangedBy = "wc conversion"
                        dtDestPaymentHeader.Rows.Add(drDestPaymentHeader)

                        mint_PaymentID += 1
                    End If
                    ' Adjustments reduce what remains of the item after payments. With decAdjAmt
                    ' at -30 and 20 left on the item, -30 is below -20, so the adjustment is -20,
                    ' decAdjAmt becomes -10 and the item is fully settled.
                    If decAdjAmt <> 0.0 And decItemAmount <> 0.0 And decTotalAmt > 0 Then
                        Dim drDestAdjustments As dsAdjustments.AdjustmentsRow
                        drDestAdjustments = dtDestAdjustments.NewAdjustmentsRow
                        drDestAdjustments.AdjustmentID = mint_AdjustmentID
                        drDestAdjustments.AdjustmentTypeID = 1
                        drDestAdjustments.AdjustmentType = "CCA A/R WrO"
                        drDestAdjustments.InvoiceNum = drDestInvoice.InvoiceNum
                        drDestAdjustments.InvoiceLineItemID = drDestInvoiceLineItem.LineItemID
                        drDestAdjustments.ReferenceNum = "CCA ItemIDTo = " + drwTran("itemid").ToString.Trim
                        drDestAdjustments.ProfileID = drDestInvoice.ProfileID
                        If decAdjAmt < (decItemAmount * -1) Then
                            drDestAdjustments.AdjustmentAmount = -decItemAmount
                            decEffectiveAdjustAmount += drDestAdjustments.AdjustmentAmount
                            decAdjAmt -= drDestAdjustments.AdjustmentAmount

                        Else
                            drDestAdjustments.AdjustmentAmount = decAdjAmt
                            decEffectiveAdjustAmount += decAdjAmt
                            decAdjAmt = decAdjAmt - decEffectiveAdjustAmount

                        End If
                        decItemAmount += drDestAdjustments.AdjustmentAmount
                        drDestAdjustments.AdjustmentDate = dteApplyDate
                        drDestAdjustments.ApplyDate = drDestAdjustments.AdjustmentDate
                        drDestAdjustments.Descr = "CCA Adjustment Dates " + strAdjustNotes
                        drDestAdjustments.DateCreated = System.DateTime.Now
                        drDestAdjustments.DateChanged = System.DateTime.Now
                        drDestAdjustments.ChangedBy = "wc conversion"
                        dtDestAdjustments.Rows.Add(drDestAdjustments)
                        mint_AdjustmentID += 1
                    End If
                    ' The line item id advances for every credit row, whether or not the row was
                    ' added.
                    mint_InvoiceLineItemID += 1
                Next

            End If

            'Commit invoice
            drDestInvoice.AmountPaid = decAmtDue
            ' AmountPaid is the total applied to line items and TotalCost the sum of line item
            ' amounts; invoices with a zero total are dropped.
            drDestInvoice.TotalCost = decTotalAmt
            If drDestInvoice.TotalCost > 0 Then
                dtDestInvoice.Rows.Add(drDestInvoice)
            End If

        Next

        'Commit to database
        If dtDestInvoice.Rows.Count > 0 Then
            ' The first call for each table passes True and every later call passes False, driven
            ' by the class-level flags; the same pattern repeats for the four tables below.
            Dim bolNewTable As Boolean = False
            If mbol_FirstInvoiceInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulateInvoiceTable(dtDestInvoice, bolNewTable, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If

        If dtDestInvoiceLineItem.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstInvoiceLineItemInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(dtDestInvoiceLineItem, bolNewTable, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If

        If dtDestInvoicePayments.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstInvoicePaymentInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(dtDestInvoicePayments, bolNewTable, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If

        If dtDestPaymentHeader.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstPaymentHeaderInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulatePaymentHeaderTable(dtDestPaymentHeader, bolNewTable, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If

        If dtDestAdjustments.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstAdjustmentInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulateAdjustmentsTable(dtDestAdjustments, bolNewTable, True, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If

    End Sub


    ''' <summary>
    ''' Turns P-type accounts whose id2 starts with 'R.' into revenue items, each with a matching
    ''' account row. ItemNum advances for every source row, skipped ones included, so numbers follow
    ''' source order. Titles containing 'Dues' (case-sensitive) are flagged as dues types.
    ''' </summary>
    Private Sub AddRevenueItem()
        Dim dtGL As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from acct where isdeleted = 0 and type = 'P' and id2 like 'R.%'"
        mobj_SourceDataAdapter.Fill(dtGL)
        Dim intItemNum As Integer = 1
        Dim drwGL As DataRow
        For Each drwGL In dtGL.Rows
            If drwGL.Item("id").ToString.Trim <> "" Then
                Dim drDest As DsRevenueItems.RevenueItemsRow
                drDest = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                Dim drAccountDest As dsAccounts1.AccountsRow
                drAccountDest = mobj_DestTable_Accounts.NewAccountsRow
                drDest.ItemNum = intItemNum
                drDest.ItemName = drwGL.Item("title").ToString.Trim
                drDest.Descr = drDest.ItemName
                drAccountDest.Descr = drDest.ItemName
                ' CreditAccount holds the source account id, which GetRevenueItemNum and
                ' GetRevenueItemDesc later match against an invoice item's glacctid.
                drDest.CreditAccount = drwGL.Item("id").ToString.Trim
                drAccountDest.AccountNum = drDest.CreditAccount
                drAccountDest.CheckbookID = 0
                drAccountDest.AccountingPackageID = 0
                drDest.GLAccountNum = drwGL.Item("id2").ToString.Trim
                drDest.AccountingPackageID = 0
                If drDest.ItemName.ToString.Trim.IndexOf("Dues") >= 0 Then
                    drDest.DuesType = True
                Else
                    drDest.DuesType = False
                End If
                drDest.DateCreated = System.DateTime.Now
                drDest.DateChanged = System.DateTime.Now
                mobj_DestTable_RevenueItem.Rows.Add(drDest)
                mobj_DestTable_Accounts.Rows.Add(drAccountDest)
            End If
            intItemNum += 1
        Next

        ' Both tables are written immediately, before any organization is mapped.
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        mobj_ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Linear search of the revenue items by credit account; the first match's item number is
    ''' returned, or 0 when nothing matches.
    ''' </summary>
    Private Function GetRevenueItemNum(ByVal strGLAcct As String) As Integer
        Dim intCounter As Integer
        Dim strReturn As Integer = 0
        For intCounter = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows.Item(intCounter).Item("creditaccount").ToString.Trim = strGLAcct.Trim Then
                strReturn = mobj_DestTable_RevenueItem.Rows.Item(intCounter).Item("itemnum")
                Exit For
            End If
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Same search as GetRevenueItemNum, returning the description, or an empty string when nothing
    ''' matches.
    ''' </summary>
    Private Function GetRevenueItemDesc(ByVal strGLAcct As String) As String
        Dim intCounter As Integer
        Dim strReturn As String = ""
        For intCounter = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows.Item(intCounter).Item("creditaccount").ToString.Trim = strGLAcct.Trim Then
                strReturn = mobj_DestTable_RevenueItem.Rows.Item(intCounter).Item("descr")
                Exit For
            End If
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Copies staff into users, deriving the user name from the first initial plus the last name
    ''' when both names are present, then appends two fixed accounts and writes the table.
    ''' </summary>
    Private Sub AddUsers()
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from staf where isdeleted = 0 and id > 1"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Users)
        Dim drwStaf As DataRow
        For Each drwStaf In mobj_SourceTable_Users.Rows
            Dim drDest As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
            ' Staff missing either name keep UserName unset but still get a user row with the full
            ' name.
            If mobj_ConversionGateway.IFNull(drwStaf("fname"), "").ToString.Trim <> "" AndAlso mobj_ConversionGateway.IFNull(drwStaf("lname"), "").ToString.Trim <> "" Then
                If drwStaf("fname").ToString.Trim.Length > 0 Then
                    drDest.UserName = drwStaf("fname").ToString.Trim.Substring(0, 1) + drwStaf("lname").ToString.Trim
                Else
                    drDest.UserName = drwStaf("lname").ToString.Trim
                End If
            End If
            drDest.FullName = drwStaf("fname").ToString.Trim + " " + drwStaf("lname").ToString.Trim
            drDest.DateCreated = System.DateTime.Now
            drDest.DateChanged = System.DateTime.Now
            drDest.Inactive = False
            ' UserNum keeps the source staff id.
            drDest.UserNum = drwStaf("id").ToString.Trim
            drDest.ProfileId = 0
            mobj_DestTable_Users.Rows.Add(drDest)
        Next

        ' Two fixed accounts follow the staff users, numbered 2 and 1, both active and linked to
        ' no profile.
        Dim drwAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        drwAdmin.UserName = "admin"
        drwAdmin.Pass = "admin"
        drwAdmin.FullName = "Temporary Admin Account - INACTIVATE"
        drwAdmin.DateCreated = System.DateTime.Now
        drwAdmin.DateChanged = System.DateTime.Now
        drwAdmin.Inactive = False
        drwAdmin.UserNum = 2
        drwAdmin.ProfileId = 0
        mobj_DestTable_Users.Rows.Add(drwAdmin)

        Dim drwWBL As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        drwWBL.UserName = "wlcadmin"
        drwWBL.Pass = "SUPPORT_PASSWORD_PLACEHOLDER"
        drwWBL.FullName = "Belbenix Support Account"
        drwWBL.DateCreated = System.DateTime.Now
        drwWBL.DateChanged = System.DateTime.Now
        drwWBL.Inactive = False
        drwWBL.UserNum = 1
        drwWBL.ProfileId = 0
        mobj_DestTable_Users.Rows.Add(drwWBL)

        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Removes dashes and spaces, then formats by digit count: more than 10 gives '(123) 456-7890
    ''' rest', exactly 10 gives '(123) 456-7890', and exactly 7 gets the fixed '(501) ' area code;
    ''' any other length is returned unformatted. Each check sees the previous result, and a
    ''' formatted result never has 10 or 7 characters, so only one format applies.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone) As String
        'strip -
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If
        'strip spaces
        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If
        If strPhone.ToString.Trim.Length > 10 Then
            strPhone = "(" + Left(strPhone, 3) + ") " + Mid(strPhone, 4, 3) + "-" + Mid(strPhone, 7, 4) + " " + Mid(strPhone, 11)
        End If
        If strPhone.ToString.Trim.Length = 10 Then
            strPhone = "(" + Left(strPhone, 3) + ") " + Mid(strPhone, 4, 3) + "-" + Mid(strPhone, 7)
        End If
        If strPhone.ToString.Trim.Length = 7 Then
            strPhone = "(501) " + Left(strPhone, 3) + "-" + Mid(strPhone, 4)
        End If
        Return strPhone
    End Function

    ''' <summary>
    ''' Adds one contact row for each non-deleted contact of a non-deleted organization, with the
    ''' staff member's name as Contactee and the company, or else the file-by name, as TalkedWith.
    ''' The table is written immediately so AddContactType can read it back.
    ''' </summary>
    Private Sub AddContact()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select cont.*, conttype.*, mem.id2, mem.company, mem.fileby, (LTRIM(RTRIM(staf.fname)) + ' ' + LTRIM(RTRIM(staf.lname))) as username from cont inner join mem on cont.memid = mem.id left outer join conttype on cont.typeid = conttype.id left outer join staf on cont.stafid = staf.id where cont.isdeleted = 0 and mem.isdeleted = 0"
            mobj_SourceTable_Contact.Clear()
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Contact)

            For Each drwRecord As DataRow In mobj_SourceTable_Contact.Rows
                Dim drDest As dsContact.ContactRow = mobj_DestTable_Contact.NewContactRow
                drDest.ProfileId = drwRecord("id2")
                ' A null contact date becomes the current time, and the contact type description
                ' doubles as the subject.
                drDest.ContactDate = mobj_ConversionGateway.IFNull(drwRecord("date"), Date.Now)
                drDest.ContactType = mobj_ConversionGateway.IFNull(drwRecord("desc"), "")
                drDest.Descr = mobj_ConversionGateway.IFNull(drwRecord("notes"), "")
                drDest.DateCreated = Date.Now
                drDest.DateChanged = Date.Now
                drDest.ReminderDate = #1/1/1900#
                drDest.Contactee = mobj_ConversionGateway.IFNull(drwRecord("username"), "")
                If mobj_ConversionGateway.IFNull(drwRecord("company"), "").ToString.Trim <> "" Then
                    drDest.TalkedWith = drwRecord("company").ToString.Trim
                Else
                    drDest.TalkedWith = mobj_ConversionGateway.IFNull(drwRecord("fileby"), "").ToString.Trim
                End If
                drDest.Subject = mobj_ConversionGateway.IFNull(drwRecord("desc"), "")
                mobj_DestTable_Contact.Rows.Add(drDest)
            Next
            mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each referral becomes its own summary row with count 1, first and last referral both equal
    ''' to the inquiry date, and the inquiry type as ReferralType. AddReferralType later reads the
    ''' distinct types back from the destination.
    ''' </summary>
    Private Sub AddReferralSummary()
        Try
            Dim dtSource As New DataTable
            Dim dtDest As New dsReferralSummary.ReferralSummaryDataTable
            Dim drDest As dsReferralSummary.ReferralSummaryRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.id2, i.date, itype.[desc], i.date as firstreferral, i.date as lastreferral, 1 as referralcount, i.notes " + _
            "from refer, mem, inq as i, itype where mem.isdeleted = 0 and memid = mem.id and refer.inqid = i.id and i.typeid = itype.id"
            mobj_SourceDataAdapter.Fill(dtSource)
            Dim drwSource As DataRow
            For Each drwSource In dtSource.Rows
                drDest = dtDest.NewRow
                drDest.ProfileID = drwSource("id2").ToString.Trim
                ' A null date is replaced with the default date text before CDate converts it.
                drDest.ReferralDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("date"), "1/1/1900")), #1/1/1900#)
                drDest.ReferralType = drwSource("desc").ToString.Trim
                drDest.ReferralCount = drwSource("referralcount").ToString.Trim
                drDest.FirstReferralDateTime = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("firstreferral"), "1/1/1900")), #1/1/1900#)
                drDest.LastReferralDateTime = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("lastreferral"), "1/1/1900")), #1/1/1900#)
                drDest.ReferralNotes = drwSource("notes").ToString.Trim
                dtDest.Rows.Add(drDest)
            Next
            mobj_ConversionGateway.PopulateReferralSummaryTable(dtDest, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the distinct non-empty contact types already written to the destination contact table
    ''' and replaces the contacttype table with them in one transaction: truncate, then bulk copy. A
    ''' failure in either step rolls both back.
    ''' </summary>
    Private Sub AddContactType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try
            Dim sqlConn As SqlConnection
            Dim dtSource As New DataTable
            sqlConn = New SqlConnection(Me.mstr_DestinationConnectionString)
            sqlConn.Open()
            Dim sdaSource As New SqlDataAdapter
            sdaSource.SelectCommand = New SqlCommand
            sdaSource.SelectCommand.Connection = sqlConn
            ' Column order matters, because with no column mappings SqlBulkCopy pairs source and
            ' destination columns by position.
            sdaSource.SelectCommand.CommandText = "select contacttype, contacttype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct contacttype from contact where contacttype <> '') as con"
            sdaSource.Fill(dtSource)

            Dim sqlTran As SqlTransaction
            Dim sqlccDeleteCommand As SqlCommand
            sqlccDeleteCommand = New SqlCommand
            If sqlConn.State = ConnectionState.Closed Then
                sqlConn.Open()
            End If
            ' The truncate and the bulk copy both enlist in this transaction, so readers never see
            ' an emptied table without its new rows committed.
            sqlTran = sqlConn.BeginTransaction
            Try
                If blnDeleteRecord = True Then
                    'delete all records in target table
                    sqlccDeleteCommand.Transaction = sqlTran
                    sqlccDeleteCommand.Connection = sqlConn
                    sqlccDeleteCommand.CommandText = "truncate table contacttype"
                    sqlccDeleteCommand.ExecuteNonQuery()
                End If
                'bulk copy records into target table

                Dim sqlcBulkeCopyOptions As SqlBulkCopyOptions
                sqlcBulkeCopyOptions = SqlBulkCopyOptions.Default


                Dim sqlcBulkCopy As SqlBulkCopy
                sqlcBulkCopy = New SqlBulkCopy(sqlConn, sqlcBulkeCopyOptions, sqlTran)
                Dim sqlccMapping As New SqlBulkCopyColumnMapping

                Try
                    ' A timeout of 0 lets the bulk copy run without a time limit.
                    sqlcBulkCopy.BulkCopyTimeout = 0
                    sqlcBulkCopy.DestinationTableName = "contacttype"
                    sqlcBulkCopy.ColumnMappings.Clear()

                    sqlcBulkCopy.WriteToServer(dtSource)

                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" + vbNewLine + ex.Message)
                Finally
                    sqlcBulkCopy.Close()
                End Try

                'commit destination table

                sqlTran.Commit()
                sqlConn.Close()
            Catch ex As Exception
                ' Undoes the truncate as well as any partial copy.
                sqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as AddContactType, fed by the distinct referral types just written by
    ''' AddReferralSummary; it must run after that method to see any types.
    ''' </summary>
    Private Sub AddReferralType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try
            Dim sqlConn As SqlConnection
            Dim dtSource As New DataTable
            Dim dtDest As New DataTable
            sqlConn = New SqlConnection(Me.mstr_DestinationConnectionString)
            sqlConn.Open()
            Dim sdaSource As New SqlDataAdapter
            sdaSource.SelectCommand = New SqlCommand
            sdaSource.SelectCommand.Connection = sqlConn
            ' The selected columns must follow the referraltype table's column order, since the
            ' bulk copy maps them by position.
            sdaSource.SelectCommand.CommandText = "select referraltype, referraltype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct referraltype from referralsummary where referraltype <> '') as reff"
            sdaSource.Fill(dtSource)

            Dim sqlTran As SqlTransaction
            Dim sqlccDeleteCommand As SqlCommand
            sqlccDeleteCommand = New SqlCommand
            If sqlConn.State = ConnectionState.Closed Then
                sqlConn.Open()
            End If
            sqlTran = sqlConn.BeginTransaction
            Try
                If blnDeleteRecord = True Then
                    'delete all records in target table
                    sqlccDeleteCommand.Transaction = sqlTran
                    sqlccDeleteCommand.Connection = sqlConn
                    sqlccDeleteCommand.CommandText = "truncate table referraltype"
                    sqlccDeleteCommand.ExecuteNonQuery()
                End If
                'bulk copy records into target table

                Dim sqlcBulkeCopyOptions As SqlBulkCopyOptions
                sqlcBulkeCopyOptions = SqlBulkCopyOptions.Default


                Dim sqlcBulkCopy As SqlBulkCopy
                sqlcBulkCopy = New SqlBulkCopy(sqlConn, sqlcBulkeCopyOptions, sqlTran)
                Dim sqlccMapping As New SqlBulkCopyColumnMapping

                Try
                    sqlcBulkCopy.BulkCopyTimeout = 0
                    sqlcBulkCopy.DestinationTableName = "referraltype"
                    sqlcBulkCopy.ColumnMappings.Clear()

                    sqlcBulkCopy.WriteToServer(dtSource)

                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" + vbNewLine + ex.Message)
                Finally
                    sqlcBulkCopy.Close()
                End Try

                'commit destination table

                sqlTran.Commit()
                sqlConn.Close()
            Catch ex As Exception
                sqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a committee once per source committee id, with a type 4 affiliation of the same name,
    ''' so later AffPro rows naming the committee have a matching code. The dates cover the current
    ''' calendar year.
    ''' </summary>
    Private Sub AddCommittee(ByVal SourceRow_Committee As DataRow)
        Try
            ' FindByCommitteeID uses the typed table's key, so a committee reached through several
            ' reps is added only once.
            If mobj_DestTable_Committee.FindByCommitteeID(SourceRow_Committee("committeeid")) IsNot Nothing Then Exit Sub
            If mobj_ConversionGateway.IFNull(SourceRow_Committee.Item("name"), "").ToString.Trim <> "" Then
                Dim drCommittee As DsCommittee.CommitteeRow
                drCommittee = mobj_DestTable_Committee.NewCommitteeRow
                drCommittee.CommitteeID = SourceRow_Committee.Item("committeeid")
                drCommittee.Name = SourceRow_Committee.Item("name")
                ' The affiliation code is cut to 254 characters, while the committee name is kept
                ' whole.
                drCommittee.AffCode = Left(SourceRow_Committee.Item("name"), 254)
                drCommittee.Active = True
                drCommittee.OnGoing = True
                drCommittee.DateCreated = System.DateTime.Now
                drCommittee.DateChanged = System.DateTime.Now
                drCommittee.ChangedBy = "wc conversion"
                drCommittee.StartDate = CDate("1/1/" + System.DateTime.Now.Year.ToString)
                drCommittee.EndDate = CDate("12/31/" + System.DateTime.Now.Year.ToString)
                drCommittee.Notes = SourceRow_Committee("notes")
                Dim drAffiliation As dsAffiliation1.AffiliationRow
                drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = SourceRow_Committee("name")
                drAffiliation.Descr = SourceRow_Committee("name")
                drAffiliation.AffCodeTypeID = 4
                mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                mobj_DestTable_Committee.Rows.Add(drCommittee)
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the current rep, identified by mint_RepID, as an active committee member tied to the
    ''' organization's profile id. It also adds an AffPro row for the committee name directly,
    ''' without going through MapAffPro, so marl_Aff is not consulted.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal SourceRow_CommitteeMember As DataRow, ByVal intOrgProfileId As Integer)
        Try

            If IsDBNull(SourceRow_CommitteeMember.Item("committeeid")) = False Then
                Dim drCommitteeMember As DsCommitteeMember.CommitteeMemberRow
                drCommitteeMember = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                drCommitteeMember.CommitteeMemberID = mint_CommitteeMemberID
                drCommitteeMember.CommitteeID = SourceRow_CommitteeMember.Item("committeeid")
                drCommitteeMember.ProfileID = mint_RepID
                drCommitteeMember.OrgProfileID = intOrgProfileId
                drCommitteeMember.MemberSince = Date.Now
                drCommitteeMember.Active = True
                drCommitteeMember.DateChanged = System.DateTime.Now
                drCommitteeMember.DateCreated = System.DateTime.Now
                drCommitteeMember.ChangedBy = "wc conversion"

                Dim drAffPro As DsAffPro.AffProRow
                drAffPro = mobj_DestTable_AffPro.NewAffProRow
                drAffPro.AffCode = Left(SourceRow_CommitteeMember.Item("name").ToString.Trim, 254)
                drAffPro.ProfileID = mint_RepID
                mobj_DestTable_AffPro.Rows.Add(drAffPro)

                mobj_DestTable_CommitteeMember.Rows.Add(drCommitteeMember)
                ' Advances the shared committee member id only when a row was actually added.
                mint_CommitteeMemberID += 1
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one event list row and one price row per named source event and writes both tables.
    ''' The price row reuses the event id as its own id, which is what the sign-up helpers rely on
    ''' when they set EventPriceID to EventID.
    ''' </summary>
    Private Function AddEventList()
        Dim dtSource As New DataTable
        Dim dtDest As New dsEventList.EventListDataTable
        Dim dtEventPrice As New dsEventPrice.EventPriceDataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select e.id, fromdate, thrudate, i.name, i.[desc], location from evt e, evtinfo i where e.evtinfoid = i.id and i.name <> ''"
        mobj_SourceDataAdapter.Fill(dtSource)
        Dim drwSource As DataRow
        For Each drwSource In dtSource.Rows
            Dim drNew As dsEventList.EventListRow = dtDest.NewRow
            drNew.EventId = drwSource("id")
            drNew.EventName = mobj_ConversionGateway.IFNull(drwSource("name"), "").ToString.Trim
            drNew.EventDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("fromdate"), "1/1/1900")), #1/1/1900#)
            ' An end date not after the default date falls back to the start date.
            If mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("thrudate"), "1/1/1900")), CDate("1/1/1900")) > CDate("1/1/1900") Then
                drNew.EventEndDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(drwSource("thrudate"), "1/1/1900")), #1/1/1900#)
            Else
                drNew.EventEndDate = drNew.EventDate
            End If
            drNew.Descr = mobj_ConversionGateway.IFNull(drwSource("desc"), "").ToString.Trim
            drNew.Location = mobj_ConversionGateway.IFNull(drwSource("location"), "").ToString.Trim
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            ' Events already started are closed, and registration is disabled for them.
            drNew.Closed = IIf(drNew.EventDate < Date.Now, True, False)
            drNew.DisableRegistration = drNew.Closed

            dtDest.Rows.Add(drNew)

            Dim drNewEventPrice As dsEventPrice.EventPriceRow = dtEventPrice.NewRow
            drNewEventPrice.EventID = drNew.EventId
            drNewEventPrice.EventPriceID = drNew.EventId
            drNewEventPrice.DateChanged = System.DateTime.Now
            drNewEventPrice.DateCreated = System.DateTime.Now
            drNewEventPrice.ItemNum = 2
            drNewEventPrice.Descr = drNew.EventName
            drNewEventPrice.AttendeesForItem = 1

            dtEventPrice.Rows.Add(drNewEventPrice)
        Next

        dtSource.Dispose()

        'Commit to database
        If dtDest.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventListTable(dtDest, True, True, Nothing)
        End If
        If dtEventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(dtEventPrice, True, True, Nothing)
        End If


    End Function

    ''' <summary>
    ''' Turns one rep's event registrations into sign-up and attendee rows and writes them on each
    ''' call. The sign-up is charged to the organization when intOrgID is positive, otherwise to the
    ''' rep.
    ''' </summary>
    Private Sub AddEventHistory(ByVal intRepID As Integer, ByVal intOrgID As Integer)
        Dim dtDestEventsignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim dtEventAttendees As New dsEventAttendees.EventAttendeesDataTable
        Dim dtSource As New DataTable
        ' The rep id is concatenated into the SQL instead of using SetSourceCommand; it is an
        ' Integer, so only digits reach the text.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from ereg where isdeleted = 0 and repid = " + CStr(intRepID)
        mobj_SourceDataAdapter.Fill(dtSource)
        Dim drwSource As DataRow
        For Each drwSource In dtSource.Rows
            Dim drNew As dsEventSignUps.EventSignUpsRow = dtDestEventsignUps.NewEventSignUpsRow
            ' The source id2 becomes both the sign-up id and the attendee id, keeping the two rows
            ' paired one to one.
            drNew.EventSignUpID = drwSource("id2")
            drNew.EventID = mobj_ConversionGateway.IFNull(drwSource("evtid"), 0)
            drNew.ProfileID = IIf(intOrgID > 0, intOrgID, mint_RepID)
            drNew.OrgProfileID = intOrgID
            drNew.FName = Left(mobj_ConversionGateway.IFNull(drwSource("fname"), "").ToString.Trim, 254)
            drNew.LName = Left(mobj_ConversionGateway.IFNull(drwSource("lname"), "").ToString.Trim, 254)
            drNew.OrgName = mobj_ConversionGateway.IFNull(drwSource("company"), "").ToString.Trim
            ' The price id equals the event id, matching the price rows created by AddEventList.
            drNew.EventPriceID = drNew.EventID
            drNew.Quantity = 1
            ' The phone is area code and number joined by a dash without further formatting.
            drNew.Phone = mobj_ConversionGateway.IFNull(drwSource("ac1"), "") & "-" & mobj_ConversionGateway.IFNull(drwSource("phone1"), "")
            drNew.Email = Left(mobj_ConversionGateway.IFNull(drwSource("email"), ""), 254).ToString.Trim
            drNew.Address1 = Left(mobj_ConversionGateway.IFNull(drwSource("line1"), "").ToString.Trim, 254)
            drNew.Address2 = Left(mobj_ConversionGateway.IFNull(drwSource("line2"), "").ToString.Trim, 254)
            drNew.City = Left(mobj_ConversionGateway.IFNull(drwSource("city"), "").ToString.Trim, 254)
            drNew.State = Left(mobj_ConversionGateway.IFNull(drwSource("state"), "").ToString.Trim, 50)
            Dim strZip As String = ""
            strZip = mobj_ConversionGateway.IFNull(drwSource("zip").ToString.Trim, "")
            If Len(strZip) >= 5 Then
                drNew.Zip = strZip.Substring(0, 5)
                If Len(strZip) > 6 Then
                    drNew.ZipExt = strZip.Substring(6)
                Else
                    drNew.ZipExt = ""
                End If
            Else
                drNew.Zip = ""
                drNew.ZipExt = ""
            End If
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            drNew.ReminderType = ""
            dtDestEventsignUps.Rows.Add(drNew)

            Dim drNewAttendee As dsEventAttendees.EventAttendeesRow = dtEventAttendees.NewEventAttendeesRow
            drNewAttendee.AttendeeID = drNew.EventSignUpID
            drNewAttendee.EventSignUpID = drNew.EventSignUpID
            ' The attendee is always the current rep, even when the sign-up is charged to the
            ' organization.
            drNewAttendee.ProfileID = mint_RepID
            drNewAttendee.EventID = drNew.EventID
            drNewAttendee.Attended = True
            drNewAttendee.Email = drNew.Email
            drNewAttendee.Phone = drNew.Phone
            drNewAttendee.Address1 = drNew.Address1
            drNewAttendee.Address2 = drNew.Address2
            drNewAttendee.City = drNew.City
            drNewAttendee.State = drNew.State
            drNewAttendee.Zip = drNew.Zip
            drNewAttendee.ZipExt = drNew.ZipExt
            drNewAttendee.Attended = True

            drNewAttendee.FName = Left(drNew.FName, 100)
            drNewAttendee.LName = Left(drNew.LName, 100)
            drNewAttendee.Prefix = Left(mobj_ConversionGateway.IFNull(drwSource("prefix"), "").ToString.Trim, 10)
            drNewAttendee.Suffix = Left(mobj_ConversionGateway.IFNull(drwSource("suffix"), "").ToString.Trim, 10)
            drNewAttendee.OrgName = drNew.OrgName


            dtEventAttendees.Rows.Add(drNewAttendee)
        Next

        dtSource.Dispose()

        'Commit to database
        If dtDestEventsignUps.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstEventSignUpsInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            ' Sign-ups and attendees share one first-insert flag, so both tables get the same
            ' new-table argument.
            mobj_ConversionGateway.PopulateEventSignUpsTable(dtDestEventsignUps, bolNewTable, False, Nothing)
            mobj_ConversionGateway.PopulateEventAttendeesTable(dtEventAttendees, bolNewTable, False, Nothing)
            mbol_FirstEventSignUpsInsert = False
            dtDestEventsignUps.Clear()
            dtEventAttendees.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Applies the same mapping as AddEventHistory to registrations with repid 0, leaving the
    ''' sign-up profile and organization ids at 0 while the attendee still takes mint_RepID. It
    ''' shares the first-insert flag with AddEventHistory, so whichever runs first passes True.
    ''' </summary>
    Private Sub AddEventHistoryNoRepID()
        Dim dtDestEventsignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim dtEventAttendees As New dsEventAttendees.EventAttendeesDataTable
        Dim dtSource As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from ereg where repid = 0"
        mobj_SourceDataAdapter.Fill(dtSource)
        Dim drwSource As DataRow
        For Each drwSource In dtSource.Rows
            Dim drNew As dsEventSignUps.EventSignUpsRow = dtDestEventsignUps.NewEventSignUpsRow
            drNew.EventSignUpID = drwSource("id2")
            drNew.EventID = mobj_ConversionGateway.IFNull(drwSource("evtid"), 0)
            drNew.ProfileID = 0
            drNew.OrgProfileID = 0
            drNew.FName = Left(mobj_ConversionGateway.IFNull(drwSource("fname"), "").ToString.Trim, 254)
            drNew.LName = Left(mobj_ConversionGateway.IFNull(drwSource("lname"), "").ToString.Trim, 254)
            drNew.OrgName = mobj_ConversionGateway.IFNull(drwSource("company"), "").ToString.Trim
            drNew.EventPriceID = drNew.EventID
            drNew.Quantity = 1
            drNew.Phone = mobj_ConversionGateway.IFNull(drwSource("ac1"), "") & "-" & mobj_ConversionGateway.IFNull(drwSource("phone1"), "")
            drNew.Email = Left(mobj_ConversionGateway.IFNull(drwSource("email"), ""), 254).ToString.Trim
            drNew.Address1 = Left(mobj_ConversionGateway.IFNull(drwSource("line1"), "").ToString.Trim, 254)
            drNew.Address2 = Left(mobj_ConversionGateway.IFNull(drwSource("line2"), "").ToString.Trim, 254)
            drNew.City = Left(mobj_ConversionGateway.IFNull(drwSource("city"), "").ToString.Trim, 254)
            drNew.State = Left(mobj_ConversionGateway.IFNull(drwSource("state"), "").ToString.Trim, 50)
            Dim strZip As String = ""
            strZip = mobj_ConversionGateway.IFNull(drwSource("zip").ToString.Trim, "")
            If Len(strZip) >= 5 Then
                drNew.Zip = strZip.Substring(0, 5)
                If Len(strZip) > 6 Then
                    drNew.ZipExt = strZip.Substring(6)
                Else
                    drNew.ZipExt = ""
                End If
            Else
                drNew.Zip = ""
                drNew.ZipExt = ""
            End If
            drNew.DateCreated = System.DateTime.Now
            drNew.DateChanged = System.DateTime.Now
            drNew.ReminderType = ""
            dtDestEventsignUps.Rows.Add(drNew)

            Dim drNewAttendee As dsEventAttendees.EventAttendeesRow = dtEventAttendees.NewEventAttendeesRow
            drNewAttendee.AttendeeID = drNew.EventSignUpID
            drNewAttendee.EventSignUpID = drNew.EventSignUpID
            drNewAttendee.ProfileID = mint_RepID
            drNewAttendee.EventID = drNew.EventID
            drNewAttendee.Attended = True
            drNewAttendee.Email = drNew.Email
            drNewAttendee.Phone = drNew.Phone
            drNewAttendee.Address1 = drNew.Address1
            drNewAttendee.Address2 = drNew.Address2
            drNewAttendee.City = drNew.City
            drNewAttendee.State = drNew.State
            drNewAttendee.Zip = drNew.Zip
            drNewAttendee.ZipExt = drNew.ZipExt
            drNewAttendee.Attended = True

            drNewAttendee.FName = Left(drNew.FName, 100)
            drNewAttendee.LName = Left(drNew.LName, 100)
            drNewAttendee.Prefix = Left(mobj_ConversionGateway.IFNull(drwSource("prefix"), "").ToString.Trim, 10)
            drNewAttendee.Suffix = Left(mobj_ConversionGateway.IFNull(drwSource("suffix"), "").ToString.Trim, 10)
            drNewAttendee.OrgName = drNew.OrgName


            dtEventAttendees.Rows.Add(drNewAttendee)
        Next

        dtSource.Dispose()

        'Commit to database
        If dtDestEventsignUps.Rows.Count > 0 Then
            Dim bolNewTable As Boolean = False
            If mbol_FirstEventSignUpsInsert = True Then
                bolNewTable = True
            Else
                bolNewTable = False
            End If
            mobj_ConversionGateway.PopulateEventSignUpsTable(dtDestEventsignUps, bolNewTable, False, Nothing)
            mobj_ConversionGateway.PopulateEventAttendeesTable(dtEventAttendees, bolNewTable, False, Nothing)
            mbol_FirstEventSignUpsInsert = False
            dtDestEventsignUps.Clear()
            dtEventAttendees.Clear()
        End If

    End Sub
End Class
