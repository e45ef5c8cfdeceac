' Converts organizations, their contacts and related history from a source database read over OLE
' DB into typed destination tables, which a conversion gateway writes to a SQL Server database.
' The caller sets both connection strings, then calls InitializeConversion and SetStatusMessage,
' then RunConversion. RunConversion loads lookup data first (contact history, revenue items,
' listing categories, listings, committees), then walks the selected organizations, mapping each
' one and its named contacts through MapProfileDataRow and its financial history through
' AddTransactions. Lists, hashtables and running ID counters held in fields are shared by all
' methods, so the call order inside RunConversion matters. Some rows are written per organization
' as they are built, others are collected and written in one pass after the loop, and direct SQL
' deletes at the end remove listing, contact and event rows that no longer match a profile or
' event.
Imports System
Imports System.Diagnostics
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb


''' <summary>
''' Holds the state of one conversion run: the destination tables, lookup lists and counters below
''' start empty or at their seed values and only ever grow or advance. A second RunConversion on the
''' same instance would therefore continue from the counters and lists the first run left behind
''' rather than starting fresh.
''' </summary>
Public Class _Conv_LANROVIO
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
        ' already created the components container before this instance registers itself with the
        ' supplied container.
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
        ' Only an explicit Dispose call (disposing True) releases the designer container; a
        ' finalizer call skips it and goes straight to the base class.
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

#Region " Local Object Declarations "
    ''' <summary>
    ''' Gateway to the destination database, created in InitializeConversion from the destination
    ''' connection string. Every Populate call, as well as IFNull, IsValidDate and CheckDate, goes
    ''' through it, so no conversion step can run before InitializeConversion.
    ''' </summary>
    Dim mobj_ConversionGateway As Belbenix_Conversion
#End Region

#Region " Local Variable Declarations "
    ' Strings
    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    ' Data Connections
    Dim mobj_SourceConnectionObject As OleDb.OleDbConnection
    ' Data Adapters
    Dim mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    ' Data Tables
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Dim mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' The destination tables declared here collect rows across all organizations and are handed to
    ''' the gateway in one call, either at the end of the step that fills them or after the
    ''' organization loop in RunConversion.
    ''' </summary>
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    ''' <summary>
    ''' Maps a source contact key (con_pk as trimmed text) to the ProfileId that contact received.
    ''' MapProfileDataRow fills it and AddEventSignUpHistory reads it to resolve attendees, so
    ''' sign-up history has to be converted after the profile loop.
    ''' </summary>
    Dim mhst_IND As New Hashtable
    ''' <summary>
    ''' Keys of addresses already stored for a profile, each built as the upper-cased first address
    ''' line followed by the ProfileId, for example "PO BOX 12" and 4507 give "PO BOX 124507".
    ''' MapAddress skips any address whose key is already listed, so one street is not stored both
    ''' as the profile address and as an extra address.
    ''' </summary>
    Dim marl_Address As New ArrayList
    Dim mobj_SourceTable_ListingCategory As New DataTable
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Dim mobj_SourceTable_Listing As New DataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable
    Dim mobj_SourceTable_RevenueItems As New DataTable
    Dim mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
    Dim mobj_SourceTable_Contact As New DataTable
    Dim mobj_DestTable_Contact As New dsContact.ContactDataTable
    Dim mobj_SourceTable_Committee As New DataTable
    Dim mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Dim mobj_SourceTable_CommitteeMember As New DataTable
    Dim mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Next CommitteeMemberID. It starts at 1 and advances once per committee-member row added,
    ''' counting across all contacts of the run.
    ''' </summary>
    Dim mint_CommitteeMemberID As Integer = 1
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already queued in mobj_DestTable_Affiliation. Codes added by AddAffPro and
    ''' AddCommittee are stored upper-cased, while the two seed codes are stored as written. Each
    ''' code therefore gets at most one Affiliation row.
    ''' </summary>
    Dim marl_Aff As New ArrayList
    ''' <summary>
    ''' Profile-and-code pairs already queued by AddAffPro, each stored as the ProfileId followed by
    ''' the upper-cased code. A contact flagged twice for the same code still gets only one AffPro
    ''' row from AddAffPro.
    ''' </summary>
    Dim marl_AffPro As New ArrayList
    Dim mobj_SourceTable_Events As New DataTable
    Dim mobj_SourceTable_EventPrice As New DataTable
    Dim mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Dim mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    ''' <summary>
    ''' Maps a source event component key (evc_pk as trimmed text) to the EventPriceID assigned in
    ''' AddEventPrice. AddEventSignUpHistory looks up each sign-up's price through it.
    ''' </summary>
    Dim mhst_EventPrice As New Hashtable
    Dim mint_EventSignUpID As Integer = 1
    Dim mobj_SourceTable_Users As New DataTable
    Dim mobj_DestTable_Users As New DsUsers.UsersDataTable
    ''' <summary>
    ''' Status sink set through SetStatusMessage. RunConversion writes to it on its first line, so
    ''' it has to be assigned before the run starts.
    ''' </summary>
    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' ProfileId for the next converted contact. Organizations keep their source org_pk as
    ''' ProfileId, while contacts take numbers from 3100 upward, one per contact mapped.
    ''' </summary>
    Dim mint_ProfileAutoNumber As Integer = 3100
    ''' <summary>
    ''' Set to True for each organization just before its contacts are mapped. The first contact
    ''' flagged con_main claims the main-contact mark and sets this back to False, so at most one
    ''' employer relation per organization gets MainContact True.
    ''' </summary>
    Dim mbol_FirstMainContact As Boolean = False
    ''' <summary>
    ''' Each of these first-insert flags starts True and is passed as the second argument of the
    ''' matching gateway Populate call, then cleared after that call. The gateway therefore sees
    ''' True only on the first batch of that table in a run, and every later per-organization batch
    ''' passes False.
    ''' </summary>
    Dim mbol_FirstProfileRelationInsert As Boolean = True
    Dim mbol_FirstMemberInsert As Boolean = True
    Dim mbol_FirstBillingInsert As Boolean = True
    Dim mbol_FirstInvoiceInsert As Boolean = True
    Dim mbol_FirstInvoiceLineItemInsert As Boolean = True
    Dim mbol_FirstInvoicePaymentInsert As Boolean = True
    Dim mbol_FirstPaymentHeaderInsert As Boolean = True
    Dim mbol_FirstAdjustmentInsert As Boolean = True
    Dim mbol_FirstListingInsert As Boolean = True
    Dim mbol_FirstMemberActivityInsert As Boolean = True
    Dim mbol_FirstContactInsert As Boolean = True
    Dim mbol_FirstProfileCustomFieldsInsert As Boolean = True
    Dim mbol_FirstProfileAddressInsert As Boolean = True
    Dim mbol_FirstProfilePhoneInsert As Boolean = True
    Dim mbol_FirstCommitteeMemberInsert As Boolean = True
    Dim mbol_FirstProfileNotesInsert As Boolean = True
    Dim mbol_FirstEventSignUpsInsert As Boolean = True
    ''' <summary>
    ''' Running invoice number shared by all organizations. AddTransactions advances it once per
    ''' source transaction it converts into an invoice.
    ''' </summary>
    Dim mint_InvoiceNum As Integer = 1
    ''' <summary>
    ''' Next AdjustmentID. It advances only when a non-zero adjustment is actually kept, so the kept
    ''' adjustments are numbered without gaps.
    ''' </summary>
    Dim mint_AdjustmentID As Integer = 1
    ''' <summary>
    ''' Item number of the catch-all revenue item that AddRevenueItem creates. Billing rows, invoice
    ''' lines and event prices use it when their source item is not among the converted items.
    ''' </summary>
    Dim mint_MiscRevItemNum As Integer = 0

    ''' <summary>
    ''' Item numbers of the converted revenue items, stored as text. Callers test membership with
    ''' the source key's ToString, so the stored form has to stay text.
    ''' </summary>
    Dim marl_ItemNum As New ArrayList
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Source OLE DB connection string. Only InitializeConversion reads it, so a change made after
    ''' that call does not reach the adapter already built.
    ''' </summary>
    Public Property SourceConnectionString As String
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
        End Set
        Get
            Return mstr_SourceConnectionString
        End Get
    End Property


    ''' <summary>
    ''' Destination SQL Server connection string. InitializeConversion hands it to the gateway, and
    ''' the cleanup steps at the end of the run open their own SqlConnection with it.
    ''' </summary>
    Public Property DestinationConnectionString As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

#End Region

    ''' ''''''''''''''''''''''''''''''''''''''''''''''
    '''     Begin Conversion                        '
    ''' ''''''''''''''''''''''''''''''''''''''''''''''

#Region " Begin Conversion Functions "
    ''' <summary>
    ''' Builds the single OLE DB connection, adapter and select command that every source query
    ''' reuses, plus the destination gateway. It opens no connection itself, because
    ''' DataAdapter.Fill opens a closed connection for the duration of the fill and closes it again.
    ''' </summary>
    Public Sub InitializeConversion()
        Try

            ' Initiates Source Data Connection
            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)

            ' Initiates Source Adapter and Connection
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Every source query runs under this timeout, because later steps only replace
            ' CommandText on this same command object.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360   ' added 7/3/2017

            ' Initiates ConversionGateway
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, which writes its first status line through this object.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As PelleTro.StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Runs the whole conversion in a fixed order: lookup data first, then organizations and their
    ''' contacts, then the batched writes, events and cleanup. Each step depends on fields filled by
    ''' the steps before it.
    ''' </summary>
    Public Sub RunConversion()
        Try

            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            ' Contact history rows are written straight away with their source org_pk as
            ' ProfileId. Rows whose organization is later skipped by the profile query are removed
            ' by DeleteContactWithoutProfile at the end.
            AddContacts()                     ' 1/25/2016
            ' Revenue items have to be converted before any organization is mapped. AddBilling and
            ' AddTransactions check marl_ItemNum and fall back to mint_MiscRevItemNum, and both
            ' are filled here.
            AddRevenueItem()                  ' 5/13/09
            AddListingCategory()              ' 4/20/09
            AddListing()                       ' 5/7/09  edited later 12/27/10
            ' Committees go in before contacts are mapped, since AddCommitteeMember attaches
            ' members to committee IDs and reuses the committee names as affiliation codes.
            AddCommittee()                    ' 4/15/09

            ' Add Main Profiles
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmorg.*, ost_name from mmorg, mmorgsta where org_active = 'Y' and org_ostfk = ost_pk " & _
                                                                    "and cast(org_pk as integer) > 0 and ost_pk not in (999) order by org_pk"                                                               ' 2/19/12
            ' Only active organizations with a positive key and a status other than 999 are
            ' selected, ordered by org_pk. The status name comes along through the join and
            ' becomes CustStatus.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)
            Dim dr_Profile As DataRow
            For Each dr_Profile In mobj_SourceTable_Profile.Rows
                ' An organization with a blank name is skipped completely, so neither its contacts
                ' nor its transactions are converted.
                If mobj_ConversionGateway.IFNull(dr_Profile("org_name"), "").ToString.Trim <> "" Then         ' 4/29/09

                    Dim dr As dsProfile.ProfileRow
                    dr = mobj_DestTable_Profile.NewProfileRow

                    dr.CustStatus = mobj_ConversionGateway.IFNull(dr_Profile("ost_name"), "").ToString.Trim
                    ' Status key 1 marks a member. Member has to be set before MapProfileDataRow,
                    ' which reads it for the billing rows and the membership branch.
                    If mobj_ConversionGateway.IFNull(dr_Profile("org_ostfk"), 0) = 1 Then
                        dr.Member = True
                    End If

                    ' Besides filling the row, MapProfileDataRow queues addresses, affiliations,
                    ' activity and custom fields, and writes relation, note, member and billing
                    ' rows before returning.
                    dr = MapProfileDataRow(dr_Profile, dr, True)

                    mobj_DestTable_Profile.Rows.Add(dr)

                    ' This organization's invoices, line items, payments and adjustments are
                    ' written here, before the next organization is read.
                    AddTransactions(dr_Profile)

                    ' Add Individuals (Contacts) from MMCON but only add them if they have a name

                    Dim dt_Cons As New DataTable
                    ' Selects the active contacts of this organization with their position name.
                    ' The fill has to finish before MapProfileDataRow runs, because that method
                    ' reuses the same command for its own queries.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmcon.*, mmconpos.cps_name from mmcon left outer join mmconpos on mmcon.con_cpsfk = mmconpos.cps_pk " & _
                                                                        "where con_active = 'Y' and con_orgfk = " & dr_Profile("org_pk")
                    mobj_SourceDataAdapter.Fill(dt_Cons)
                    mbol_FirstMainContact = True
                    Dim dr_Cons As DataRow
                    For Each dr_Cons In dt_Cons.Rows
                        ' A contact is converted only when both first and last name are non-blank
                        ' after trimming. Others get no profile, no committee rows and no entry in
                        ' mhst_IND.
                        If dr_Cons("con_firstname").ToString.Trim <> "" And dr_Cons("con_lastName").ToString.Trim <> "" Then
                            dr = mobj_DestTable_Profile.NewProfileRow

                            ' AddCommitteeMember receives mint_ProfileAutoNumber before
                            ' MapProfileDataRow uses and then advances it, so the committee rows
                            ' carry the ProfileId this contact is about to receive. Swapping these
                            ' two calls would attach each contact's committees to the next
                            ' contact's number.
                            AddCommitteeMember(dr_Cons("con_pk"), dr_Profile("org_pk"), mint_ProfileAutoNumber)      ' 4/28/09
                            ' For a contact the organization row is passed as SourceRow, which
                            ' supplies org_pk for the employer relation, and the contact row as
                            ' IndivSourceRow.
                            dr = MapProfileDataRow(dr_Profile, dr, False, dr_Cons)

                            mobj_DestTable_Profile.Rows.Add(dr)
                        End If
                    Next
                End If
            Next


            ' The batched tables are written only after every organization has been mapped,
            ' because MapProfileDataRow, AddAffPro, MapAddress, AddMemberActivity,
            ' AddProfileCustomFields and AddCommitteeMember keep adding to them throughout the
            ' loop. The AffPro clearing call runs before any of them.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, True, Nothing)

            ' Events follow the profile writes. AddSubEvents also runs AddEventPrice, which fills
            ' mhst_EventPrice, and AddEventSignUpHistory then needs both that map and mhst_IND.
            AddSubEvents()              ' 10/10/11
            AddEventSignUpHistory()      ' 10/10/11

            ' Cleanup runs after every table is written, so its subqueries compare against the
            ' final profile and event lists.
            DeleteListingWithoutProfile()              ' 5/29/12
            DeleteContactWithoutProfile()              ' 12/14/12

            CleanEventHistory()                        ' 8/4/14
            mobj_Message.AddMessage("Conversion Completed:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' GetBaseException returns the innermost exception, and its ToString text (type,
            ' message and stack trace) becomes the message of a new exception. Most methods here
            ' wrap errors this way, so a failure deep in a nested call reaches the caller with the
            ' deepest exception's text in its message.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills DestRow from an organization row (blnOrganization True) or from a contact of that
    ''' organization (False, with IndivSourceRow set), and returns the same row object. Relation and
    ''' note rows are built in local tables and written before returning, while addresses,
    ''' affiliations, activity and custom fields go into the shared destination tables. For a
    ''' contact, ProfileId comes from mint_ProfileAutoNumber, which is advanced at the very end.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow    ' changed 2/25/09
        Try
            ' Four relation rows are created up front, but only the ones the branches below fill
            ' are added to the table. Rows 1 and 2 hold a contact's employer link and rows 3 and 4
            ' hold a parent organization link.
            Dim dt_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
            Dim dr_ProfileRelations1 As dsProfileRelations.ProfileRelationsRow = dt_ProfileRelations.NewProfileRelationsRow
            Dim dr_ProfileRelations2 As dsProfileRelations.ProfileRelationsRow = dt_ProfileRelations.NewProfileRelationsRow
            Dim dr_ProfileRelations3 As dsProfileRelations.ProfileRelationsRow = dt_ProfileRelations.NewProfileRelationsRow
            Dim dr_ProfileRelations4 As dsProfileRelations.ProfileRelationsRow = dt_ProfileRelations.NewProfileRelationsRow

            Dim dt_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable

            DestRow.OrgInd = blnOrganization
            If DestRow.OrgInd Then             ' this is an organization record in MMORG table
                mobj_Message.AddMessage("ORGPK " + SourceRow("org_pk").ToString.Trim, StatusMessage.MessageType.Message)
                ' An organization keeps its source key as ProfileId. That is why contact history,
                ' listings, billing and sign-ups elsewhere can use org_pk directly as a ProfileID.
                DestRow.ProfileId = SourceRow("org_pk")
                DestRow.OrgName = SourceRow("org_name").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow("org_sortname").ToString.Trim
                DestRow.UC1 = SourceRow("org_number").ToString.Trim
                ' The organization number is also queued as custom field 1 for this profile.
                AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_number").ToString.Trim, 1)       ' changed 4/15/09
                DestRow.DBA = SourceRow("org_dba").ToString.Trim

                ' SoldBy and AssignedTo both take the source representative key, with 0 passed to
                ' IFNull as the fallback.
                DestRow.SoldBy = mobj_ConversionGateway.IFNull(SourceRow("org_repusrfk"), 0)
                DestRow.AssignedTo = DestRow.SoldBy
                ' Billing is written here using the Member flag RunConversion set before this
                ' call. org_joined is passed to a Date parameter, so it must convert to a date at
                ' this point.
                AddBilling(DestRow.ProfileId, SourceRow("org_joined"), DestRow.Member)  ' added 4/27/09

                ' The comparison is exact after trimming, so only an upper-case Y adds the Auto
                ' Debit affiliation.
                If mobj_ConversionGateway.IFNull(SourceRow("org_bankdrafts"), "").ToString.Trim = "Y" Then          ' 1/25/11 should be org_bankdrafts
                    AddAffPro(DestRow.ProfileId, "Auto Debit", 0)         ' added 5/01/09
                End If

                Dim dt_Address As New DataTable
                ' Only the first type-A address of the organization is used for the profile's own
                ' address fields.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1 left outer join mmcty on mmaddad1.ad1_ctyfk = mmcty.cty_pk " & _
                        "left outer join mmspr ON mmspr.spr_pk = mmcty.cty_sprfk where alltrim(ad1_table) = 'MMORG' and mmaddad1.ad1_ad1type = 'A' and ad1_parfk = " & SourceRow("org_pk")
                mobj_SourceDataAdapter.Fill(dt_Address)
                Dim dr_Address As DataRow
                If dt_Address.Rows.Count > 0 Then
                    dr_Address = dt_Address.Rows(0)
                    ' When the first line looks like a PO box and a second line exists, the second
                    ' line becomes the profile street and the PO box is stored as an extra Mailing
                    ' address (type 2). For example, first line "PO Box 9" with second line "12
                    ' Main St" puts "12 Main St" on the profile. The prefix test is applied to the
                    ' upper-cased first line before it is trimmed.
                    If dr_Address("ad1_address2").ToString.Trim <> "" And (dr_Address("ad1_address1").ToString.ToUpper.StartsWith("PO") Or dr_Address("ad1_address1").ToString.ToUpper.StartsWith("P.O.")) Then
                        DestRow.Address1 = dr_Address("ad1_address2").ToString.Trim
                        DestRow.Address2 = ""
                        Dim dr_ProfileAddress As dsProfileAddress.ProfileAddressRow
                        dr_ProfileAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                        dr_ProfileAddress.ProfileID = DestRow.ProfileId
                        dr_ProfileAddress.AddressType = "Mailing"
                        dr_ProfileAddress.AddressTypeID = 2
                        dr_ProfileAddress.Address1 = dr_Address("ad1_address1").ToString.Trim
                        dr_ProfileAddress.Address2 = ""
                        dr_ProfileAddress.City = dr_Address("city").ToString.Trim
                        dr_ProfileAddress.State = dr_Address("spr_code").ToString.Trim
                        ' A postal code of five or more characters splits into a five-character
                        ' Zip and, when longer than six, an extension starting at index 6. So
                        ' "12345-6789" gives "12345" and "6789", and "123456" gives "12345" with
                        ' an empty extension. Anything shorter than five leaves both empty.
                        If Len(dr_Address("ad1_postalcode").ToString.Trim) >= 5 Then
                            dr_ProfileAddress.Zip = dr_Address("ad1_postalcode").ToString.Trim.Substring(0, 5)
                            If Len(dr_Address("ad1_postalcode").ToString.Trim) > 6 Then
                                dr_ProfileAddress.ZipExt = dr_Address("ad1_postalcode").ToString.Trim.Substring(6)
                            Else
                                dr_ProfileAddress.ZipExt = ""
                            End If
                        Else
                            dr_ProfileAddress.Zip = ""
                            dr_ProfileAddress.ZipExt = ""
                        End If
                        dr_ProfileAddress.Country = ""                          ' 3/26/10
                        dr_ProfileAddress.County = ""                           ' 3/26/10
                        dr_ProfileAddress.DateChanged = DateTime.Now            ' 3/26/10
                        dr_ProfileAddress.DateCreated = DateTime.Now            ' 3/26/10
                        dr_ProfileAddress.Descr = ""                            ' 3/26/10
                        ' CDate parses this text with the current culture; 1/1 reads the same in
                        ' day-first and month-first formats.
                        dr_ProfileAddress.EndDate = CDate("1/1/1900")           ' 3/26/10
                        dr_ProfileAddress.ProfileDefault = False                ' 3/26/10
                        dr_ProfileAddress.StartDate = CDate("1/1/1900")         ' 3/26/10
                        mobj_DestTable_ProfileAddress.Rows.Add(dr_ProfileAddress)
                        ' Recording the PO box line under this profile stops MapAddress from
                        ' adding the same line again as a Mailing or Billing address.
                        marl_Address.Add(dr_ProfileAddress.Address1.ToUpper + dr_ProfileAddress.ProfileID.ToString)     ' 5/4/09
                    Else
                        DestRow.Address1 = dr_Address("ad1_address1").ToString.Trim
                        ' Otherwise the first line stays on the profile, and a PO box found in the
                        ' second line is moved to an extra Mailing address instead of being kept
                        ' as Address2.
                        If dr_Address("ad1_address2").ToString.ToUpper.StartsWith("PO") Or dr_Address("ad1_address2").ToString.ToUpper.StartsWith("P.O.") Then            ' 9/9/09
                            DestRow.Address2 = ""
                            Dim dr_ProfileAddress As dsProfileAddress.ProfileAddressRow
                            dr_ProfileAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                            dr_ProfileAddress.ProfileID = DestRow.ProfileId
                            dr_ProfileAddress.AddressType = "Mailing"
                            dr_ProfileAddress.AddressTypeID = 2
                            dr_ProfileAddress.Address1 = dr_Address("ad1_address2").ToString.Trim
                            dr_ProfileAddress.Address2 = ""
                            dr_ProfileAddress.City = dr_Address("city").ToString.Trim
                            dr_ProfileAddress.State = dr_Address("spr_code").ToString.Trim
                            If Len(dr_Address("ad1_postalcode").ToString.Trim) >= 5 Then
                                dr_ProfileAddress.Zip = dr_Address("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                If Len(dr_Address("ad1_postalcode").ToString.Trim) > 6 Then
                                    dr_ProfileAddress.ZipExt = dr_Address("ad1_postalcode").ToString.Trim.Substring(6)
                                Else
                                    dr_ProfileAddress.ZipExt = ""
                                End If
                            Else
                                dr_ProfileAddress.Zip = ""
                                dr_ProfileAddress.ZipExt = ""
                            End If
                            dr_ProfileAddress.Country = ""                          ' 3/26/10
                            dr_ProfileAddress.County = ""                           ' 3/26/10
                            dr_ProfileAddress.DateChanged = DateTime.Now            ' 3/26/10
                            dr_ProfileAddress.DateCreated = DateTime.Now            ' 3/26/10
                            dr_ProfileAddress.Descr = ""                            ' 3/26/10
                            dr_ProfileAddress.EndDate = CDate("1/1/1900")           ' 3/26/10
                            dr_ProfileAddress.ProfileDefault = False                ' 3/26/10
                            dr_ProfileAddress.StartDate = CDate("1/1/1900")         ' 3/26/10
                            mobj_DestTable_ProfileAddress.Rows.Add(dr_ProfileAddress)
                            marl_Address.Add(dr_ProfileAddress.Address1.ToUpper + dr_ProfileAddress.ProfileID.ToString)   ' 5/4/09
                        Else
                            DestRow.Address2 = dr_Address("ad1_address2").ToString.Trim
                        End If
                    End If
                    ' City and state come from the joined city and state tables and are empty text
                    ' when those joins find no match.
                    DestRow.City = dr_Address("city").ToString.Trim
                    DestRow.State = dr_Address("spr_code").ToString.Trim
                    ' A null postal code leaves Zip and ZipExt untouched on the profile row, while
                    ' a non-null code shorter than five characters clears both.
                    If Not IsDBNull(dr_Address("ad1_postalcode")) Then
                        If Len(dr_Address("ad1_postalcode").ToString.Trim) >= 5 Then
                            DestRow.Zip = dr_Address("ad1_postalcode").ToString.Trim.Substring(0, 5)
                            If Len(dr_Address("ad1_postalcode").ToString.Trim) > 6 Then
                                DestRow.ZipExt = dr_Address("ad1_postalcode").ToString.Trim.Substring(6)
                            Else
                                DestRow.ZipExt = ""
                            End If
                        Else
                            DestRow.Zip = ""
                            DestRow.ZipExt = ""
                        End If
                    End If
                    ' The profile's own street is recorded as well, so MapAddress will not repeat
                    ' it. This happens for every organization that has a type-A address.
                    marl_Address.Add(DestRow.Address1.ToUpper + DestRow.ProfileId.ToString)     ' 5/4/09
                End If

                ' Source type C is stored as a Mailing address and type B as a Billing address,
                ' each only if MapAddress finds it and its first line is new for this profile.
                MapAddress("Mailing", SourceRow("org_pk"), DestRow.ProfileId, "C")     ' 4/21/09
                MapAddress("Billing", SourceRow("org_pk"), DestRow.ProfileId, "B")   ' 4/21/09

                Dim dt_Address_AD2_Profile As New DataTable
                ' Phone, fax, web and e-mail come from the first type-A contact-detail row. The
                ' DateInactive check sits inside this block, so an organization without such a row
                ' never gets DateInactive.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad2.* from mmaddad2 where ALLTRIM(ad2_table) = " & Chr(34) & "MMORG" & Chr(34) & " and ad2_parfk = " & SourceRow("Org_pk") & " and mmaddad2.ad2_ad2type = " & Chr(34) & "A" & Chr(34)
                mobj_SourceDataAdapter.Fill(dt_Address_AD2_Profile)
                Dim dr_Address_AD2_Profile As DataRow
                If dt_Address_AD2_Profile.Rows.Count > 0 Then
                    dr_Address_AD2_Profile = dt_Address_AD2_Profile.Rows(0)
                    DestRow.WorkPhone = dr_Address_AD2_Profile("ad2_phone1").ToString.Trim
                    DestRow.Ext = dr_Address_AD2_Profile("ad2_phone1ext").ToString.Trim
                    DestRow.Fax = dr_Address_AD2_Profile("ad2_fax").ToString.Trim
                    DestRow.Website = dr_Address_AD2_Profile("ad2_url").ToString.Trim
                    DestRow.Email = dr_Address_AD2_Profile("ad2_email").ToString.Trim
                    ' Toll and cell numbers are kept only when longer than five characters after
                    ' trimming; shorter values leave HomePhone and CellPhone unset.
                    If Len(dr_Address_AD2_Profile("ad2_toll").ToString.Trim) > 5 Then
                        DestRow.HomePhone = dr_Address_AD2_Profile("ad2_toll").ToString.Trim
                    End If
                    If Len(dr_Address_AD2_Profile("ad2_cellular").ToString.Trim) > 5 Then
                        DestRow.CellPhone = dr_Address_AD2_Profile("ad2_cellular").ToString.Trim
                    End If

                    ' Source codes map to 1 Standard Mail, 2 Fax and 3 E-Mail; any other value,
                    ' including empty, stores an empty preference.
                    Select Case dr_Address_AD2_Profile("ad2_pmcfk").ToString.Trim
                        Case "1"

                            DestRow.PreferedContact = "Standard Mail"
                        Case "2"

                            DestRow.PreferedContact = "Fax"                             ' 5/3/09
                        Case "3"

                            DestRow.PreferedContact = "E-Mail"
                        Case Else

                            DestRow.PreferedContact = ""
                    End Select

                    ' Only code 4 sets NoFax; every other value explicitly clears it.
                    Select Case dr_Address_AD2_Profile("ad2_fwnfk").ToString.Trim
                        Case "4"

                            DestRow.NoFax = True                                          ' added 10/20/08
                        Case Else
                            DestRow.NoFax = False
                    End Select

                    If mobj_ConversionGateway.IsValidDate(SourceRow("org_inactive")) Then     ' 5/28/11
                        DestRow.DateInactive = SourceRow("org_inactive")
                    End If

                End If

                ' A non-blank comment becomes one note row for this profile, written at the end of
                ' this method.
                If SourceRow("org_comments").ToString.Trim <> "" Then            ' 4/23/09
                    Dim dr_ProfileNotes As dsProfileNotes.ProfileNotesRow
                    dr_ProfileNotes = dt_ProfileNotes.NewProfileNotesRow
                    dr_ProfileNotes.ProfileID = DestRow.ProfileId
                    dr_ProfileNotes.Notes = SourceRow("org_comments").ToString.Trim
                    dt_ProfileNotes.Rows.Add(dr_ProfileNotes)
                End If

                ' A member gets a Member row. With a valid join date, that date is passed as text
                ' and a Join activity (type 1) is queued; without one, the current time is used
                ' and no Join activity is queued. A non-member with a valid join date still gets
                ' the Join activity.
                If DestRow.Member Then  ' 5/01/09
                    Dim strMemberSource As String = ""
                    If mobj_ConversionGateway.IsValidDate(SourceRow("org_joined")) Then
                        ' The date is turned into text with the current culture's format, and
                        ' AddMember accepts it only if it parses back as a date and is at least
                        ' eight characters long.
                        AddMember(DestRow, CDate(SourceRow("org_joined")).ToString, strMemberSource)
                        AddMemberActivity(DestRow.ProfileId, "Join", 1, SourceRow("org_joined"))      ' 4/29/09
                    Else
                        AddMember(DestRow, Date.Now, strMemberSource)
                    End If
                Else
                    If mobj_ConversionGateway.IsValidDate(SourceRow("org_joined")) Then
                        AddMemberActivity(DestRow.ProfileId, "Join", 1, SourceRow("org_joined"))      ' 4/29/09
                    End If
                End If

                ' A Drop activity (type 3) is queued only when org_moved is a valid date later
                ' than 1/1/1900.
                If mobj_ConversionGateway.IsValidDate(SourceRow("org_moved")) Then    ' 4/29/09
                    If SourceRow("org_moved") > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Drop", 3, SourceRow("org_moved"))      ' 4/29/09
                    End If
                End If

                ' EmployeesFT prefers the full-time count and falls back to the total when that
                ' count is zero or less, so full-time 0 and total 12 gives 12. CInt raises an
                ' error on text it cannot convert, such as an empty value, so all three employee
                ' columns must hold numbers.
                If CInt(SourceRow("org_empfull").ToString.Trim) > 0 Then
                    DestRow.EmployeesFT = CInt(SourceRow("org_empfull").ToString.Trim)
                Else
                    DestRow.EmployeesFT = CInt(SourceRow("org_emptotal").ToString.Trim)
                End If
                DestRow.EmployeesPT = CInt(SourceRow("org_emppart").ToString.Trim)
            Else            ' this is a record in table mmcon
                ' For a contact, ProfileId is the next auto number. The counter is advanced only
                ' at the end of this method, so every use of mint_ProfileAutoNumber inside this
                ' call sees the same value.
                DestRow.ProfileId = mint_ProfileAutoNumber
                DestRow.Prefix = IndivSourceRow("con_prefix").ToString.Trim
                DestRow.FirstName = IndivSourceRow("con_firstname").ToString.Trim
                DestRow.Mi = IndivSourceRow("con_Initial").ToString.Trim
                DestRow.LastName = IndivSourceRow("con_lastname").ToString.Trim
                DestRow.Suffix = IndivSourceRow("con_suffix").ToString.Trim

                ' The display name adds the prefix, middle initial and suffix only when present,
                ' for example prefix "Dr", first "Ann", last "Lee" and suffix "Jr" with no initial
                ' give "Dr Ann Lee, Jr".
                DestRow.ReportName = (IIf(DestRow.Prefix <> "", DestRow.Prefix + " ", "") & DestRow.FirstName & " " & IIf(DestRow.Mi <> "", " " + DestRow.Mi + " ", "") & DestRow.LastName & IIf(DestRow.Suffix <> "", ", " + DestRow.Suffix, "")).ToString.Trim     ' 9/22/10
                DestRow.ASF = DestRow.LastName + ", " + DestRow.FirstName
                DestRow.SalFormal = IndivSourceRow("con_formalsalutation").ToString.Trim
                DestRow.SalInformal = IndivSourceRow("con_salutation").ToString.Trim
                DestRow.Title = Left(IndivSourceRow("con_title").ToString.Trim, 50)     ' sized set to 50 for testing purposes or long strings
                DestRow.UC1 = IndivSourceRow("con_pk").ToString.Trim                            ' save pk value
                ' Hashtable.Add raises an error if this con_pk was already added, so each source
                ' contact can be mapped only once per run.
                mhst_IND.Add(IndivSourceRow("con_pk").ToString.Trim, DestRow.ProfileId)         ' save pk value for Individual
                ' BirthDate is set from the trimmed text only when the gateway accepts it as a
                ' valid date; otherwise the column is left unset.
                If mobj_ConversionGateway.IsValidDate(IndivSourceRow("con_birthday").ToString.Trim) Then
                    DestRow.BirthDate = IndivSourceRow("con_birthday").ToString.Trim
                End If

                ' Mailing-list and program memberships of the contact become affiliation codes on
                ' the new profile through AddAffPro.
                AddAffFromMMMAL(DestRow.ProfileId, IndivSourceRow("con_pk"))    ' added 4/23/09
                AddAffFromMMPRG(DestRow.ProfileId, IndivSourceRow("con_pk"))    ' added 4/23/09

                ' get ad1 Address and city record for Individual from MMADDAD1 Address tables
                Dim dt_Address As New DataTable
                ' Only the first type-A address of the contact is used. Unlike the organization
                ' branch, there is no PO-box split and no extra address rows.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1 left outer join mmcty on ad1_ctyfk = mmcty.cty_pk left outer join mmspr on mmcty.cty_sprfk = mmspr.spr_pk " & _
                                                                    "where ad1_table = " & Chr(34) & "MMCON" & Chr(34) & " and ad1_ad1type = " & Chr(34) & "A" & Chr(34) & " and ad1_parfk = " & IndivSourceRow("con_pk")
                mobj_SourceDataAdapter.Fill(dt_Address)
                Dim dr_Address As DataRow
                If dt_Address.Rows.Count > 0 Then
                    dr_Address = dt_Address.Rows(0)
                    DestRow.Address1 = dr_Address("ad1_address1").ToString.Trim
                    DestRow.Address2 = dr_Address("ad1_address2").ToString.Trim
                    DestRow.City = dr_Address("city").ToString.Trim
                    DestRow.State = dr_Address("spr_code").ToString.Trim
                    If Len(dr_Address("ad1_postalcode").ToString.Trim) >= 5 Then
                        DestRow.Zip = dr_Address("ad1_postalcode").ToString.Trim.Substring(0, 5)
                        If Len(dr_Address("ad1_postalcode").ToString.Trim) > 6 Then
                            DestRow.ZipExt = dr_Address("ad1_postalcode").ToString.Trim.Substring(6)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                End If

                ' get ad2 record for phone and email and web for Profile from MMADDAD2 Address tables
                Dim dt_Address_AD2_Individual As New DataTable
                ' Contact details follow the same rules as for organizations, including the
                ' more-than-five-characters test for toll and cell numbers.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad2.* from mmaddad2 where ALLTRIM(ad2_table) = " & Chr(34) & "MMCON" & Chr(34) & " and ad2_parfk = " & IndivSourceRow("con_pk") & " and mmaddad2.ad2_ad2type = " & Chr(34) & "A" & Chr(34)
                mobj_SourceDataAdapter.Fill(dt_Address_AD2_Individual)
                Dim dr_Address_AD2_Individual As DataRow
                If dt_Address_AD2_Individual.Rows.Count > 0 Then
                    dr_Address_AD2_Individual = dt_Address_AD2_Individual.Rows(0)
                    DestRow.WorkPhone = dr_Address_AD2_Individual("ad2_phone1").ToString.Trim
                    DestRow.Ext = dr_Address_AD2_Individual("ad2_phone1ext").ToString.Trim
                    DestRow.Fax = dr_Address_AD2_Individual("ad2_fax").ToString.Trim
                    DestRow.Website = dr_Address_AD2_Individual("ad2_url").ToString.Trim
                    DestRow.Email = dr_Address_AD2_Individual("ad2_email").ToString.Trim
                    If Len(dr_Address_AD2_Individual("ad2_toll").ToString.Trim) > 5 Then
                        DestRow.HomePhone = dr_Address_AD2_Individual("ad2_toll").ToString.Trim
                    End If
                    If Len(dr_Address_AD2_Individual("ad2_cellular").ToString.Trim) > 5 Then
                        DestRow.CellPhone = dr_Address_AD2_Individual("ad2_cellular").ToString.Trim
                    End If
                End If


                ' Each Y flag on the contact becomes an affiliation code on the contact's profile
                ' through AddAffPro, which creates the code once and queues the profile link only
                ' once.
                If IndivSourceRow("con_maindues").ToString.Trim.ToUpper = "Y" Then                         ' added 4/23/09
                    AddAffPro(DestRow.ProfileId, "Dues Contact", 0)
                End If
                If IndivSourceRow("con_mainadv").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Advertising Contact", 0)
                End If
                If IndivSourceRow("con_mainevent").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Events Contact", 0)
                End If
                If IndivSourceRow("con_mainbenefit").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Benefits Contact", 0)
                End If

                ' These flags follow the same rule, each adding one named code when the flag is Y
                ' in any case.
                If IndivSourceRow("con_rolstateml").ToString.Trim.ToUpper = "Y" Then                         ' added 8/20/09
                    AddAffPro(DestRow.ProfileId, "Receives Referral Stats", 0)
                End If
                If IndivSourceRow("con_volorgeml").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Receives Organization Verification", 0)
                End If
                If IndivSourceRow("con_volconeml").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Receives Contact Verification", 0)
                End If
                If IndivSourceRow("con_vollisteml").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Receives Listing Verification", 0)
                End If

                If IndivSourceRow("con_inetadmin").ToString.Trim.ToUpper = "Y" Then                         ' added 10/28/09
                    AddAffPro(DestRow.ProfileId, "Internet Admin", 0)
                End If
                If IndivSourceRow("con_inetaccess").ToString.Trim.ToUpper = "Y" Then
                    AddAffPro(DestRow.ProfileId, "Internet Access", 0)
                End If
            End If

            DestRow.PhoneDefault = "Work"                    ' 4/20/09
            DestRow.DateCreated = Date.Now                   ' 4/20/09
            DestRow.DateChanged = Date.Now                   ' 4/20/09

            ' A contact gets a pair of mirrored relations: organization to contact as Employer (1)
            ' with inverse Employee (2), and contact back to organization with the types swapped.
            ' For example, organization 4507 and contact 3100 give 4507 to 3100 as Employer and
            ' 3100 to 4507 as Employee.
            If DestRow.OrgInd = False And Not IndivSourceRow Is Nothing Then     ' this is a record in MMCON table
                dr_ProfileRelations1.ProfileID = SourceRow("org_pk")
                dr_ProfileRelations1.RelProfileID = mint_ProfileAutoNumber
                dr_ProfileRelations1.RelationTypeID = 1
                dr_ProfileRelations1.RelationType = "Employer"
                dr_ProfileRelations1.InvRelationType = "Employee"
                dr_ProfileRelations1.InvRelationTypeID = 2
                dr_ProfileRelations1.DateChanged = Date.Now
                dr_ProfileRelations1.DateCreated = Date.Now
                dr_ProfileRelations1.Title = DestRow.Title
                ' Only the first con_main contact of the organization is marked. A later con_main
                ' contact leaves MainContact at its column default, while a contact not flagged
                ' main gets False.
                If IndivSourceRow("con_main").ToString.Trim.ToUpper = "Y" Then
                    If mbol_FirstMainContact = True Then
                        dr_ProfileRelations1.MainContact = True
                        mbol_FirstMainContact = False
                    End If
                Else
                    dr_ProfileRelations1.MainContact = False
                End If
                ' ReceivesCommunication follows the contact's mail status flag and is set only on
                ' the employer-side row; the mirrored row keeps its default.
                If IndivSourceRow("con_mailstatus").ToString.Trim.ToUpper = "Y" Then
                    dr_ProfileRelations1.ReceivesCommunication = True
                Else
                    dr_ProfileRelations1.ReceivesCommunication = False
                End If
                dt_ProfileRelations.Rows.Add(dr_ProfileRelations1)
                dr_ProfileRelations2.ProfileID = dr_ProfileRelations1.RelProfileID
                dr_ProfileRelations2.RelProfileID = dr_ProfileRelations1.ProfileID
                dr_ProfileRelations2.RelationTypeID = dr_ProfileRelations1.InvRelationTypeID
                dr_ProfileRelations2.InvRelationTypeID = dr_ProfileRelations1.RelationTypeID
                dr_ProfileRelations2.RelationType = dr_ProfileRelations1.InvRelationType
                dr_ProfileRelations2.InvRelationType = dr_ProfileRelations1.RelationType
                dr_ProfileRelations2.DateChanged = Date.Now
                dr_ProfileRelations2.DateCreated = Date.Now
                dt_ProfileRelations.Rows.Add(dr_ProfileRelations2)
            End If
            ' An organization with a positive parent key gets a mirrored pair: Parent (5) from the
            ' parent to this organization, and Subsidiary (6) from this organization back to the
            ' parent.
            If blnOrganization = True Then
                Dim strParOrgFk As Integer
                ' The parent key is held in an Integer despite its name, with 0 as the IFNull
                ' fallback, so a missing parent adds no relation.
                strParOrgFk = mobj_ConversionGateway.IFNull(SourceRow("org_parorgfk"), 0)              ' 5/14/09 added ifnull check
                If strParOrgFk > 0 Then
                    dr_ProfileRelations3.ProfileID = strParOrgFk
                    dr_ProfileRelations3.RelProfileID = SourceRow("org_pk")
                    dr_ProfileRelations3.RelationTypeID = 5
                    dr_ProfileRelations3.RelationType = "Parent"
                    dr_ProfileRelations3.InvRelationTypeID = 6
                    dr_ProfileRelations3.InvRelationType = "Subsidiary"
                    dr_ProfileRelations3.ReceivesCommunication = True
                    dt_ProfileRelations.Rows.Add(dr_ProfileRelations3)
                    dr_ProfileRelations4.ProfileID = dr_ProfileRelations3.RelProfileID
                    dr_ProfileRelations4.RelProfileID = dr_ProfileRelations3.ProfileID
                    dr_ProfileRelations4.RelationTypeID = dr_ProfileRelations3.InvRelationTypeID
                    dr_ProfileRelations4.InvRelationTypeID = dr_ProfileRelations3.RelationTypeID
                    dr_ProfileRelations4.RelationType = dr_ProfileRelations3.InvRelationType
                    dr_ProfileRelations4.InvRelationType = dr_ProfileRelations3.RelationType
                    dt_ProfileRelations.Rows.Add(dr_ProfileRelations4)
                End If
            End If
            ' Relations are written during each call rather than batched, with the first-insert
            ' flag rule described on the field.
            If dt_ProfileRelations.Rows.Count > 0 Then
                Dim bolFirstIsert As Boolean = False
                If mbol_FirstProfileRelationInsert = True Then
                    bolFirstIsert = True
                Else
                    bolFirstIsert = False
                End If
                mobj_ConversionGateway.PopulateProfileRelations(dt_ProfileRelations, bolFirstIsert, False, Nothing)
                mbol_FirstProfileRelationInsert = False
            End If
            If dt_ProfileNotes.Rows.Count > 0 Then       ' added 4/23/09
                Dim bolFirstIsert As Boolean = False
                If mbol_FirstProfileNotesInsert = True Then
                    bolFirstIsert = True
                Else
                    bolFirstIsert = False
                End If
                mobj_ConversionGateway.PopulateProfileNotesTable(dt_ProfileNotes, bolFirstIsert, False, Nothing)
                mbol_FirstProfileNotesInsert = False
            End If
            ' Only contacts consume a number; organizations keep their source key, so the counter
            ' advances by exactly one per contact mapped.
            If blnOrganization = False Then
                mint_ProfileAutoNumber = mint_ProfileAutoNumber + 1          ' incrementor for profile number
            End If
            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Copies active billing items into RevenueItems, records each item number in marl_ItemNum and
    ''' adds one extra catch-all item for transactions whose source item was not converted. Invoice
    ''' lines, billing rows and event prices refer to that extra item through mint_MiscRevItemNum,
    ''' so this has to run before any of them.
    ''' </summary>
    Private Sub AddRevenueItem()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmitm where itm_active = 'Y' and itm_parid = 'MMORGBIL' order by itm_pk"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_RevenueItems)
            Dim dr_RevenueItem As DataRow
            For Each dr_RevenueItem In mobj_SourceTable_RevenueItems.Rows
                Dim dr As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                Dim strItemName As String = ""
                dr.ItemNum = dr_RevenueItem("itm_pk")
                ' Names longer than 100 characters are cut to their first 100, and the same text
                ' serves as the description.
                If dr_RevenueItem("itm_name").ToString.Trim.Length > 100 Then
                    strItemName = Left(dr_RevenueItem("itm_name").ToString.Trim, 100)
                Else
                    strItemName = dr_RevenueItem("itm_name").ToString.Trim
                End If
                dr.ItemName = strItemName
                dr.Descr = strItemName
                ' DuesType is set when the name contains "Dues" with that exact case, so "Annual
                ' Dues" matches and "annual dues" does not.
                If dr_RevenueItem("itm_name").ToString.Trim.IndexOf("Dues") >= 0 Then
                    dr.DuesType = True
                Else
                    dr.DuesType = False
                End If
                dr.DateCreated = DateTime.Now
                dr.DateChanged = DateTime.Now

                ' Because rows come ordered by itm_pk, the last assignment wins and holds the
                ' highest key plus one: keys 10, 12 and 40 leave 41. With no active items the
                ' value stays 0.
                mint_MiscRevItemNum = dr.ItemNum + 1 ' get highest itm_pk value and add 1 to it
                marl_ItemNum.Add(dr.ItemNum.ToString)
                mobj_DestTable_RevenueItems.Rows.Add(dr)
            Next

            ' The catch-all item is added after the loop so its number is above every converted
            ' item.
            Dim drMiscRevItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
            drMiscRevItem.ItemNum = mint_MiscRevItemNum
            drMiscRevItem.ItemName = "Miscellaneous Converted Transactions"
            drMiscRevItem.Descr = drMiscRevItem.ItemName
            drMiscRevItem.DuesType = False
            drMiscRevItem.DateCreated = DateTime.Now
            drMiscRevItem.DateChanged = DateTime.Now
            mobj_DestTable_RevenueItems.Rows.Add(drMiscRevItem)

            mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one Member row for the profile immediately. MemberSince is set only when the text
    ''' parses as a date and is at least eight characters long, so a short form such as "1/1/09"
    ''' (six characters) leaves it unset.
    ''' </summary>
    Private Sub AddMember(ByVal DestiRow As DataRow, ByVal MemberSinceDate As String, ByVal strMemberSource As String)                ' 4/20/09
        Try
            Dim dt_Member As New dsMember.MemberDataTable
            Dim dr As dsMember.MemberRow = dt_Member.NewMemberRow
            dr.ProfileID = DestiRow("ProfileID")                         ' 5/4/09
            If MemberSinceDate <> "" Then
                If IsDate(MemberSinceDate) And Len(MemberSinceDate) >= 8 Then
                    dr.MemberSince = MemberSinceDate
                End If
            End If
            dr.MemberSource = strMemberSource
            dr.DateCreated = Date.Now
            dr.DateChanged = Date.Now
            dt_Member.Rows.Add(dr)

            If dt_Member.Rows.Count > 0 Then
                Dim bolFirstIsert As Boolean = False
                If mbol_FirstMemberInsert = True Then
                    bolFirstIsert = True
                Else
                    bolFirstIsert = False
                End If
                mobj_ConversionGateway.PopulateMemberTable(dt_Member, bolFirstIsert, False, Nothing)
                mbol_FirstMemberInsert = False

            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues an affiliation code and links a profile to it. The Member and All codes are seeded on
    ''' the first call, each new code gets one Affiliation row with the given type ID, and the
    ''' profile link is queued only once per profile and code.
    ''' </summary>
    Private Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, ByVal intAffCodeTypeID As Integer)          ' added 4/30/09
        Try
            If marl_Aff.Contains("Member") = False Then
                Dim dr As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "Member"
                dr.Descr = "Member Profiles"
                dr.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                Dim dr As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "All"
                dr.Descr = "All Profiles"
                dr.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("All")
            End If


            ' Codes are compared upper-cased but stored as the caller wrote them, so "Dues
            ' Contact" is saved as written and recorded as "DUES CONTACT".
            If marl_Aff.Contains(strAFFCODE.Trim.ToUpper) = False Then           ' build unique AFF table values
                Dim dr As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = strAFFCODE
                dr.Descr = strAFFCODE
                dr.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add(strAFFCODE.Trim.ToUpper)
            End If

            ' The duplicate key joins the ProfileId and the upper-cased code, for example 3100 and
            ' "Dues Contact" give "3100DUES CONTACT".
            If marl_AffPro.Contains(intProfileID & strAFFCODE.ToUpper) = False Then
                marl_AffPro.Add(intProfileID & strAFFCODE.ToUpper)         ' added 6/5/09
                Dim dr_AffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
                dr_AffPro.AffCode = strAFFCODE
                dr_AffPro.ProfileID = intProfileID
                mobj_DestTable_AffPro.Rows.Add(dr_AffPro)
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every category with a non-blank name into ListingCategory, keeping oct_pk as
    ''' CategoryID, and writes them at once; listings created next refer to these IDs. This step has
    ''' no Try block of its own, so its errors are wrapped only by RunConversion.
    ''' </summary>
    Private Sub AddListingCategory()  ' Older method of converting the code generated warnings about faulty logic. Forced entry of categories into listing.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmorgcat"           ' added 4/23/09
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
        Dim dr_Category As DataRow
        For Each dr_Category In mobj_SourceTable_ListingCategory.Rows
            If dr_Category("oct_name").ToString.Trim <> "" Then
                Dim dr As dsListingCategory.ListingCategoryRow
                dr = mobj_DestTable_ListingCategory.NewListingCategoryRow
                dr.CategoryID = dr_Category("oct_pk")
                dr.Category = dr_Category("oct_name").ToString.Trim
                dr.DateChanged = DateTime.Now
                dr.DateCreated = DateTime.Now
                dr.ChangedBy = "wc conversion from lanrovio"
                mobj_DestTable_ListingCategory.Rows.Add(dr)
            End If
        Next

        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)   ' changed 8/27/09
        mobj_Message.AddMessage("Listing Categories Created", StatusMessage.MessageType.Message)    ' added 6/16/09
    End Sub

    ''' <summary>
    ''' Creates one listing per source listing row, keyed to the organization's org_pk as ProfileID.
    ''' Listings whose organization is never converted are removed at the end of the run by
    ''' DeleteListingWithoutProfile.
    ''' </summary>
    Public Sub AddListing()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmocatls.* from mmocatls where mmocatls.ocl_orgfk > 0 order by mmocatls.ocl_pk"           ' added 4/23/09
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)
            Dim dr_Listing As DataRow
            Dim i As Integer = 0
            For Each dr_Listing In mobj_SourceTable_Listing.Rows
                Dim dt As New DataTable
                Dim strDescProfile As String = ""
                ' Takes at most one non-empty publication comment of the organization, cast to
                ' memo, as the listing description; when none exists the description stays empty.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 cast(mmpublin.pul_comments as memo) as pul_comments from mmpublin where len(pul_comments) > 0 and mmpublin.pul_orgfk = " & dr_Listing("ocl_orgfk") & " order by pul_orgfk"
                mobj_SourceDataAdapter.Fill(dt)
                Dim dr As DataRow

                For Each dr In dt.Rows

                    strDescProfile = dr("pul_comments").ToString.Trim
                Next


                ' i holds the previous row's ocl_pk. Because rows are ordered by ocl_pk,
                ' consecutive rows with the same key produce only one listing. It starts at 0,
                ' which the first row matches only if its key is 0, and the query already excludes
                ' rows without a positive organization key.
                If dr_Listing("ocl_pk") <> i Then
                    Dim drNew As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
                    drNew.ProfileID = dr_Listing("ocl_orgfk")
                    drNew.CategoryID = dr_Listing("ocl_octfk")
                    drNew.Descr = strDescProfile
                    drNew.Active = True
                    drNew.Expires = False
                    drNew.WebListing = True
                    drNew.PrintListing = True
                    drNew.ListingPrefix = "ZZ"
                    ' The main-listing flag is compared upper-cased after trimming, so "y" and "Y"
                    ' both mark the primary listing.
                    If dr_Listing("ocl_main").ToString.Trim.ToUpper = "Y" Then
                        drNew.PrimaryListing = True
                    Else
                        drNew.PrimaryListing = False
                    End If
                    drNew.DefaultAppearance = True
                    drNew.OverrideProfileSettings = False
                    drNew.OverrideSystemPreferences = False
                    drNew.DateCreated = Date.Now
                    drNew.DateChanged = Date.Now
                    drNew.ChangedBy = "wc conversion from lanrovio"
                    mobj_DestTable_Listing.Rows.Add(drNew)
                End If

                i = dr_Listing("ocl_pk")

            Next

            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)            '3/23/14
            mobj_Message.AddMessage("Listings Created", StatusMessage.MessageType.Message)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds committees from the source, each also registered as an affiliation code of type 4
    ''' using the name, cut to 254 characters, as the code. A committee is kept only if its code is
    ''' not yet in marl_Aff, so a second committee with the same name, ignoring case, is dropped
    ''' together with its affiliation row.
    ''' </summary>
    Private Sub AddCommittee()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmcom"           ' added 4/23/09
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)
            Dim dr_Committee As DataRow
            For Each dr_Committee In mobj_SourceTable_Committee.Rows
                If Not IsDBNull(dr_Committee("com_pk")) Then
                    Dim dr As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow
                    dr.CommitteeID = dr_Committee("com_pk")
                    dr.Name = dr_Committee("com_name")
                    ' Name and AffCode both come from the committee name, but only the code is
                    ' capped at 254 characters.
                    If Len(dr_Committee("Com_NAME")) > 254 Then
                        dr.AffCode = Left(dr_Committee("com_name"), 254).ToString.Trim
                    Else
                        dr.AffCode = dr_Committee("com_name").ToString.Trim
                    End If
                    ' Active and OnGoing are set only for Y; any other value leaves both at the
                    ' column defaults.
                    If dr_Committee("com_active").ToString.Trim = "Y" Then         '3/26/10
                        dr.Active = True
                        dr.OnGoing = True
                    End If
                    dr.DateChanged = DateTime.Now
                    dr.DateCreated = DateTime.Now
                    dr.ChangedBy = "wc conversion from lanrovio"
                    ' CheckDate receives 1/1/1900 as the fallback start date for this committee.
                    dr.StartDate = mobj_ConversionGateway.CheckDate(dr_Committee("com_begin"), CDate("1/1/1900"))
                    dr.EndDate = CDate("1/1/1900")                           ' added 4/23/09
                    dr.Notes = dr_Committee("com_comments")                          ' added 4/23/09
                    If marl_Aff.Contains(dr.AffCode.ToUpper) = False Then            ' build unique AFF table values
                        Dim dr_AFF As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                        dr_AFF.AffCode = dr.AffCode
                        dr_AFF.Descr = dr_AFF.AffCode
                        dr_AFF.AffCodeTypeID = 4
                        mobj_DestTable_Affiliation.Rows.Add(dr_AFF)
                        mobj_DestTable_Committee.Rows.Add(dr)                              ' added 11/29/08
                        marl_Aff.Add(dr.AffCode.ToUpper)                              ' added 11/29/08
                    End If
                End If
            Next
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues a CommitteeMember row for every committee link of one source contact, numbering each
    ''' with the running CommitteeMemberID. An active link also queues an AffPro row tying the
    ''' contact's profile to the committee name, the same code AddCommittee created, so the contact
    ''' appears under that committee's affiliation.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal intConPK As Integer, ByVal intOrgProfileID As Integer, ByVal intIndProfileID As Integer)   ' 4/28/09
        Try
            Dim dt_CommitteeMember_Committee As New DataTable
            Dim dr_CommitteeMember_Committee As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmcomlin.*, mmcom.com_pk, mmcom.com_name, mmcom.com_begin, (select mmcompos.cmp_name from mmcompos where mmcompos.cmp_pk = mmcomlin.col_cmpfk) as title from mmcomlin, mmcom where mmcomlin.col_comfk = mmcom.com_pk and col_confk = " & intConPK    ' added 4/23/09
            dt_CommitteeMember_Committee.Clear()
            mobj_SourceDataAdapter.Fill(dt_CommitteeMember_Committee)
            For Each dr_CommitteeMember_Committee In dt_CommitteeMember_Committee.Rows                  ' added 2/10/08
                If Not IsDBNull(dr_CommitteeMember_Committee("com_pk")) Then
                    Dim dr_CommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                    dr_CommitteeMember.CommitteeMemberID = mint_CommitteeMemberID
                    dr_CommitteeMember.CommitteeID = dr_CommitteeMember_Committee("com_pk")
                    dr_CommitteeMember.ProfileID = intIndProfileID
                    dr_CommitteeMember.OrgProfileID = intOrgProfileID
                    dr_CommitteeMember.Title = mobj_ConversionGateway.IFNull(dr_CommitteeMember_Committee("title"), "").ToString.Trim
                    dr_CommitteeMember.DateChanged = DateTime.Now                  ' 4/20/09
                    dr_CommitteeMember.DateCreated = DateTime.Now                  ' 4/20/09
                    dr_CommitteeMember.ChangedBy = "wc conversion from lanrovio"

                    ' A start date is taken only when Len of the value is 8, it is a date and it
                    ' is later than 1/1/1900. Any other length, or an eight-character value that
                    ' is not a date, sets MemberSince to now. A valid date on or before 1/1/1900
                    ' leaves it unset.
                    If Len(dr_CommitteeMember_Committee("com_begin")) = 8 Then
                        If IsDate(dr_CommitteeMember_Committee("com_begin")) Then
                            If CDate(dr_CommitteeMember_Committee("com_begin")) > CDate("01/01/1900") Then
                                dr_CommitteeMember.MemberSince = dr_CommitteeMember_Committee("com_begin")
                            End If
                        Else
                            dr_CommitteeMember.MemberSince = Date.Now
                        End If
                    Else
                        dr_CommitteeMember.MemberSince = Date.Now
                    End If

                    ' The term end uses the same three tests but has no fallback; when they pass,
                    ' it sets both DateInactive and TermExpires.
                    If Len(dr_CommitteeMember_Committee("col_termend")) = 8 Then
                        If IsDate(dr_CommitteeMember_Committee("col_termend")) Then
                            If CDate(dr_CommitteeMember_Committee("col_termend")) > CDate("01/01/1900") Then
                                dr_CommitteeMember.DateInactive = dr_CommitteeMember_Committee("col_termend")
                                dr_CommitteeMember.TermExpires = dr_CommitteeMember_Committee("col_termend")
                            End If
                        End If
                    End If
                    ' Active links add the AffPro row directly to the shared table, without going
                    ' through AddAffPro.
                    If dr_CommitteeMember_Committee("col_active").ToString.Trim.ToUpper = "Y" Then

                        dr_CommitteeMember.Active = True
                        Dim dr_AffPro As DsAffPro.AffProRow
                        dr_AffPro = mobj_DestTable_AffPro.NewAffProRow
                        If Len(dr_CommitteeMember_Committee("com_name").ToString.Trim) > 254 Then
                            dr_AffPro.AffCode = Left(dr_CommitteeMember_Committee("com_name").ToString.Trim, 254)
                        Else
                            dr_AffPro.AffCode = dr_CommitteeMember_Committee("com_name").ToString.Trim
                        End If
                        dr_AffPro.ProfileID = intIndProfileID
                        mobj_DestTable_AffPro.Rows.Add(dr_AffPro)
                    Else
                        dr_CommitteeMember.Active = False
                    End If
                    mobj_DestTable_CommitteeMember.Rows.Add(dr_CommitteeMember)
                    ' The ID advances only for rows actually added, that is, links with a non-null
                    ' committee key.
                    mint_CommitteeMemberID = mint_CommitteeMemberID + 1             ' incrment committee member ID
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues one activity row; nothing is written here, the whole table is written after the
    ''' organization loop in RunConversion.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strActivityType As String, ByVal intActivityTypeID As Integer, ByVal dteActivityDate As Date)
        Dim drNew As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        drNew.ProfileID = intProfileID
        drNew.ActivityTypeID = intActivityTypeID
        drNew.ActivityType = strActivityType
        drNew.ActivityDate = dteActivityDate
        drNew.Descr = drNew.ActivityType
        drNew.DateChanged = DateTime.Now
        drNew.DateCreated = DateTime.Now
        drNew.ChangedBy = "wc conversion from lanrovio"
        mobj_DestTable_MemberActivity.Rows.Add(drNew)
    End Sub

    ''' <summary>
    ''' Builds billing rows for one organization from its next-bill record joined to active billing
    ''' lines whose item key is 0, taking the top row by highest bil_pk, and writes them straight
    ''' away. The anchor month comes from the next-bill date, the anchor day is always 1 and the
    ''' starting year is the join year. Rows are marked inactive for non-members.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal dteJoined As Date, ByVal bolMember As Boolean)
        Try
            Dim dt_Billing_Profile As New DataTable
            Dim dr_Billing_Profile As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 bin_nextbill, itm_name, bil_itmfk, bic_name, bil_rate FROM mmbilnxt LEFT OUTER JOIN mmbillin ON mmbilnxt.bin_bihfk = mmbillin.bil_bihfk LEFT OUTER JOIN mmitm ON mmbillin.bil_itmfk = mmitm.itm_pk LEFT OUTER JOIN mmbilhed ON mmbillin.bil_bihfk = mmbilhed.bih_pk LEFT OUTER JOIN mmbilcyc ON mmbilhed.bih_bicfk = mmbilcyc.bic_pk WHERE bil_itmfk = 0 and bil_active = 'Y' and bin_orgfk = " & intProfileID.ToString.Trim & " order by bil_pk desc"       ' updated 10/21/10
            mobj_SourceDataAdapter.Fill(dt_Billing_Profile)                                                                                                                                                                                                                                      ' to get only membership yearly fee
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 bin_nextbill, itm_name, bil_itmfk, bic_name, bil_rate FROM mmbilnxt LEFT OUTER JOIN mmbillin ON mmbilnxt.bin_bihfk = mmbillin.bil_bihfk LEFT OUTER JOIN mmitm ON mmbillin.bil_itmfk = mmitm.itm_pk LEFT OUTER JOIN mmbilhed ON mmbillin.bil_bihfk = mmbilhed.bih_pk LEFT OUTER JOIN mmbilcyc ON mmbilhed.bih_bicfk = mmbilcyc.bic_pk WHERE bil_itmfk = 0 and bil_active = 'Y' and bin_orgfk = " & intProfileID.ToString.Trim & " order by bil_pk desc"       ' updated 10/21/10
            mobj_SourceDataAdapter.Fill(dt_Billing_Profile)                                                                                                                                                                                                                                      ' to get all parameters
            Dim intLineCount As Integer = dt_Billing_Profile.Rows.Count
            Dim dt_Billing As New dsBilling.BillingDataTable
            For Each dr_Billing_Profile In dt_Billing_Profile.Rows

                Dim dr_Billing As dsBilling.BillingRow = dt_Billing.NewBillingRow
                dr_Billing.ProfileID = intProfileID
                ' bin_nextbill must convert to a date here; its month becomes the anchor month.
                dr_Billing.AnchorMonth = CType(dr_Billing_Profile("bin_nextbill"), Date).Month
                dr_Billing.AnchorDay = 1
                dr_Billing.StartingYear = dteJoined.Year
                dr_Billing.RevenueItem = dr_Billing_Profile("itm_name")
                ' Item key 0 is found in the list only if an active revenue item had key 0;
                ' otherwise the catch-all item number is used.
                If marl_ItemNum.Contains(dr_Billing_Profile("bil_itmfk").ToString) Then          ' 1/23/09
                    dr_Billing.ItemNum = dr_Billing_Profile("bil_itmfk")
                Else
                    dr_Billing.ItemNum = mint_MiscRevItemNum
                End If
                dr_Billing.Quantity = 1.0
                dr_Billing.YearlyAmount = Math.Round(dr_Billing_Profile("bil_rate"), 2)

                ' YearlyAmount is the source rate rounded to cents, and the per-cycle amount
                ' divides it by the number of cycles: 250.00 quarterly gives 62.50 every 3 months,
                ' and 250.00 monthly gives 20.83 every month. Any cycle name not listed bills the
                ' full amount every 12 months.
                Select Case dr_Billing_Profile("bic_name").ToString.Trim.ToUpper           ' 3/26/10
                    Case "SEMI-ANNUAL"
                        dr_Billing.BillingCycle = "Every 6 Months"
                        dr_Billing.AmountPerCycle = Math.Round(dr_Billing.YearlyAmount / 2, 2)
                    Case "QUARTERLY"
                        dr_Billing.BillingCycle = "Every 3 Months"
                        dr_Billing.AmountPerCycle = Math.Round(dr_Billing.YearlyAmount / 4, 2)
                    Case "MONTHLY"
                        dr_Billing.BillingCycle = "Every Month"
                        dr_Billing.AmountPerCycle = Math.Round(dr_Billing.YearlyAmount / 12, 2)
                    Case Else
                        dr_Billing.BillingCycle = "Every 12 Months"
                        dr_Billing.AmountPerCycle = dr_Billing.YearlyAmount
                End Select

                ' With quantity 1, the unit price equals the per-cycle amount.
                dr_Billing.UnitPrice = dr_Billing.AmountPerCycle
                dr_Billing.DateCreated = Date.Now
                dr_Billing.DateChanged = Date.Now
                dr_Billing.ChangedBy = "wc conversion from lanrovio"
                dr_Billing.Notes = dr_Billing_Profile("bin_nextbill").ToString.Trim
                dr_Billing.Descr = dr_Billing_Profile("itm_name")
                ' Billing for a non-member is still converted but flagged inactive.
                dr_Billing.Inactive = Not bolMember                              ' added 5/1/09
                dt_Billing.Rows.Add(dr_Billing)
            Next

            If dt_Billing.Rows.Count > 0 Then
                Dim bolFirstIsert As Boolean = False
                If mbol_FirstBillingInsert = True Then
                    bolFirstIsert = True
                Else
                    bolFirstIsert = False
                End If
                mobj_ConversionGateway.PopulateBillingTable(dt_Billing, bolFirstIsert, False, Nothing)
                mbol_FirstBillingInsert = False
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts contact history entries from the source, each tied to its organization's org_pk and
    ''' naming the person talked with and the user who logged it, then writes them in one call. The
    ''' where clause on the joined organization columns keeps only entries of active organizations
    ''' whose status is not 999.
    ''' </summary>
    Private Sub AddContacts()                       ' 1/25/16 updated contact type
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmtce.*, org_pk, org_ostfk, tcc_name, usr_lanid, usr_firstname, usr_lastname, con_firstname, con_lastname from mmtce left outer join mmorg on tce_orgfk = org_pk " & _
                                                               "left outer join mmusys on tce_usrfk = usr_pk left outer join mmtcectp on tcc_pk = tce_tccfk left outer join mmcon on tce_confk = con_pk " & _
                                                               "where org_ostfk not in (999) and org_active = 'Y' order by org_pk"
            ' The shared source table is cleared first so a fill never adds to rows left from an
            ' earlier fill.
            mobj_SourceTable_Contact.Clear()
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Contact)
            Dim dr_Contact As DataRow
            Dim intLineCnt = mobj_SourceTable_Contact.Rows.Count
            For Each dr_Contact In mobj_SourceTable_Contact.Rows
                Dim dr As dsContact.ContactRow = mobj_DestTable_Contact.NewContactRow
                If mobj_ConversionGateway.IsValidDate(dr_Contact("tce_taskbegin")) Then
                    dr.ContactDate = dr_Contact("tce_taskbegin")
                Else
                    dr.ContactDate = DateTime.Now
                End If
                ' An empty contact type name is stored as "Unknown".
                dr.ContactType = IIf(mobj_ConversionGateway.IFNull(dr_Contact("tcc_name").ToString.Trim, "") <> "", dr_Contact("tcc_name").ToString.Trim, "Unknown")
                dr.Descr = dr_Contact("tce_results").ToString.Trim + " " + dr_Contact("tce_task").ToString.Trim
                dr.DateCreated = DateTime.Now                                        ' added 11/15/09
                dr.DateChanged = DateTime.Now                                        ' added 11/15/09
                dr.ChangedBy = "wc conversion from lanrovio"
                dr.TalkedWith = Trim(mobj_ConversionGateway.IFNull(dr_Contact("con_firstname").ToString.Trim, "") & " " & mobj_ConversionGateway.IFNull(dr_Contact("con_lastname").ToString.Trim, ""))
                ' ProfileId is the organization key. Entries whose organization is skipped later
                ' in the profile loop are removed by DeleteContactWithoutProfile.
                dr.ProfileId = dr_Contact("org_pk")  ' added 3/5/11

                dr.Contactee = Trim(mobj_ConversionGateway.IFNull(dr_Contact("usr_firstname").ToString.Trim, "") & " " & mobj_ConversionGateway.IFNull(dr_Contact("usr_lastname").ToString.Trim, ""))                  '3/1/12

                dr.ReminderDate = DateTime.Now         ' 3/1/12
                Dim strRDate As String = ""
                strRDate = mobj_ConversionGateway.IFNull(dr_Contact("tce_resultsdate").ToString.Trim, "")           ' 3/1/12
                ' The subject has the shape "Completed <results date> Status: <status>", with
                ' empty parts left blank, and is then cut to the Subject column's MaxLength.
                dr.Subject = Left("Completed " & strRDate & " Status: " & dr_Contact("tce_status").ToString.Trim, dr.Table.Columns("Subject").MaxLength)       ' added 8/2/11, 3/27/13 added left for column length


                mobj_DestTable_Contact.Rows.Add(dr) ' added 1/8/09
            Next
            If mobj_DestTable_Contact.Rows.Count > 0 Then
                Dim bolFirstIsert As Boolean = False
                If mbol_FirstContactInsert = True Then
                    bolFirstIsert = True
                Else
                    bolFirstIsert = False
                End If
                mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, bolFirstIsert, False, Nothing)
                mbol_FirstContactInsert = False
            End If
            mobj_Message.AddMessage("Contacts Created", StatusMessage.MessageType.Message)        ' added 2/13/09
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one direct delete on the destination for listings whose ProfileID has no profile, such
    ''' as those created for organizations that the profile query or the blank-name check skipped.
    ''' </summary>
    Private Sub DeleteListingWithoutProfile()
        Try
            Dim cn As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cmd.CommandText = "delete from listing where profileid not in (select profileid from profile)"               ' added 5/18/09  updated 1/9/12
            cmd.ExecuteNonQuery()
            mobj_Message.AddMessage("Unwanted Listings Deleted", StatusMessage.MessageType.Message)        '8/3/09
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as DeleteListingWithoutProfile, applied to contact history rows.
    ''' </summary>
    Private Sub DeleteContactWithoutProfile()                  ' 11/15/09
        Try
            Dim cn As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cmd.CommandText = "delete from contact where profileid not in (select profileid from profile)"               ' added 5/18/09  updated 1/9/12 changed 1/25/16
            cmd.ExecuteNonQuery()
            mobj_Message.AddMessage("Unwanted Contacts Deleted", StatusMessage.MessageType.Message)        '8/3/09
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

#Region " Transaction Conversion Functions "
    ''' <summary>
    ''' Converts one organization's financial history and writes it before the next organization is
    ''' read. Each positive type-A transaction becomes an invoice with a running InvoiceNum, and
    ''' each of its positive lines becomes a line item. Type-P payment lines sharing the line's
    ''' trctrlfk1 are applied to it, capped at the amount still open, and each produces a payment
    ''' and a header row. Type P or R lines linked to a payment become payment adjustments, and C/W
    ''' lines sharing trctrlfk1 become line adjustments.
    ''' </summary>
    Private Sub AddTransactions(ByVal SourceRow_Profile As DataRow)              ' 2/12/09
        Dim dt_Invoice As New dsInvoice.InvoiceDataTable                     ' added 8/19/08
        Dim dt_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable    ' added 8/19/08
        Dim dt_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable     ' added 8/19/08
        Dim dt_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable     ' added 8/19/08
        Dim dt_Adjustments As New dsAdjustments.AdjustmentsDataTable     ' added 2/12/09

        ' Add Invoices from MMTRA
        Dim dt_Tra As New DataTable
        ' Only positive charges of type A dated on or after the source's 1/1/1900 are converted,
        ' ordered by effective date, so invoice numbers rise with invoice dates within each
        ' organization.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra where tra_orgfk = " & SourceRow_Profile("org_pk") & " " & _
                                                    "and tra_amount > 0 and tra_trttype = 'A' and tra_effective >= ctod('01/01/1900') order by tra_effective"           ' changed 4/25/14
        mobj_SourceDataAdapter.Fill(dt_Tra)
        Dim intTraNum = dt_Tra.Rows.Count
        Dim dr_Tra As DataRow
        For Each dr_Tra In dt_Tra.Rows
            Dim dr_Invoice As dsInvoice.InvoiceRow
            dr_Invoice = dt_Invoice.NewInvoiceRow
            Dim dblAmountPaid As Double = 0
            dr_Invoice.ProfileID = SourceRow_Profile("org_pk").ToString.Trim
            dr_Invoice.InvoiceNum = mint_InvoiceNum
            dr_Invoice.TotalCost = dr_Tra("tra_amount")                   ' invoice amount
            ' A date not later than 1/1/1900 is replaced by the current time, both for the invoice
            ' date and, below, for the due date.
            If CDate(dr_Tra("tra_effective")) > CDate("1/1/1900") Then
                dr_Invoice.InvoiceDate = dr_Tra("tra_effective")               ' invoice date
            Else
                dr_Invoice.InvoiceDate = Date.Now
            End If
            dr_Invoice.DiscountAmount = 0
            dr_Invoice.ReferenceNum = "LANROVIO tra_number " & dr_Tra("tra_number").ToString.Trim   ' reference
            If CDate(dr_Tra("tra_due")) > CDate("1/1/1900") Then
                dr_Invoice.DateDue = dr_Tra("tra_due")                    ' due date
            Else
                dr_Invoice.DateDue = Date.Now
            End If
            dr_Invoice.DateCreated = Date.Now                             ' date created
            dr_Invoice.DateChanged = Date.Now                             ' date changed
            dr_Invoice.ChangedBy = "wc conversion from lanrovio"                           ' 10/21/10
            dr_Invoice.Posted = False                                    ' 4/15/09
            dt_Invoice.Rows.Add(dr_Invoice)

            ' Add Revenue lines from MMTRA
            Dim dt_Trl As New DataTable
            ' The inner join with items drops lines whose item is not found, and only positive
            ' lines become invoice line items.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select trl_pk, trl_itmfk, trl_amount, trl_begin, trl_end, trl_trctrlfk1, itm_name from mmtralin inner join mmitm on trl_itmfk = itm_pk where trl_amount > 0 and trl_trafk = " & dr_Tra("tra_pk")
            ' changed 1/26/09 to select only matching debit for credit from last insert
            mobj_SourceDataAdapter.Fill(dt_Trl)
            Dim intTrlcnt = dt_Trl.Rows.Count
            Dim dr_Trl As DataRow
            For Each dr_Trl In dt_Trl.Rows
                Dim dr_InvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
                dr_InvoiceLineItem = dt_InvoiceLineItem.NewInvoiceLineItemRow
                Dim dblInvoiceAmount As Double = 0                                            ' added 2/12/09
                ' The source line key is kept as LineItemID, and payments and adjustments below
                ' point back to it.
                dr_InvoiceLineItem.LineItemID = dr_Trl("trl_pk")                                                     ' Line item ID
                dr_InvoiceLineItem.InvoiceNum = dr_Invoice.InvoiceNum
                ' Lines whose item was not converted are filed under the catch-all revenue item.
                If marl_ItemNum.Contains(dr_Trl("trl_itmfk").ToString.Trim) Then
                    dr_InvoiceLineItem.ItemNum = dr_Trl("trl_itmfk")
                Else
                    dr_InvoiceLineItem.ItemNum = mint_MiscRevItemNum
                End If
                dr_InvoiceLineItem.Item = dr_Trl("itm_name").ToString.Trim
                dr_InvoiceLineItem.Descr = dr_InvoiceLineItem.Item
                dr_InvoiceLineItem.Amount = dr_Trl("trl_amount")                    ' unit price
                ' dblInvoiceAmount is the open balance of this one line: payments subtract from
                ' it, payment-linked adjustments add back, and C/W adjustments add their signed
                ' amounts.
                dblInvoiceAmount = dr_InvoiceLineItem.Amount                                   ' amount to be used up if needed to make balance zero
                dr_InvoiceLineItem.UnitPrice = dr_Trl("trl_amount")
                dr_InvoiceLineItem.Quantity = 1.0
                If mobj_ConversionGateway.IsValidDate(dr_Trl("trl_begin")) Then
                    dr_InvoiceLineItem.ServicePeriod_StartPeriod = dr_Trl("trl_begin")
                End If
                If mobj_ConversionGateway.IsValidDate(dr_Trl("trl_end")) Then
                    dr_InvoiceLineItem.ServicePeriod_EndPeriod = dr_Trl("trl_end")
                End If
                dr_InvoiceLineItem.ApplyDate = dr_Invoice.InvoiceDate
                dr_InvoiceLineItem.DateCreated = DateTime.Now
                dr_InvoiceLineItem.DateChanged = DateTime.Now                  ' date changed
                dr_InvoiceLineItem.ChangedBy = "wc conversion from lanrovio"
                dt_InvoiceLineItem.Rows.Add(dr_InvoiceLineItem)

                ' Add Transaction payments and credits from MMTRA
                Dim dt_TraP As New DataTable
                ' Payments are the negative lines of type-P transactions for this organization
                ' that share the line's trctrlfk1 value.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where trl_amount < 0 and tra_orgfk = " & SourceRow_Profile("org_pk") & " " & _
                                                            "and tra_trttype = 'P' and trl_trctrlfk1 = " & dr_Trl("trl_trctrlfk1")
                mobj_SourceDataAdapter.Fill(dt_TraP)
                Dim intTraPIL = dt_TraP.Rows.Count
                Dim dr_TraP As DataRow
                For Each dr_TraP In dt_TraP.Rows
                    Dim dr_InvoicePayment As dsInvoicePayments.InvoicePaymentsRow
                    dr_InvoicePayment = dt_InvoicePayments.NewInvoicePaymentsRow
                    Dim dblPayAmount As Double = 0                                           ' added 2/12/09
                    ' PaymentID and PaymentHeaderID both take the source line key, so each payment
                    ' line gets its own header row.
                    dr_InvoicePayment.PaymentID = dr_TraP("trl_pk")                                                      ' it's unique, why?
                    dr_InvoicePayment.PaymentHeaderID = dr_InvoicePayment.PaymentID                           ' added 8/22/08
                    dr_InvoicePayment.PaymentTypeID = 2                                      ' added 9/25/08
                    dr_InvoicePayment.ProfileID = dr_Invoice.ProfileID           ' added 8/22/08
                    ' Source payment lines are negative and are flipped to positive here. With a
                    ' line of 100 and payments of 60 and 70, the first applies 60 (40 left) and
                    ' the second is cut to 40 (0 left).
                    If -CDbl(dr_TraP("trl_amount")) > dblInvoiceAmount Then       ' if this is true then the payment is greater than the debit amount, will use to make invoice balance zero
                        dr_InvoicePayment.Amount = dblInvoiceAmount
                    Else
                        dr_InvoicePayment.Amount = -CDbl(dr_TraP("trl_amount"))                                             ' payment amount
                    End If
                    dblInvoiceAmount = dblInvoiceAmount - dr_InvoicePayment.Amount
                    ' dblPayAmount is declared inside this loop, so it holds only this payment's
                    ' applied amount, which caps the adjustments linked to it.
                    dblPayAmount = dblPayAmount + dr_InvoicePayment.Amount           ' added 2/12/09
                    dr_InvoicePayment.InvoiceNumber = dr_Invoice.InvoiceNum                                       ' added 8/22/08
                    dr_InvoicePayment.InvoiceLineItemID = dr_InvoiceLineItem.LineItemID      ' added 8/27/08
                    dr_InvoicePayment.CheckNum = dr_TraP("tra_reference").ToString.Trim                                            ' added 12/17/08
                    If mobj_ConversionGateway.IsValidDate(CDate(dr_TraP("tra_effective"))) Then
                        dr_InvoicePayment.PaymentDate = dr_TraP("tra_effective")
                        dr_InvoicePayment.ApplyDate = dr_TraP("tra_effective")
                    Else
                        dr_InvoicePayment.PaymentDate = Date.Now
                        dr_InvoicePayment.ApplyDate = Date.Now
                    End If
                    dr_InvoicePayment.DateCreated = Date.Now    ' added 9/10/09
                    dr_InvoicePayment.DateChanged = Date.Now                     ' added 9/10/09
                    dr_InvoicePayment.ChangedBy = "wc conversion from lanrovio"
                    dr_InvoicePayment.Posted = False                              ' 4/15/09

                    ' AmountPaid sums the applied amounts over all lines of the invoice and is
                    ' stored after the line loop.
                    dblAmountPaid = dblAmountPaid + dr_InvoicePayment.Amount     ' added 12/17/08

                    Dim dr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow
                    dr_PaymentHeader = dt_PaymentHeader.NewPaymentHeaderRow
                    dr_PaymentHeader.PaymentHeaderID = dr_InvoicePayment.PaymentHeaderID               'continue to create new payment header
                    dr_PaymentHeader.PaymentTypeID = dr_InvoicePayment.PaymentTypeID
                    dr_PaymentHeader.ProfileID = dr_InvoicePayment.ProfileID
                    dr_PaymentHeader.Amount = dr_InvoicePayment.Amount
                    dr_PaymentHeader.CheckNum = dr_InvoicePayment.CheckNum
                    dr_PaymentHeader.PaymentDate = dr_InvoicePayment.PaymentDate
                    dr_PaymentHeader.ApplyDate = dr_InvoicePayment.ApplyDate
                    dr_PaymentHeader.DateCreated = Date.Now    ' added 9/10/09
                    dr_PaymentHeader.DateChanged = Date.Now                     ' added 9/10/09
                    dr_PaymentHeader.ChangedBy = "wc conversion from lanrovio"
                    ' A payment that applies nothing, because the line was already fully paid, is
                    ' not stored, and its header is dropped with it.
                    If dr_InvoicePayment.Amount > 0 Then
                        dt_InvoicePayments.Rows.Add(dr_InvoicePayment)
                        dt_PaymentHeader.Rows.Add(dr_PaymentHeader)
                    End If

                    ' search for adjustments to payment outside of Dues and add to adjustments table
                    Dim dt_TraPLinkedAdejustments As New DataTable
                    ' Linked adjustments are positive lines of type P or R for this organization
                    ' whose trctrlfk2 points at this payment line's key.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where tra_orgfk = " & _
                        SourceRow_Profile("org_pk") & " and trl_amount > 0 and trl_trctrlfk1 = " & _
                        dr_TraP("trl_trctrlfk1") & " " & "and trl_trctrlfk2 = " & dr_TraP("trl_pk") & " and tra_trttype in ('P','R')"           ' added R 2/12/09
                    mobj_SourceDataAdapter.Fill(dt_TraPLinkedAdejustments)
                    Dim intCnt = dt_TraP.Rows.Count
                    Dim dr_TraPLinkedAdjustment As DataRow
                    For Each dr_TraPLinkedAdjustment In dt_TraPLinkedAdejustments.Rows
                        mobj_Message.AddMessage("InvNum " & dr_Invoice.InvoiceNum & " PayAdj " & dr_TraPLinkedAdjustment("trl_pk"), StatusMessage.MessageType.Message)
                        Dim dr_Adjustment As dsAdjustments.AdjustmentsRow
                        dr_Adjustment = dt_Adjustments.NewAdjustmentsRow
                        dr_Adjustment.AdjustmentID = mint_AdjustmentID
                        dr_Adjustment.AdjustmentTypeID = 3
                        dr_Adjustment.AdjustmentType = "Converted TranType " & dr_TraPLinkedAdjustment("tra_trttype").ToString.Trim
                        dr_Adjustment.ReferenceNum = "tra_pk " & dr_TraPLinkedAdjustment("tra_pk").ToString.Trim
                        dr_Adjustment.ProfileID = dr_Invoice.ProfileID
                        ' A linked credit becomes a negative adjustment no larger than the applied
                        ' payment. With 40 applied and a credit of 25, the adjustment is -25,
                        ' leaving 15 in dblPayAmount and raising the line's open amount by 25.
                        If CDbl(dr_TraPLinkedAdjustment("trl_amount")) > dblPayAmount Then    ' if the credit is more than the payment then assign only the available amount credited
                            dr_Adjustment.AdjustmentAmount = -dblPayAmount
                        Else
                            dr_Adjustment.AdjustmentAmount = -CDbl(dr_TraPLinkedAdjustment("trl_amount"))
                        End If
                        dblPayAmount = dblPayAmount + dr_Adjustment.AdjustmentAmount
                        dblInvoiceAmount = dblInvoiceAmount - dr_Adjustment.AdjustmentAmount
                        dr_Adjustment.InvoiceNum = dr_Invoice.InvoiceNum
                        dr_Adjustment.PaymentID = dr_InvoicePayment.PaymentID
                        If mobj_ConversionGateway.IsValidDate(dr_TraPLinkedAdjustment("tra_effective")) Then
                            dr_Adjustment.AdjustmentDate = dr_TraPLinkedAdjustment("tra_effective")
                        Else
                            dr_Adjustment.AdjustmentDate = dr_Invoice.InvoiceDate       ' changed to invoice date 3/4/11
                        End If
                        dr_Adjustment.ApplyDate = dr_Adjustment.AdjustmentDate
                        dr_Adjustment.DateCreated = Date.Now
                        dr_Adjustment.DateChanged = Date.Now
                        dr_Adjustment.ChangedBy = "wc conversion from lanrovio"
                        ' Zero-amount adjustments are dropped and do not consume an AdjustmentID.
                        If dr_Adjustment.AdjustmentAmount <> 0 Then
                            dt_Adjustments.Rows.Add(dr_Adjustment)
                            mint_AdjustmentID = mint_AdjustmentID + 1
                        End If
                    Next
                Next


                ' Add Adjustments
                Dim dt_TraC As New DataTable
                ' Line adjustments are type C or W lines of this organization sharing the line's
                ' trctrlfk1, largest amount first.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where tra_orgfk = " & SourceRow_Profile("org_pk") & _
                                                            " and tra_trttype in ('C','W') and " & _
                                                            "trl_trctrlfk1 = " & dr_Trl("trl_trctrlfk1") & " order by trl_amount desc"  ' sort so positive offsets negative
                mobj_SourceDataAdapter.Fill(dt_TraC)
                Dim intCcnt = dt_TraC.Rows.Count
                Dim dr_TraC As DataRow
                For Each dr_TraC In dt_TraC.Rows
                    Dim dr_Adjustment As dsAdjustments.AdjustmentsRow
                    dr_Adjustment = dt_Adjustments.NewAdjustmentsRow
                    dr_Adjustment.AdjustmentID = mint_AdjustmentID
                    dr_Adjustment.AdjustmentTypeID = 4
                    dr_Adjustment.AdjustmentType = "Converted TranType " & dr_TraC("tra_trttype").ToString.Trim
                    dr_Adjustment.ProfileID = dr_Invoice.ProfileID
                    ' A positive C/W amount is added to the open balance as is, while a negative
                    ' one is capped so the balance does not go below zero. With 30 open, a +10
                    ' line makes 40 and a later -50 line is cut to -40, leaving 0.
                    If dr_TraC("trl_amount") > 0 Then    ' changed 1/28/09 added section to handle positive numbers from lanrovio
                        dr_Adjustment.AdjustmentAmount = dr_TraC("trl_amount")
                    Else
                        If -CDbl(dr_TraC("trl_amount")) > dblInvoiceAmount Then   ' added 2/12/09 changed from blnAmountPaid to blnInvoiceAmount
                            dr_Adjustment.AdjustmentAmount = -dblInvoiceAmount
                        Else
                            dr_Adjustment.AdjustmentAmount = dr_TraC("trl_amount")   ' should be negative number here
                        End If
                    End If
                    dblInvoiceAmount = dblInvoiceAmount + dr_Adjustment.AdjustmentAmount
                    dr_Adjustment.InvoiceNum = dr_Invoice.InvoiceNum
                    dr_Adjustment.InvoiceLineItemID = dr_InvoiceLineItem.LineItemID
                    If mobj_ConversionGateway.IsValidDate(dr_TraC("tra_effective")) Then
                        dr_Adjustment.AdjustmentDate = dr_TraC("tra_effective")
                    Else
                        dr_Adjustment.AdjustmentDate = dr_Invoice.InvoiceDate
                    End If
                    dr_Adjustment.ApplyDate = dr_Adjustment.AdjustmentDate
                    dr_Adjustment.DateCreated = Date.Now
                    dr_Adjustment.DateChanged = Date.Now
                    dr_Adjustment.ChangedBy = "wc conversion from lanrovio"
                    If dr_Adjustment.AdjustmentAmount <> 0 Then
                        dt_Adjustments.Rows.Add(dr_Adjustment)
                        mint_AdjustmentID = mint_AdjustmentID + 1
                    End If
                Next
            Next
            ' Set after all lines are processed, since payments for every line of the invoice feed
            ' the total.
            dr_Invoice.AmountPaid = dblAmountPaid
            mint_InvoiceNum = mint_InvoiceNum + 1
        Next

        ' Each of the five tables is written for this organization before returning, using its
        ' first-insert flag as described on the field declarations.
        If dt_Invoice.Rows.Count > 0 Then
            Dim bolFirstIsert As Boolean = False
            If mbol_FirstInvoiceInsert = True Then
                bolFirstIsert = True
            Else
                bolFirstIsert = False
            End If
            mobj_ConversionGateway.PopulateInvoiceTable(dt_Invoice, bolFirstIsert, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If
        If dt_InvoiceLineItem.Rows.Count > 0 Then
            Dim bolFirstIsert As Boolean = False
            If mbol_FirstInvoiceLineItemInsert = True Then
                bolFirstIsert = True
            Else
                bolFirstIsert = False
            End If
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(dt_InvoiceLineItem, bolFirstIsert, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If
        If dt_InvoicePayments.Rows.Count > 0 Then
            Dim bolFirstIsert As Boolean = False
            If mbol_FirstInvoicePaymentInsert = True Then
                bolFirstIsert = True
            Else
                bolFirstIsert = False
            End If
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(dt_InvoicePayments, bolFirstIsert, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If
        If dt_PaymentHeader.Rows.Count > 0 Then
            Dim bolFirstIsert As Boolean = False
            If mbol_FirstPaymentHeaderInsert = True Then
                bolFirstIsert = True
            Else
                bolFirstIsert = False
            End If
            mobj_ConversionGateway.PopulatePaymentHeaderTable(dt_PaymentHeader, bolFirstIsert, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If
        If dt_Adjustments.Rows.Count > 0 Then
            Dim bolFirstIsert As Boolean = False
            If mbol_FirstAdjustmentInsert = True Then
                bolFirstIsert = True
            Else
                bolFirstIsert = False
            End If
            mobj_ConversionGateway.PopulateAdjustmentsTable(dt_Adjustments, bolFirstIsert, True, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If
    End Sub

#End Region

#Region " Add Users "

    ''' <summary>
    ''' Copies active source users with a non-blank login name into Users, once per login name, then
    ''' appends two administrative accounts numbered just above the highest user number seen, and
    ''' writes the table. For example, with a highest usr_pk of 27 the two extra accounts get 28 and
    ''' 29.
    ''' </summary>
    Private Sub AddUsers()                   ' added 4/9/2009
        Dim ar_UserNames As New ArrayList
        Dim dt_Users As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmusys where usr_active = 'Y' order by usr_lanid"
        mobj_SourceDataAdapter.Fill(dt_Users)
        Dim dr_User As DataRow
        Dim intUser = 0
        For Each dr_User In dt_Users.Rows
            If dr_User("usr_lanid").ToString.Trim <> "" Then
                ' Rows are ordered by login name, so the first row for a repeated name is kept and
                ' later ones are skipped.
                If ar_UserNames.Contains(dr_User("usr_lanid").ToString.Trim) = False Then
                    Dim dr As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
                    dr.ProfileId = 0
                    dr.UserNum = dr_User("usr_pk")
                    dr.UserName = dr_User("usr_lanid").ToString.Trim
                    dr.FullName = dr_User("usr_firstname").ToString.Trim + " " + dr_User("usr_lastname").ToString.Trim
                    dr.Pass = "welcome"
                    dr.Email = dr_User("usr_email")
                    dr.DateCreated = Date.Now
                    dr.DateChanged = Date.Now
                    If dr.UserNum > intUser Then
                        intUser = dr.UserNum
                    End If
                    mobj_DestTable_Users.Rows.Add(dr)
                    ar_UserNames.Add(dr_User("usr_lanid").ToString.Trim)
                End If
            End If
        Next

        ' intUser stays 0 when no user was added, so the two extra accounts then take numbers 1
        ' and 2.
        Dim dr_SystemAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        dr_SystemAdmin.ProfileId = 0
        dr_SystemAdmin.UserNum = intUser + 1
        dr_SystemAdmin.UserName = "convadmin"
        dr_SystemAdmin.FullName = "Belbenix Administrator Account"
        dr_SystemAdmin.Pass = "<ADMIN_PASSWORD>"
        dr_SystemAdmin.DateCreated = Date.Now
        dr_SystemAdmin.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(dr_SystemAdmin)                                       ' added 11/29/08

        Dim dr_admin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        dr_admin.ProfileId = 0
        dr_admin.UserNum = dr_SystemAdmin.UserNum + 1
        dr_admin.UserName = "admin"
        dr_admin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        dr_admin.Pass = "admin"                      ' changed password 11/30/08
        dr_admin.DateCreated = Date.Now
        dr_admin.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(dr_admin)

        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)


    End Sub

#End Region

#Region " Map Address "
    ''' <summary>
    ''' Adds the organization's first address of the given source type as an extra ProfileAddress,
    ''' of type Mailing (2) or Billing (4). It is skipped when its first line is already recorded
    ''' for this profile in marl_Address, so an address matching the profile street or the split-off
    ''' PO box is not repeated.
    ''' </summary>
    Private Sub MapAddress(ByVal strAddressType As String, ByVal intOrg_PK As Integer, ByVal intProfileID As Integer, ByVal strAd1_ad1type As String)      ' changed 4/21/09
        Dim dteDefaultDate As Date = CDate("1/1/1900")
        Dim dt_Address As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1 left outer join mmcty on mmaddad1.ad1_ctyfk = mmcty.cty_pk left outer join mmspr on mmspr.spr_pk = mmcty.cty_sprfk " & _
                                                           "where mmaddad1.ad1_ad1type = " & Chr(34) & strAd1_ad1type & Chr(34) & " and ALLTRIM(ad1_table) = " & Chr(34) & "MMORG" & Chr(34) & " and ad1_parfk = " & intOrg_PK      'ad1_ad1Type changed 4/2/09 added spr.spr_code to get state code
        mobj_SourceDataAdapter.Fill(dt_Address)
        If dt_Address.Rows.Count > 0 Then
            Dim dr_Address As DataRow
            dr_Address = dt_Address.Rows(0)

            ' The key is built the same way MapProfileDataRow builds it, upper-cased first line
            ' followed by the ProfileId, which is what lets the two methods detect each other's
            ' addresses.
            If Not marl_Address.Contains(dr_Address("ad1_address1").ToString.ToUpper.Trim & intProfileID.ToString) Then      ' 5/3/09 changed to build address array
                Dim dr As dsProfileAddress.ProfileAddressRow
                dr = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                ' Any type name other than Mailing or Billing leaves AddressTypeID and
                ' ProfileDefault at their defaults.
                Select Case strAddressType.ToUpper
                    Case "MAILING"
                        dr.AddressTypeID = 2                      ' mailing
                        dr.ProfileDefault = False
                    Case "BILLING"
                        dr.AddressTypeID = 4                      ' billing
                        dr.ProfileDefault = False

                End Select
                dr.Address1 = dr_Address("ad1_address1").ToString.Trim
                dr.Address2 = dr_Address("ad1_address2").ToString.Trim
                dr.AddressType = strAddressType
                dr.City = dr_Address("city").ToString.Trim
                dr.Country = ""                                       ' 3/26/10
                dr.County = ""                                        ' 3/26/10
                dr.DateChanged = Date.Now                             ' 3/26/10
                dr.DateCreated = Date.Now                             ' 3/26/10
                dr.Descr = ""                                          ' 3/26/10
                dr.EndDate = dteDefaultDate                           ' 3/26/10
                dr.ProfileID = intProfileID
                dr.StartDate = dteDefaultDate                         ' 3/26/10
                dr.State = dr_Address("spr_code").ToString.Trim
                ' Same postal code split as in MapProfileDataRow: "12345-6789" becomes Zip "12345"
                ' and extension "6789".
                If Len(dr_Address("ad1_postalcode").ToString.Trim) >= 5 Then
                    dr.Zip = dr_Address("ad1_postalcode").ToString.Trim.Substring(0, 5)
                    If Len(dr_Address("ad1_postalcode").ToString.Trim) > 6 Then
                        dr.ZipExt = dr_Address("ad1_postalcode").ToString.Trim.Substring(6)
                    Else
                        dr.ZipExt = ""
                    End If
                Else
                    dr.Zip = ""
                    dr.ZipExt = ""
                End If

                mobj_DestTable_ProfileAddress.Rows.Add(dr)
                marl_Address.Add(dr.Address1.ToString.ToUpper.Trim & intProfileID.ToString)   ' 5/4/09
            End If
        End If
    End Sub
#End Region

#Region "Obtain Option Pack Affiliation Codes"
    ''' <summary>
    ''' Looks up the name for one option-pack key. intOPCK picks one of the six option tables (1 to
    ''' 6) and intOPPK is matched against that table's key. An empty string is returned when no row
    ''' matches.
    ''' </summary>
    Private Function GetOPAffCode(ByVal intOPCK As Integer, ByVal intOPPK As Integer)
        Dim strSQL As String
        Dim strAffCode As String = ""
        Dim dt_OP As New DataTable
        Select Case intOPCK
            Case 1
                strSQL = "select op1_name from mmopck1 where op1_pk "
            Case 2
                strSQL = "select op2_name from mmopck2 where op2_pk "
            Case 3
                strSQL = "select op3_name from mmopck3 where op3_pk "
            Case 4
                strSQL = "select op4_name from mmopck4 where op4_pk "
            Case 5
                strSQL = "select op5_name from mmopck5 where op5_pk "
            Case 6
                strSQL = "select op6_name from mmopck6 where op6_pk "
        End Select
        ' The shared command text becomes the chosen select plus the key comparison, for example
        ' intOPCK 2 with key 15 selects op2_name where op2_pk = 15.
        mobj_SourceDataAdapter.SelectCommand.CommandText = strSQL & " = " & intOPPK
        mobj_SourceDataAdapter.Fill(dt_OP)
        If dt_OP.Rows.Count > 0 Then
            strAffCode = mobj_ConversionGateway.IFNull(dt_OP.Rows(0)(0), "").ToString.Trim
        End If
        Return strAffCode
    End Function

#End Region

#Region "Add Committee"

#End Region

#Region " Add Events"

#Region " Add Sub Events"
    ''' <summary>
    ''' Copies source sub-events that begin at or after the query's cutoff into EventList, keeping
    ''' evs_pk as EventId, writes them, and then builds event prices. Events are closed to
    ''' registration when their end has passed or has no valid end date.
    ''' </summary>
    Private Sub AddSubEvents()             ' updated by 10/07/11
        Try

            ' The cutoff is written with the source's ctod function because this text runs on the
            ' source connection.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmevtsub where evs_begin >= ctod('1/1/2000')"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)
            Dim dr_EventRow As DataRow
            For Each dr_EventRow In mobj_SourceTable_Events.Rows

                Dim dr_Event As dsEventList.EventListRow = mobj_DestTable_EventList.NewRow
                dr_Event.EventId = dr_EventRow("evs_pk")
                dr_Event.Version = 2


                ' EventTime keeps only the time as short-time text in the current culture, and
                ' EventDate keeps only the date part, so both come from one source value.
                If mobj_ConversionGateway.IsValidDate(dr_EventRow("evs_begin")) Then
                    dr_Event.EventTime = CDate(dr_EventRow("evs_begin")).ToShortTimeString
                    dr_Event.EventDate = CDate(dr_EventRow("evs_begin")).Date

                End If

                If mobj_ConversionGateway.IsValidDate(dr_EventRow("evs_end")) Then
                    dr_Event.EndTime = CDate(dr_EventRow("evs_end")).ToShortTimeString

                    dr_Event.EventEndDate = CDate(dr_EventRow("evs_end")).Date

                End If


                dr_Event.EventName = mobj_ConversionGateway.IFNull(dr_EventRow("evs_name"), "").ToString.Trim  '   required do not allow nulls
                dr_Event.Descr = mobj_ConversionGateway.IFNull(dr_EventRow("evs_inetcomments"), "").ToString.Trim  '   required do not allow nulls
                dr_Event.DateCreated = Date.Now
                dr_Event.DateChanged = Date.Now
                dr_Event.Phone = ""
                dr_Event.RelatedWebsite = ""                        ' may not be needed
                dr_Event.OrgEvent = False
                dr_Event.IsPublic = True
                dr_Event.MembersOnly = False
                dr_Event.Internal = False
                dr_Event.ProfileID = 0
                dr_Event.MaxAttendees = dr_EventRow("evs_maxattend")

                ' An event whose end is already past, or whose end is not a valid date, is marked
                ' Closed.
                If mobj_ConversionGateway.IsValidDate(dr_EventRow("evs_end")) Then          ' if event is over close it from registration
                    dr_Event.Closed = IIf(CDate(dr_EventRow("evs_end").ToString.Trim) < Date.Now, True, False)   ' added 10/06/11 removed 8/7/14 changed back 8/8/14
                Else
                    dr_Event.Closed = True
                End If


                ' Registration is disabled exactly when the event is closed.
                dr_Event.DisableRegistration = dr_Event.Closed                              ' added 10/06/11

                dr_Event.SendQuestionsToEmail = ""
                dr_Event.SpecialRegistrationURL = ""
                dr_Event.ProjectID = 0                                      '10/06/11
                mobj_DestTable_EventList.Rows.Add(dr_Event)
            Next
            mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)              ' changed 8/25/10 and 7/23/11
            ' Prices are built after the event list is written, and AddEventSignUpHistory depends
            ' on the price map this call fills.
            AddEventPrice()                         ' updated by 10/07/11
        Catch ex As Exception
            ' A message box shows the error text and must be dismissed before the wrapped
            ' exception is rethrown.
            MsgBox(ex.Message)
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Creates one EventPrice per source event component, numbered from 1, and records evc_pk to
    ''' EventPriceID in mhst_EventPrice for AddEventSignUpHistory. The join with items can return
    ''' several rows per component, and only the first row seen for each evc_pk is used.
    ''' </summary>
    Private Sub AddEventPrice()                      '  added 7/22/09
        Dim intEventPriceID As Integer = 1
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select evc_evsfk, evc_name, itm_rate, evc_pk, evc_capacity, evc_attendees from mmevtcom inner join mmitm on evc_pk = mmitm.itm_parfk where evc_evsfk > 0 order by evc_pk"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventPrice)
        Dim dr_EventPriceRow As DataRow
        For Each dr_EventPriceRow In mobj_SourceTable_EventPrice.Rows
            ' This check is what makes the first item row for a component win; later rows with the
            ' same evc_pk are ignored.
            If Not mhst_EventPrice.Contains(dr_EventPriceRow("evc_pk").ToString.Trim) Then
                Dim dr_EventPrice As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewRow
                dr_EventPrice.EventID = dr_EventPriceRow("evc_evsfk")
                dr_EventPrice.EventPriceID = intEventPriceID
                ' Every event price uses the catch-all revenue item rather than its own source
                ' item.
                dr_EventPrice.ItemNum = mint_MiscRevItemNum                                              ' modified 4/22/09
                dr_EventPrice.Descr = mobj_ConversionGateway.IFNull(dr_EventPriceRow("evc_name"), "").ToString.Trim
                dr_EventPrice.Teasermessage = dr_EventPriceRow("evc_pk").ToString.Trim              ' added 9/29/11
                dr_EventPrice.UnitPrice = mobj_ConversionGateway.IFNull(dr_EventPriceRow("itm_rate"), 0)        ' changed 7/26/11 from cdbl function and data type was generating exception
                dr_EventPrice.IsPublic = True
                ' The sponsorship flag is set when the description contains "sponsor" in any case,
                ' for example "Gold Sponsor Table".
                dr_EventPrice.IsSponsorShip = IIf(dr_EventPrice.Descr.ToUpper.Contains("SPONSOR"), True, False)      ' 1/6/20
                ' IFNull is given 1 as the fallback attendee count and 0 as the fallback capacity.
                dr_EventPrice.AttendeesForItem = mobj_ConversionGateway.IFNull(dr_EventPriceRow("evc_attendees"), 1)
                dr_EventPrice.MaxItemsAvail = mobj_ConversionGateway.IFNull(dr_EventPriceRow("evc_capacity"), 0)    ' added 6/23/10
                dr_EventPrice.DateChanged = Date.Now
                dr_EventPrice.DateCreated = Date.Now
                mhst_EventPrice.Add(dr_EventPriceRow("evc_pk").ToString.Trim, dr_EventPrice.EventPriceID)
                mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                intEventPriceID = intEventPriceID + 1
            End If
        Next
        If mobj_DestTable_EventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If
    End Sub

#End Region

#Region "Add Event Sign Ups History"
    ''' <summary>
    ''' Builds one EventSignUp per distinct billed event purchase of an organization and one
    ''' EventAttendee per attendee billed on it, numbering both from 1, and writes both tables at
    ''' the end. Sign-ups use the organization's org_pk as ProfileID and resolve EventPriceID
    ''' through mhst_EventPrice, while attendees resolve their ProfileID through mhst_IND.
    ''' </summary>
    Private Sub AddEventSignUpHistory()     ' updated 10/10/11
        Dim dt_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
        Dim dt_EventAttendes As New dsEventAttendees.EventAttendeesDataTable
        Dim intSignUpID As Integer = 1
        Dim intAttendeeID As Integer = 1
        Dim dr_EventSignUps As dsEventSignUps.EventSignUpsRow
        Dim dr_EventAttendees As dsEventAttendees.EventAttendeesRow
        ' mmbilgrp.big_parfk2 = event main pk, mmevtcom.evc_evsfk = event sub event pk, evc_pk = mmitm.itm_parfk
        Dim dt_SignUpHeader As New DataTable                                ' changed 10/10/11
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct evc_evsfk, evc_pk, itm_pk, itm_rate, big_orgfk, big_pk, big_billconfk, big_date, org_name, con_firstname, con_lastname " & _
                                                           "from mmbilgrp inner join mmbilhed on big_pk = bih_bigfk inner join mmbillin on bih_pk = bil_bihfk inner join mmitm on bil_itmfk = itm_pk " & _
                                                           "inner join mmevtcom on big_parfk2 = evc_evsfk and itm_parfk = evc_pk inner join mmorg on big_orgfk = org_pk left outer join mmcon on big_billconfk = con_pk " & _
                                                           "where big_orgfk > 0 and big_parfk2 > 0 order by big_orgfk"
        mobj_SourceDataAdapter.Fill(dt_SignUpHeader)

        Dim intRowUp As Integer = dt_SignUpHeader.Rows.Count
        Dim dr_SignUpHeader As DataRow
        For Each dr_SignUpHeader In dt_SignUpHeader.Rows
            dr_EventSignUps = dt_EventSignUps.NewEventSignUpsRow
            dr_EventSignUps.EventSignUpID = intSignUpID
            dr_EventSignUps.EventID = dr_SignUpHeader("evc_evsfk")
            dr_EventSignUps.ProfileID = dr_SignUpHeader("big_orgfk")        ' changed 10/10/11
            dr_EventSignUps.OrgProfileID = dr_EventSignUps.ProfileID        ' 6/3/14
            dr_EventSignUps.FName = mobj_ConversionGateway.IFNull(dr_SignUpHeader("con_firstname"), "").ToString.Trim
            dr_EventSignUps.LName = mobj_ConversionGateway.IFNull(dr_SignUpHeader("con_lastname"), "").ToString.Trim
            dr_EventSignUps.OrgName = dr_SignUpHeader("org_name").ToString.Trim                              '10/06/11
            ' Hashtable.Item returns Nothing for a component that AddEventPrice did not record.
            dr_EventSignUps.EventPriceID = mhst_EventPrice.Item(dr_SignUpHeader("evc_pk").ToString.Trim)  ' changed 10/10/11
            dr_EventSignUps.Quantity = 1.0                          ' 2/19/10
            dr_EventSignUps.Amount = mobj_ConversionGateway.IFNull(dr_SignUpHeader("itm_rate"), 0)                                                     ' changed 7/26/11 from cdbl function and data type was generating exception
            dr_EventSignUps.Comments = ""
            dr_EventSignUps.SignUpDate = CDate(dr_SignUpHeader("big_date"))
            dr_EventSignUps.DateCreated = Date.Now
            dr_EventSignUps.DateChanged = Date.Now
            dt_EventSignUps.Rows.Add(dr_EventSignUps)
            Dim dt_Attendees As New DataTable
            dt_Attendees.Clear()
            ' Attendees come from the participant lines of this billing group whose item belongs
            ' to the same event component.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select bir_confk, con_firstname, con_lastname from mmbilpar inner join mmbillin on bir_bilfk = bil_pk inner join mmitm on bil_itmfk = itm_pk " & _
                                                            "inner join mmevtcom on itm_parfk = evc_pk left outer join mmcon on bir_confk = con_pk " & _
                                                            "where bir_bigfk = " & dr_SignUpHeader("big_pk") & " and itm_parfk = " & dr_SignUpHeader("evc_pk")
            mobj_SourceDataAdapter.Fill(dt_Attendees)
            Dim dr_Attendees As DataRow
            For Each dr_Attendees In dt_Attendees.Rows
                dr_EventAttendees = dt_EventAttendes.NewEventAttendeesRow
                dr_EventAttendees.AttendeeID = intAttendeeID
                dr_EventAttendees.EventSignUpID = dr_EventSignUps.EventSignUpID
                ' A contact that was not converted, for example one without a name, has no entry
                ' in mhst_IND, so the lookup returns Nothing.
                dr_EventAttendees.ProfileID = mhst_IND.Item(dr_Attendees("bir_confk").ToString.Trim)
                dr_EventAttendees.EventID = dr_EventSignUps.EventID
                dr_EventAttendees.Attended = True
                dr_EventAttendees.FName = mobj_ConversionGateway.IFNull(dr_Attendees("con_firstname"), "").ToString.Trim
                dr_EventAttendees.LName = mobj_ConversionGateway.IFNull(dr_Attendees("con_lastname"), "").ToString.Trim
                dr_EventAttendees.OrgName = dr_EventSignUps.OrgName                                              '10/06/11
                ' The source contact key is kept in Custom5, so an attendee can still be traced to
                ' its source contact.
                dr_EventAttendees.Custom5 = dr_Attendees("bir_confk").ToString.Trim                              ' added 10/11/11
                dr_EventAttendees.DateChanged = Date.Now
                dr_EventAttendees.DateCreated = Date.Now
                dr_EventAttendees.ChangedBy = "wc conversion from LANROVIO"
                dt_EventAttendes.Rows.Add(dr_EventAttendees)
                intAttendeeID = intAttendeeID + 1
            Next
            intSignUpID = intSignUpID + 1
        Next

        ' Sign-ups are written before attendees, since each attendee refers to a sign-up ID.
        mobj_ConversionGateway.PopulateEventSignUpsTable(dt_EventSignUps, True, True, Nothing)
        mobj_ConversionGateway.PopulateEventAttendeesTable(dt_EventAttendes, True, True, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Turns each named mailing list the source contact belongs to into an affiliation code of type
    ''' 7 on the given profile.
    ''' </summary>
    Public Sub AddAffFromMMMAL(ByVal intProfileID As Integer, ByVal intSourceID As Integer)         ' added 6/26/09
        Dim dt_MMMAL As New DataTable                                                               ' added Committee 10/27/09
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmmal, mmmallin where mmmal.mls_pk = mmmallin.mld_mlsfk and mmmallin.mld_confk = " & intSourceID
        mobj_SourceDataAdapter.Fill(dt_MMMAL)
        Dim dr_MMMAL As DataRow
        For Each dr_MMMAL In dt_MMMAL.Rows
            If mobj_ConversionGateway.IFNull(dr_MMMAL("mls_name"), "").ToString.Trim <> "" Then
                AddAffPro(intProfileID, dr_MMMAL("mls_name").ToString.Trim, 7)                      ' Mailing List = 7  added 2/11/09
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns each named program the source contact belongs to into an affiliation code of type 0 on
    ''' the given profile.
    ''' </summary>
    Public Sub AddAffFromMMPRG(ByVal intProfileID As Integer, ByVal intSourceID As Integer)         ' added 6/26/09
        Dim dt_MMPRG As New DataTable                                                               ' added Committee 10/27/09
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmprg, mmprglin where mmprg.prg_pk = mmprglin.prl_prgfk and mmprglin.prl_confk = " & intSourceID
        mobj_SourceDataAdapter.Fill(dt_MMPRG)
        Dim dr_MMPRG As DataRow
        For Each dr_MMPRG In dt_MMPRG.Rows
            If mobj_ConversionGateway.IFNull(dr_MMPRG("prg_name"), "").ToString.Trim <> "" Then
                AddAffPro(intProfileID, dr_MMPRG("prg_name").ToString.Trim, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends four deletes in one batch on a new connection: sign-ups with no profile, attendees
    ''' whose sign-up is gone, prices whose event is gone, and sign-ups whose event is gone. The
    ''' statements run in the order written.
    ''' </summary>
    Private Sub CleanEventHistory()                   ' added 8/6/14
        Try
            Dim cn As New SqlClient.SqlConnection(mstr_DestinationConnectionString)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cmd.CommandText = "delete from eventsignups where profileid not in(select profileid from profile) " & _
                              "delete from eventattendees where eventsignupid not in(select eventsignupid from eventsignups) " & _
                              "delete from eventprice where eventid not in(select eventid from eventlist) " & _
                              "delete from eventsignups where eventid not in(select eventid from eventlist)"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

#Region "Add Custom Field for Profile and Contact"
    ''' <summary>
    ''' Queues each non-empty custom010 value of the organization as custom field 0 in the shared
    ''' custom-field table through AddProfileCustomFields.
    ''' </summary>
    Private Sub Add_MMORGCUS_Fields(ByVal intProfileID As Integer)                  ' added 8/26/09
        Try
            Dim dt_CF As New DataTable
            Dim dr_CF As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ocu_custom010 from mmorgcus where ocu_orgfk = " & intProfileID & " and ocu_custom010 <> ''"
            mobj_SourceDataAdapter.Fill(dt_CF)

            For Each dr_CF In dt_CF.Rows
                If dr_CF("ocu_custom010").ToString.Trim <> "" Then
                    AddProfileCustomFields(intProfileID, dr_CF("ocu_custom010").ToString.Trim, 0)                ' Custom010 = 0 varchar 50 added 8/26/09
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues each non-empty custom009 value of a source contact as custom field 0 under the given
    ''' profile, in the same shared table.
    ''' </summary>
    Private Sub Add_MMCONCUS_Fields(ByVal intCONPK As Integer, ByVal intProfileID As Integer)       ' added 8/26/08
        Try
            Dim dt_CF As New DataTable
            Dim dr_CF As DataRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ccu_custom009 from mmconcus where ccu_confk = " & intCONPK & " and ccu_custom009 <> ''"
            mobj_SourceDataAdapter.Fill(dt_CF)

            For Each dr_CF In dt_CF.Rows
                If dr_CF("ccu_custom009").ToString.Trim <> "" Then
                    AddProfileCustomFields(intProfileID, dr_CF("ccu_custom009").ToString.Trim, 0)                ' added 8/26/09
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only adds a row to the shared custom-field table; RunConversion writes that table once after
    ''' the organization loop, so rows queued later in the run are not written by that call.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)     ' added 8/26/09
        Try
            Dim dr As dsProfileCustomFields.ProfileCustomFieldsRow
            dr = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            dr.CustomFieldID = intCustomFieldID
            dr.ProfileID = intProfileID
            dr.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(dr)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
#End Region

End Class
