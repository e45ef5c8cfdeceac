' Converts a legacy membership database, read over OleDb, into the destination tables that the
' conversion gateway writes. InitializeConversion must run first to build the single source
' adapter and the gateway. SetStatusMessage must be called before RunConversion, because
' RunConversion and profile mapping log through it. RunConversion loads lookups first: listing
' categories, users, mailing lists, contacts and committees. It then maps organization and
' individual rows into profiles, and each profile fans out into addresses, affiliations, members,
' activities, custom fields, relations, committee members and invoices. Shared hashtables, ID
' counters and first-insert flags carry state between these steps, and the remaining buffered
' tables are written together at the end.
Imports Belbenix_Conversion
Imports System.Data.OleDb
Imports Belbenix6_Convert
Public Class _Conv_IMPAK_Paradox
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Designer constructor; the component is registered with the supplied container so the
    ''' container disposes it along with its other components.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so InitializeComponent runs before the component
        ' joins the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The owned components container is disposed only on an explicit Dispose; when disposing
        ' is False, managed objects are left alone and only the base class is told.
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

    '************************************************************
    '     OBJECT DECLARATIONS AND PROPERTIES
    '************************************************************

#Region "Public Properties"
    ''' <summary>
    ''' Writes every destination table and supplies the IFNull, IsValidDate and CheckDate helpers
    ''' used across the mapping code. It is created in InitializeConversion, so any mapping method
    ''' called before that fails on a null reference.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    'Properties for connections to source and destination
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    'Conversion objects
    Private mobj_SourceConnectionObject As OleDbConnection
    ''' <summary>
    ''' One adapter serves every source query: each method sets SelectCommand.CommandText and fills
    ''' at once, so a query must be fully read into its DataTable before another method reuses the
    ''' adapter. Nested calls inside the organization and individual loops work because those loops
    ''' walk tables that were already filled.
    ''' </summary>
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Hold the organization and individual source rows during RunConversion; they are filled once
    ''' per run, and a second RunConversion on the same instance would append to the rows already
    ''' there.
    ''' </summary>
    Private mobj_SourceTable_ORG As New DataTable
    Private mobj_SourceTable_IND As New DataTable
    ''' <summary>
    ''' Buffers every profile row, organizations first and then individuals, until RunConversion
    ''' writes them in a single PopulateProfileTable call.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mhst_ORG As New Hashtable
    ''' <summary>
    ''' Maps the trimmed source individual id text to its ProfileId. AddEventSignUps resolves
    ''' attendees through it, so individuals must be mapped before AddEventList runs. Hashtable.Add
    ''' throws on a repeated id.
    ''' </summary>
    Private mhst_IND As New Hashtable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    ''' <summary>
    ''' Next committee member ID, shared across all individuals so IDs stay unique for the whole
    ''' run. It advances for every row that has a committee code, including rows later dropped
    ''' because their committee is unknown, so gaps can appear.
    ''' </summary>
    Private mint_CommitteeMemberID As Integer = 1
    ''' <summary>
    ''' Trimmed committee code to CommitteeID; filled by AddCommittee and read by AddCommitteeMember
    ''' for each individual.
    ''' </summary>
    Private mhst_Committee As New Hashtable
    ''' <summary>
    ''' Mail code to mail description, filled by Fill_mhstMailingLists. AddMailingLists uses the
    ''' description, not the code, as the affiliation code.
    ''' </summary>
    Private mhst_MailingLists As New Hashtable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    ''' <summary>
    ''' Trimmed listing category text to its generated CategoryID; AddListingCategory builds it and
    ''' AddListings looks listings up in it.
    ''' </summary>
    Private mhst_ListingCategory As New Hashtable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Private mobj_SourceTable_RevenueItems As New DataTable
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUp As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' Both are keyed by "meeting code-registrant type". One gives the EventPriceID and the other
    ''' the standard fee, so a sign-up takes its price row and its amount from the same key.
    ''' </summary>
    Private mhst_EventPrice As New Hashtable
    Private mhst_EventPriceAmt As New Hashtable
    ''' <summary>
    ''' Sign-up ID counter shared across every event, so each attendee row points back to a sign-up
    ''' ID unique for the run.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable
    Private mobj_DestTable_MemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
    ''' <summary>
    ''' Affiliation codes already added to the affiliation table in this run, so each code produces
    ''' one affiliation definition however many profiles link to it.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Receives progress messages. It must be set through SetStatusMessage before RunConversion,
    ''' since logging happens without a null check.
    ''' </summary>
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Each first-insert flag starts True and is cleared after its table's first Populate call. The
    ''' gateway therefore receives True as the first flag only for the first batch of the run, and
    ''' False for every later per-profile batch.
    ''' </summary>
    Private mbol_FirstBillingInsert As Boolean = True
    Private mbol_FirstCommitteeMemberInsert As Boolean = True
    ''' <summary>
    ''' Payment and adjustment IDs run across all profiles, so they stay unique even though
    ''' AddFINHIST writes a separate batch for each profile.
    ''' </summary>
    Private mint_PaymentID As Integer = 1
    Private mint_AdjustmentID As Integer = 1
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True
    ''' <summary>
    ''' Trimmed invoice numbers already converted in this run. An invoice number seen again, even
    ''' under another profile, is not converted a second time.
    ''' </summary>
    Private marl_InvoiceNum As New ArrayList

    ''' <summary>
    ''' Read only by InitializeConversion; changing it after that call does not affect the adapter's
    ''' connection.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by InitializeConversion, which passes it to the gateway constructor; a later
    ''' change has no effect on the existing gateway.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property


#End Region

    '************************************************************
    '     INITIALIZE & PREPARE CONVERSION OBJECTS 
    '************************************************************

#Region "Initialization Functions & Subs"

    ''' <summary>
    ''' Builds the source connection, the shared adapter and the gateway from the two connection
    ''' strings. It must run after both properties are set and before RunConversion. The connection
    ''' is not opened here: Fill opens a closed connection for each query and closes it again
    ''' afterwards.
    ''' </summary>
    Public Sub InitializeConversion()

        Try

            'source objects
            mobj_SourceConnectionObject = New OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Gives each source query up to 360 seconds before OleDb raises a timeout.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            ' The gateway receives only the destination connection string; every write in this
            ' class goes through it.
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Stores the message sink used by AddMessage calls in RunConversion and MapProfileDataRow.
    ''' </summary>
    Public Sub SetStatusMessage(StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

#End Region

    '************************************************************
    '     CONVERSION ENTRY
    ' 
    '     - RunConversion()
    '     - This is the conversion entry point
    '************************************************************

#Region "Primary Entry Point/Controller"

#End Region


#Region "my code"
    ''' <summary>
    ''' Drives the whole conversion in a fixed order. Lookups that later steps depend on come first:
    ''' listing categories before listings, committees before committee members, and mailing lists
    ''' before profiles. Profiles follow, then events, which need the individual id map, and finally
    ''' the buffered tables are written. Any failure is rethrown with the innermost exception's full
    ''' text as the message.
    ''' </summary>
    Public Sub RunConversion()

        Dim dr As DataRow

        Try

            mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim() & " PID:  " & System.Diagnostics.Process.GetCurrentProcess().Id, StatusMessage.MessageType.Message)
            ' Must precede AddListings, which resolves category IDs through mhst_ListingCategory.
            AddListingCategory()
            AddListings()
            AddUsers()
            ' Fills the mail code lookup that AddMailingLists reads for every profile mapped
            ' below.
            Fill_mhstMailingLists()
            AddContact()
            ' Loads committees and writes them before any profile is mapped, because
            ' MapProfileDataRow calls AddCommitteeMember for each individual and that method reads
            ' mhst_Committee.
            AddCommittee()

            ' Only organization rows whose noname value is above 0 are read; column 0 of each row
            ' becomes the profile ID in MapProfileDataRow.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from organiz where noname > 0"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ORG)
            Dim rowOrg As DataRow
            Dim intOrgRecord As Integer = mobj_SourceTable_ORG.Rows.Count
            Dim ORGINC As Integer = 0
            Dim mobj_conv As Belbenix_Conversion
            For Each rowOrg In mobj_SourceTable_ORG.Rows
                ' Rows whose column 35 holds "Y" are skipped, in the same way individuals are
                ' skipped on their delete flag below.
                If rowOrg(35).ToString().Trim() <> "Y" Then


                    Dim ProfileTable As dsProfile.ProfileRow
                    ProfileTable = mobj_DestTable_Profile.NewProfileRow
                    ' MapProfileDataRow fills the row and returns the same object. As side effects
                    ' it queues addresses, affiliations, members and custom fields, and it writes
                    ' this profile's financial history at once.
                    ProfileTable = MapProfileDataRow(rowOrg, ProfileTable, True)

                    mobj_DestTable_Profile.Rows.Add(ProfileTable)

                End If

            Next

            ' maincontact counts the orgcont rows that link this individual to its organization
            ' with a function code containing PRIM. MapProfileDataRow turns a count above zero
            ' into MainContact on the employer relation.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select individu.* , isnull(select count([ind id]) from orgcont where orgcont.[ind id] = individu.[ind id] and orgcont.[org id] = individu.[org id] and [function code] like '%PRIM%') as maincontact from individu where [ind id] > 0"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_IND)

            Dim intIndRecord As Integer = mobj_SourceTable_IND.Rows.Count
            Dim INDINC As Integer = 0

            For Each dr In mobj_SourceTable_IND.Rows

                ' Individuals flagged "Y" for deletion are neither mapped nor added to mhst_IND,
                ' so their event registrations find no attendee profile.
                If dr("ind delete flag").ToString().Trim() <> "Y" Then
                    Dim ProfileTable As dsProfile.ProfileRow
                    ProfileTable = mobj_DestTable_Profile.NewProfileRow
                    ProfileTable = MapProfileDataRow(dr, ProfileTable, False)

                    mobj_DestTable_Profile.Rows.Add(ProfileTable)
                    ' Recorded after mapping, so the value is the converted ProfileId.
                    ' Organizations are not added, so event attendees resolve only to individuals.
                    mhst_IND.Add(dr("ind id").ToString.Trim(), ProfileTable.ProfileId)

                End If


            Next

            ' Runs after the individual loop because attendee rows are resolved through mhst_IND.
            AddEventList()

            ' Called before the AffPro rows are written below. Affiliation links buffered during
            ' profile mapping reach the database only at the PopulateAffProTable call.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            ' Profiles are written here, after each profile's invoices and committee members were
            ' already written during mapping.
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)

            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)



            mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim(), StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' GetBaseException walks to the innermost exception, so the message keeps the original
            ' error text and stack trace even after several nested rewraps.
            Throw New Exception(ex.GetBaseException.ToString())


        End Try


    End Sub
#Region "Profile Functions"

    ''' <summary>
    ''' Fills DestRow from either an organization row, read by column position, or an individual
    ''' row, read by column name, as chosen by blnOrganization. It queues the related address,
    ''' affiliation, member, activity and custom field rows. For both kinds it writes the profile's
    ''' financial history and collects its mailing list affiliations. Individuals also get committee
    ''' memberships and, when linked to an organization, a mirrored pair of relation rows. It
    ''' returns DestRow.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal bolIndFromSal As Boolean = False) As dsProfile.ProfileRow
        Try
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd = True Then

                mobj_Message.AddMessage("ORG " & SourceRow(2).ToString.Trim() & " orgid " & SourceRow(0).ToString.Trim(), StatusMessage.MessageType.Message)


                ' The source id becomes ProfileId as it is, and is also kept in UC1 and stored as
                ' custom field 1.
                DestRow.ProfileId = SourceRow(0).ToString.Trim()
                DestRow.UC1 = SourceRow(0).ToString().Trim()
                AddProfileCustomFields(DestRow.ProfileId, SourceRow(0).ToString().Trim(), 1)
                ' Joins columns 2 and 3 with a space and then trims, so a null column 3 leaves
                ' just column 2: "Acme" and null give "Acme".
                DestRow.OrgName = (SourceRow(2) & " " & mobj_ConversionGateway.IFNull(SourceRow(3).ToString().Trim(), "")).ToString.Trim
                DestRow.DBA = ""
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = DestRow.OrgName
                DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow(15), "").ToString().Trim()
                DestRow.Ext = ""
                DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow(18), "").ToString().Trim()
                DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow(16), "").ToString().Trim()
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow(49), "").ToString().Trim()
                DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow(53), "").ToString().Trim()
                DestRow.TaxID = ""
                DestRow.EmployeesFT = 0
                ' Organizations get no salesperson; AssignedTo copies SoldBy, which is 0.
                DestRow.SoldBy = 0
                DestRow.AssignedTo = DestRow.SoldBy

                ' Column 4 names the organization's address row. A value of 0 or null means no
                ' address is looked up and the profile address fields stay unset.
                If mobj_ConversionGateway.IFNull(SourceRow(4), 0) > 0 Then
                    Dim dt As New DataTable
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where noname = " & SourceRow(4)
                    mobj_SourceDataAdapter.Fill(dt)
                    Dim drMailing As DataRow

                    For Each drMailing In dt.Rows
                        ' A first address line beginning with "PO" (case-sensitive) is treated as
                        ' a mailing address. It is stored as a separate Mailing address row, and
                        ' when column 46 names another address, that address supplies the
                        ' profile's main address instead. The column 4 test repeats the outer
                        ' condition.
                        If mobj_ConversionGateway.IFNull(drMailing(1), "").ToString().StartsWith("PO") And mobj_ConversionGateway.IFNull(SourceRow(4), 0) > 0 Then

                            MapAddress(DestRow.ProfileId, drMailing, "Mailing")
                            If mobj_ConversionGateway.IFNull(SourceRow(46), 0) > 0 Then
                                Dim dt2 As New DataTable
                                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where noname = " & SourceRow(46)
                                mobj_SourceDataAdapter.Fill(dt2)
                                Dim drShip As DataRow
                                ' Each row of the second lookup overwrites the main address
                                ' fields, so when several rows match, the last one wins.
                                For Each drShip In dt2.Rows

                                    DestRow.Address1 = drShip(1).ToString().Trim
                                    DestRow.Address2 = drShip(2).ToString().Trim
                                    DestRow.City = drShip(3).ToString().Trim
                                    DestRow.Country = mobj_ConversionGateway.IFNull(drShip(10), "").ToString.Trim
                                    DestRow.County = mobj_ConversionGateway.IFNull(drShip(16), "").ToString.Trim()
                                    ' State comes from column 4, or from column 7 when column 4 is
                                    ' blank.
                                    If Not drShip(4).ToString().Trim() = "" Then DestRow.State = drShip(4).ToString().Trim Else DestRow.State = drShip(7).ToString().Trim

                                    ' More than five characters is treated as ZIP+4. The first
                                    ' five characters go to Zip and everything after the separator
                                    ' at index 5 goes to ZipExt: "12345-6789" gives "12345" and
                                    ' "6789". A six-character value gives an empty ZipExt.
                                    If drShip(5).ToString().Trim.Length > 5 Then
                                        DestRow.Zip = drShip(5).ToString().Trim.Substring(0, 5)
                                        DestRow.ZipExt = drShip(5).ToString().Trim.Substring(6)
                                    Else
                                        DestRow.Zip = drShip(5).ToString().Trim
                                        DestRow.ZipExt = ""
                                    End If
                                Next
                            Else
                                ' A PO box with no second address keeps both the Mailing address
                                ' row and the same address as the main profile address.
                                DestRow.Address1 = drMailing(1).ToString().Trim
                                DestRow.Address2 = drMailing(2).ToString().Trim
                                DestRow.City = drMailing(3).ToString().Trim
                                DestRow.Country = mobj_ConversionGateway.IFNull(drMailing(10), "").ToString.Trim
                                DestRow.County = mobj_ConversionGateway.IFNull(drMailing(16), "").ToString.Trim()
                                If Not drMailing(4).ToString().Trim() = "" Then DestRow.State = drMailing(4).ToString().Trim Else DestRow.State = drMailing(7).ToString().Trim


                                If drMailing(5).ToString().Trim.Length > 5 Then
                                    DestRow.Zip = drMailing(5).ToString().Trim.Substring(0, 5)
                                    DestRow.ZipExt = drMailing(5).ToString().Trim.Substring(6)
                                Else
                                    DestRow.Zip = drMailing(5).ToString().Trim
                                    DestRow.ZipExt = ""
                                End If
                            End If
                        Else
                            ' Street addresses go straight into the profile fields; no separate
                            ' address row is created for them.
                            DestRow.Address1 = drMailing(1).ToString().Trim
                            DestRow.Address2 = drMailing(2).ToString().Trim
                            DestRow.City = drMailing(3).ToString().Trim
                            DestRow.Country = mobj_ConversionGateway.IFNull(drMailing(10), "").ToString.Trim
                            DestRow.County = mobj_ConversionGateway.IFNull(drMailing(16), "").ToString.Trim()
                            If Not drMailing(4).ToString().Trim() = "" Then DestRow.State = drMailing(4).ToString().Trim Else DestRow.State = drMailing(7).ToString().Trim

                            If drMailing(5).ToString().Trim.Length > 5 Then
                                DestRow.Zip = drMailing(5).ToString().Trim.Substring(0, 5)
                                DestRow.ZipExt = drMailing(5).ToString().Trim.Substring(6)
                            Else
                                DestRow.Zip = drMailing(5).ToString().Trim
                                DestRow.ZipExt = ""
                            End If
                        End If

                        ' A non-empty column 17 on the address row becomes an affiliation code of
                        ' type 5 for this profile.
                        If mobj_ConversionGateway.IFNull(drMailing(17), "").ToString().Trim() <> "" Then
                            MapAffPro(DestRow.ProfileId, drMailing(17).ToString().Trim(), 5)
                        End If
                    Next

                End If

                If mobj_ConversionGateway.IFNull(SourceRow(42), "").ToString().Trim() <> "" Then
                    ' Non-numeric text is ignored, leaving EmployeesFT at the 0 set above.
                    If IsNumeric(SourceRow(42).ToString().Trim()) Then DestRow.EmployeesFT = CInt(SourceRow(42).ToString().Trim())
                End If

                Dim txtCustStatus As String = ""
                If mobj_ConversionGateway.IFNull(SourceRow(9), "").ToString().Trim().Length > 0 Then
                    ' Only the first character of column 9 decides the status. A, B or Q mark the
                    ' profile as a member, C maps to Cancelled, and any other value is kept in
                    ' full. For example, "Q2" gives "Subsidiary" while "X1" stays "X1".
                    Select Case SourceRow(9).ToString().Trim().Substring(0, 1)

                        Case "A", "B" 'Member
                            txtCustStatus = "Member"
                            DestRow.Member = True
                        Case "Q" 'Subsidiary
                            txtCustStatus = "Subsidiary"
                            DestRow.Member = True
                        Case "C" 'Cancelled
                            txtCustStatus = "Cancelled"
                        Case Else
                            txtCustStatus = SourceRow(9).ToString().Trim()
                    End Select
                End If

                DestRow.CustStatus = txtCustStatus
                ' Members always get a member row. An invalid or missing column 13 date falls back
                ' to 1/1/1900, which reads the same whether the culture puts the day or the month
                ' first.
                If DestRow.Member = True Then
                    If mobj_ConversionGateway.IsValidDate(SourceRow(13)) Then

                        AddMember(DestRow.ProfileId, SourceRow(13))
                    Else
                        AddMember(DestRow.ProfileId, "1/1/1900")
                    End If

                End If
                ' The Join activity depends only on a valid column 13 date, so a non-member with a
                ' join date still gets one.
                If mobj_ConversionGateway.IsValidDate(SourceRow(13)) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow(13), "Join")
                End If



            Else

                mobj_Message.AddMessage("IND " & SourceRow("ind id").ToString.Trim() & " " & SourceRow("ind first name").ToString.Trim() & " " & SourceRow("ind last name").ToString.Trim(), StatusMessage.MessageType.Message)
                ' Individuals are read by column name; the id becomes ProfileId and UC1 just as
                ' for organizations.
                DestRow.ProfileId = SourceRow("ind id")
                DestRow.UC1 = SourceRow("ind id").ToString.Trim()
                ' The raw status flag is stored here and translated by the Select Case further
                ' down.
                DestRow.CustStatus = SourceRow("ind status flag").ToString().Trim()
                DestRow.FirstName = SourceRow("ind first name").ToString.Trim()
                DestRow.LastName = SourceRow("ind last name").ToString.Trim()
                DestRow.Mi = SourceRow("ind middle initial").ToString.Trim()
                DestRow.Prefix = SourceRow("ind prefix").ToString.Trim()
                DestRow.Suffix = SourceRow("ind suffix").ToString.Trim()
                DestRow.SalFormal = SourceRow("ind salutation").ToString.Trim()
                DestRow.SalInformal = SourceRow("nickname").ToString.Trim()
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Title is cut to 100 characters; the same value is later copied onto the employer
                ' relation row.
                DestRow.Title = Left(SourceRow("title description").ToString.Trim(), 100)
                DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow("phone number"), "").ToString.Trim()
                DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("ind extension"), "").ToString().Trim()
                DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow("fax number"), "").ToString.Trim()
                DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow("home phone"), "").ToString.Trim()
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("email"), "").ToString.Trim()
                DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow("web"), "").ToString().Trim()
                DestRow.Gender = mobj_ConversionGateway.IFNull(SourceRow("gender"), "").ToString().Trim()
                DestRow.UserName = ""
                DestRow.Password = ""
                ' A null birth date becomes 1/1/1900.
                DestRow.BirthDate = mobj_ConversionGateway.IFNull((SourceRow("ind dob")), CDate("1/1/1900"))
                DestRow.SSN = mobj_ConversionGateway.IFNull((SourceRow("ind ssn")), "").ToString().Trim()
                DestRow.PreferedContact = "E-Mail"


                ' "address id" works like column 4 for organizations: 0 or null skips the address
                ' lookup.
                If mobj_ConversionGateway.IFNull(SourceRow("address id"), 0) > 0 Then
                    Dim dt As New DataTable
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where noname = " & SourceRow("address id")
                    mobj_SourceDataAdapter.Fill(dt)
                    Dim drMailing As DataRow

                    For Each drMailing In dt.Rows
                        ' Unlike the organization branch, the PO rule here applies only when
                        ' "address id 2" is positive. A PO box without a second address falls to
                        ' the Else branch, becomes the main address and gets no Mailing address
                        ' row.
                        If mobj_ConversionGateway.IFNull(drMailing(1), "").ToString().StartsWith("PO") And mobj_ConversionGateway.IFNull(SourceRow("address id 2"), 0) > 0 Then
                            MapAddress(DestRow.ProfileId, drMailing, "Mailing")
                            Dim dt2 As New DataTable
                            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where noname = " & SourceRow("address id 2")
                            mobj_SourceDataAdapter.Fill(dt2)
                            Dim drShip As DataRow
                            ' When several rows match the second address, the last one supplies
                            ' the main address.
                            For Each drShip In dt2.Rows

                                DestRow.Address1 = drShip(1).ToString().Trim
                                DestRow.Address2 = drShip(2).ToString().Trim
                                DestRow.City = drShip(3).ToString().Trim
                                DestRow.Country = mobj_ConversionGateway.IFNull(drShip(10), "").ToString.Trim
                                DestRow.County = mobj_ConversionGateway.IFNull(drShip(16), "").ToString.Trim()
                                If Not drShip(4).ToString().Trim() = "" Then DestRow.State = drShip(4).ToString().Trim Else DestRow.State = drShip(7).ToString().Trim

                                If drShip(5).ToString().Trim.Length > 5 Then
                                    DestRow.Zip = drShip(5).ToString().Trim.Substring(0, 5)
                                    DestRow.ZipExt = drShip(5).ToString().Trim.Substring(6)
                                Else
                                    DestRow.Zip = drShip(5).ToString().Trim
                                    DestRow.ZipExt = ""
                                End If
                            Next
                        Else
                            DestRow.Address1 = drMailing(1).ToString().Trim
                            DestRow.Address2 = drMailing(2).ToString().Trim
                            DestRow.City = drMailing(3).ToString().Trim
                            DestRow.Country = mobj_ConversionGateway.IFNull(drMailing(10), "").ToString.Trim
                            DestRow.County = mobj_ConversionGateway.IFNull(drMailing(16), "").ToString.Trim()
                            If Not drMailing(4).ToString().Trim() = "" Then DestRow.State = drMailing(4).ToString().Trim Else DestRow.State = drMailing(7).ToString().Trim

                            ' Same ZIP+4 split as above: the character at index 5 is skipped and
                            ' the rest goes to ZipExt.
                            If drMailing(5).ToString().Trim.Length > 5 Then
                                DestRow.Zip = drMailing(5).ToString().Trim.Substring(0, 5)
                                DestRow.ZipExt = drMailing(5).ToString().Trim.Substring(6)

                            Else
                                DestRow.Zip = drMailing(5).ToString().Trim
                                DestRow.ZipExt = ""
                            End If
                        End If
                        ' Address column 17 adds a type 5 affiliation exactly as in the
                        ' organization branch.
                        If mobj_ConversionGateway.IFNull(drMailing(17), "").ToString().Trim() <> "" Then
                            MapAffPro(DestRow.ProfileId, drMailing(17).ToString().Trim(), 5)
                        End If
                    Next

                End If

                ' Matches the whole trimmed flag, not just its first character as for
                ' organizations. Unlisted values, such as "A", keep the raw flag.
                Select Case DestRow.CustStatus.ToString()
                    Case "B" 'Delete Member
                        DestRow.CustStatus = "Current Prospect"


                    Case "C" 'Cancelled
                        DestRow.CustStatus = "Cancel"

                    Case "I"
                        DestRow.CustStatus = "Inactive"
                    Case "L", "P"
                        DestRow.CustStatus = "Prospect"
                    Case "N"
                        DestRow.CustStatus = "New Member"

                    Case "R"
                        DestRow.CustStatus = "Existing Member"

                    Case "Z"
                        DestRow.CustStatus = "MEDA"

                End Select

                If mobj_ConversionGateway.IFNull(SourceRow("dues category"), "").ToString().Trim() <> "" Then
                    ' Dues categories become affiliation codes prefixed "Dues Category " with type
                    ' 3, so "GOLD" gives "Dues Category GOLD".
                    MapAffPro(DestRow.ProfileId, "Dues Category " & SourceRow("dues category").ToString().Trim(), 3)

                End If
                ' Writes this individual's committee memberships at once, looked up by the source
                ' individual id.
                AddCommitteeMember(SourceRow("ind id"))

            End If

            ' Runs for both kinds and writes the profile's invoices, payments and adjustments
            ' before the profile itself is written in RunConversion.
            AddFINHIST(DestRow.ProfileId)

            ' Only queues affiliation links; nothing is written until PopulateAffProTable at the
            ' end of RunConversion.
            AddMailingLists(DestRow.ProfileId)

            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            If DestRow.OrgInd = False Then


                ' Column 1 of an individual row holds the id of the related organization. A
                ' positive value creates two mirrored relation rows.
                If mobj_ConversionGateway.IFNull(SourceRow(1), 0) > 0 Then

                    Dim dr As dsProfileRelations.ProfileRelationsRow
                    Dim drInvRow As dsProfileRelations.ProfileRelationsRow

                    dr = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()
                    drInvRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()

                    ' The row owned by the column 1 profile points at the individual with type 1,
                    ' Employer, and inverse type 2, Employee.
                    dr.ProfileID = SourceRow(1)
                    dr.RelProfileID = SourceRow(0)
                    dr.RelationTypeID = 1
                    dr.RelationType = "Employer"
                    dr.InvRelationTypeID = 2
                    dr.InvRelationType = "Employee"
                    ' MainContact comes from the maincontact count computed in the individual
                    ' query. Only this side of the pair carries it and the title.
                    dr.MainContact = IIf(SourceRow("maincontact") > 0, True, False)
                    dr.ReceivesCommunication = True
                    dr.Title = DestRow.Title
                    dr.DateChanged = Date.Now
                    dr.DateCreated = Date.Now


                    mobj_DestTable_ProfileRelations.Rows.Add(dr)


                    ' The mirror row swaps the IDs and relation types, and never marks a main
                    ' contact or communications.
                    drInvRow.ProfileID = dr.RelProfileID
                    drInvRow.RelProfileID = dr.ProfileID
                    drInvRow.RelationTypeID = 2
                    drInvRow.RelationType = "Employee"
                    drInvRow.InvRelationTypeID = 1
                    drInvRow.InvRelationType = "Employer"
                    drInvRow.MainContact = False
                    drInvRow.ReceivesCommunication = False
                    drInvRow.DateChanged = Date.Now
                    drInvRow.DateCreated = Date.Now
                    mobj_DestTable_ProfileRelations.Rows.Add(drInvRow)

                End If
            End If
            Return DestRow

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString())

        End Try

    End Function

    ''' <summary>
    ''' Writes one recurring dues billing row for a profile from its latest non-deleted affilbil
    ''' record, the top 1 by next_bill_date descending. The billing table is cleared first so rows
    ''' from earlier calls are not sent again. The write happens at once and shares the first-insert
    ''' flag with AddPREBILL.
    ''' </summary>
    Private Sub AddAFFILBIL(ByVal intOrg_ID As Integer, ByVal intProfileID As Integer, ByVal bolInactive As Boolean)
        Try

            Dim dt As New DataTable

            mobj_DestTable_Billing.Clear()

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 enroll_date, billing_frequency, dues_billed_current, staff_id, dues_category, dues_sub_category from affilbil where delete_flag = 'N' and status_id = " & intOrg_ID & " order by next_bill_date desc"

            mobj_SourceDataAdapter.Fill(dt)

            Dim currentRow As DataRow

            For Each currentRow In dt.Rows

                Dim billingTable As dsBilling.BillingRow

                billingTable = mobj_DestTable_Billing.NewBillingRow()

                With billingTable

                    .ProfileID = intProfileID
                    ' Billing is anchored on the first of the enrollment month, starting in the
                    ' enrollment year; a null enroll_date makes CDate throw, and the error is
                    ' rewrapped below.
                    .AnchorMonth = CDate(currentRow("enroll_date")).Month
                    .AnchorDay = 1
                    .StartingYear = CDate(currentRow("enroll_date")).Year
                    .ItemNum = 2
                    .RevenueItem = "Renewal Dues"
                    .Quantity = 1
                    .DateCreated = Date.Now
                    .DateChanged = Date.Now
                    .ChangedBy = "wc conversion"
                    .SoldBy = 0
                    .Inactive = bolInactive
                    .Notes = "AFFILBIL " & currentRow("dues_category").ToString.Trim() & " " & currentRow("dues_sub_category").ToString.Trim()
                    .AmountPerCycle = currentRow("dues_billed_current")

                    ' The yearly amount is the per-cycle amount times the number of cycles per
                    ' year: Q 4, S 2, M 12, anything else once. For example, 25 billed quarterly
                    ' gives 100.
                    Select Case currentRow("billing_frequency").ToString.Trim().ToUpper()

                        Case "Q"

                            .BillingCycle = "Every 3 Months"
                            .YearlyAmount = .AmountPerCycle * 4

                        Case "S"

                            .BillingCycle = "Every 6 Months"
                            .YearlyAmount = .AmountPerCycle * 2

                        Case "M"

                            .BillingCycle = "Every Month"
                            .YearlyAmount = .AmountPerCycle * 12

                        Case Else

                            .BillingCycle = "Every 12 Months"
                            .YearlyAmount = .AmountPerCycle

                    End Select

                    .UnitPrice = .AmountPerCycle
                End With

                mobj_DestTable_Billing.Rows.Add(billingTable)

                If mobj_DestTable_Billing.Rows.Count > 0 Then
                    Dim bolFirst As Boolean = False
                    If mbol_FirstBillingInsert = True Then bolFirst = True Else bolFirst = False
                    mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, bolFirst, False, Nothing)
                    mbol_FirstBillingInsert = False
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Builds annual billing rows from every active prebill record of a status id. bill_month and
    ''' bill_year set the anchor, and last_paid serves as both the cycle amount and the yearly
    ''' amount.
    ''' </summary>
    Private Sub AddPREBILL(ByVal intOrg_ID As Integer, ByVal intProfileID As Integer, ByVal bolInactive As Boolean)
        Try

            Dim dt As New DataTable

            mobj_DestTable_Billing.Clear()

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from prebill where active_yn = 'Y' and status_id = " & intOrg_ID

            mobj_SourceDataAdapter.Fill(dt)

            Dim currentRow As DataRow

            For Each currentRow In dt.Rows

                Dim billingTable As dsBilling.BillingRow
                billingTable = mobj_DestTable_Billing.NewBillingRow()

                With billingTable

                    .ProfileID = intProfileID
                    .BTName = CStr(currentRow("name_1"))
                    .AnchorMonth = CInt(currentRow("bill_month"))
                    .AnchorDay = 1
                    .StartingYear = CInt(currentRow("bill_year"))
                    .ItemNum = 2
                    .RevenueItem = "Sustaining Dues-50"
                    .Quantity = 1
                    .DateCreated = Date.Now
                    .DateChanged = Date.Now
                    .ChangedBy = "wc conversion"
                    .SoldBy = 0
                    .Inactive = bolInactive
                    .Notes = "PREBILL " & currentRow("dues_category").ToString.Trim() & " " & currentRow("dues_sub_category").ToString.Trim()
                    .AmountPerCycle = currentRow("last_paid")
                    .BillingCycle = "Every 12 Months"
                    .YearlyAmount = .AmountPerCycle

                    .UnitPrice = .AmountPerCycle
                End With

                mobj_DestTable_Billing.Rows.Add(billingTable)

                If mobj_DestTable_Billing.Rows.Count > 0 Then
                    Dim bolFirst As Boolean = False
                    If mbol_FirstBillingInsert = True Then bolFirst = True Else bolFirst = False
                    ' Billing rows are written inside the loop, one Populate call per source row;
                    ' the first-insert flag is cleared after the first call.
                    mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, bolFirst, False, Nothing)
                    mbol_FirstBillingInsert = False
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Queues one member row per call. The rows are written by PopulateMemberTable at the end of
    ''' RunConversion.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As DateTime)

        Try
            Dim objMember As dsMember.MemberRow
            objMember = mobj_DestTable_Member.NewMemberRow

            objMember.ProfileID = intProfileID
            objMember.MemberSince = dteMemberSinceDate
            objMember.DateCreated = Date.Now
            objMember.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(objMember)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Queues an activity row whose ID and default description come from
    ''' mobj_DestTable_MemberActivityType, matched by name. When that table has no matching type,
    ''' the ID is 0 and no description is found. A non-empty strDescr takes precedence over the
    ''' type's description, and start and end dates are fixed at 1/1/1900.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As DateTime, ByVal strActivityType As String, Optional ByVal strDescr As String = "")

        Dim objMemberActivity As dsMemberActivity.MemberActivityRow
        objMemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow

        objMemberActivity.ProfileID = intProfileID
        objMemberActivity.ActivityTypeID = GetActivityTypeID(strActivityType)
        objMemberActivity.ActivityType = strActivityType

        If strDescr <> "" Then
            objMemberActivity.Descr = strDescr
        Else
            objMemberActivity.Descr = GetActivityTypeDescr(objMemberActivity.ActivityTypeID)
        End If

        objMemberActivity.ActivityDate = dteActivityDate
        objMemberActivity.ActivityStartDate = "1/1/1900"
        objMemberActivity.ActivityEndDate = "1/1/1900"
        objMemberActivity.DateChanged = Date.Now
        objMemberActivity.DateCreated = Date.Now
        objMemberActivity.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.Rows.Add(objMemberActivity)

    End Sub

    ''' <summary>
    ''' Custom field IDs used in this class are 1 for the source organization id, 2 for the refund
    ''' summary and 3 for DBA names. Rows are queued for the final PopulateProfileCustomFieldsTable
    ''' call.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try

            Dim objProfileCustomField As dsProfileCustomFields.ProfileCustomFieldsRow
            objProfileCustomField = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            objProfileCustomField.CustomFieldID = CustomFieldID
            objProfileCustomField.ProfileID = intProfileID
            objProfileCustomField.FieldValue = strFieldValue


            mobj_DestTable_ProfileCustomFields.Rows.Add(objProfileCustomField)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Queues an affiliation link for a profile and, the first time a code is seen, the affiliation
    ''' definition itself. The type IDs passed in are 3 for dues categories, 4 for committees, 5 for
    ''' address codes, 6 for issues and 7 for mailing lists.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0, Optional ByVal strAffDesc As String = "")
        Try


            'Make Sure We Add Our Default Affiliation Codes (1) Member Profiles and (2) All Profiles
            If marl_Aff.Contains("Member") = False Then

                'Add Default Affiliation Member

                Dim drAffDefMember As dsAffiliation1.AffiliationRow

                drAffDefMember = mobj_DestTable_Affiliation.NewAffiliationRow()

                drAffDefMember.AffCode = "Member"
                drAffDefMember.Descr = "Member Profiles"

                mobj_DestTable_Affiliation.Rows.Add(drAffDefMember)

                marl_Aff.Add("Member")

            End If

            If marl_Aff.Contains("All") = False Then

                'Add Default Affiliation All

                Dim drAffDefAll As dsAffiliation1.AffiliationRow

                drAffDefAll = mobj_DestTable_Affiliation.NewAffiliationRow()

                drAffDefAll.AffCode = "All"
                drAffDefAll.Descr = "All Profiles"

                mobj_DestTable_Affiliation.Rows.Add(drAffDefAll)
                marl_Aff.Add("All")

            End If


            ' New codes are tracked upper-cased, so "Gold" and "GOLD" share one definition, stored
            ' with whichever spelling came first.
            If marl_Aff.Contains(strAffCode.ToUpper()) = False Then
                Dim drAff As dsAffiliation1.AffiliationRow
                drAff = mobj_DestTable_Affiliation.NewAffiliationRow()
                ' Codes are cut to 254 characters in both the definition and the link, so the two
                ' still match after truncation.
                If Len(strAffCode) > 254 Then
                    drAff.AffCode = Left(strAffCode, 254)
                Else
                    drAff.AffCode = strAffCode
                End If
                drAff.AffCodeTypeID = intAffCodeTypeID
                drAff.Descr = strAffDesc


                mobj_DestTable_Affiliation.Rows.Add(drAff)
                marl_Aff.Add(strAffCode.ToUpper())

            End If

            Dim objAffPro As DsAffPro.AffProRow
            objAffPro = mobj_DestTable_AffPro.NewAffProRow

            ' A link row is added on every call, even when the same profile already has this code.
            objAffPro.ProfileID = intProfileID
            If Len(strAffCode) > 254 Then
                objAffPro.AffCode = Left(strAffCode, 254)
            Else
                objAffPro.AffCode = strAffCode
            End If


            mobj_DestTable_AffPro.Rows.Add(objAffPro)


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Queues a profile address row. Only the "Mailing" type copies address fields; any other type
    ''' gets just the common dates and flags. Start and end dates are 1/1/1900, and the address is
    ''' never the profile default.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)

        Dim objAddress As dsProfileAddress.ProfileAddressRow
        objAddress = mobj_DestTableProfileAddress.NewProfileAddressRow

        objAddress.AddressType = strAddressType

        Select Case strAddressType

            Case "Mailing"

                objAddress.AddressTypeID = 2


                objAddress.Address1 = SourceRow(1).ToString().Trim
                objAddress.Address2 = SourceRow(2).ToString().Trim
                objAddress.City = SourceRow(3).ToString().Trim
                objAddress.Country = mobj_ConversionGateway.IFNull(SourceRow(10), "").ToString.Trim
                objAddress.County = mobj_ConversionGateway.IFNull(SourceRow(16), "").ToString.Trim()
                If Not SourceRow(4).ToString().Trim() = "" Then objAddress.State = SourceRow(4).ToString().Trim Else objAddress.State = SourceRow(7).ToString().Trim

                ' Same ZIP+4 split as in MapProfileDataRow: "12345-6789" gives Zip "12345" and
                ' ZipExt "6789".
                If SourceRow(5).ToString().Trim.Length > 5 Then
                    objAddress.Zip = SourceRow(5).ToString().Trim.Substring(0, 5)
                    objAddress.ZipExt = SourceRow(5).ToString().Trim.Substring(6)
                Else
                    objAddress.Zip = SourceRow(5).ToString().Trim
                    objAddress.ZipExt = ""
                End If
                ' Country and County are blanked after being copied, so Mailing rows end up with
                ' both fields empty.
                objAddress.Country = ""
                objAddress.County = ""


        End Select

        objAddress.DateChanged = Date.Now
        objAddress.DateCreated = Date.Now
        objAddress.Descr = ""
        objAddress.EndDate = "1/1/1900"
        objAddress.ProfileDefault = False
        objAddress.ProfileID = intProfileID
        objAddress.StartDate = "1/1/1900"


        mobj_DestTableProfileAddress.Rows.Add(objAddress)



    End Sub

#End Region

#Region "Listings Functions"


    ''' <summary>
    ''' Builds one listing per listings row, with column 0 as the profile ID, and writes them all in
    ''' a single call.
    ''' </summary>
    Public Sub AddListings()

        Try

            Dim dt As New DataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from listings"

            mobj_SourceDataAdapter.Fill(dt)

            Dim drListing As DataRow
            Dim dtListing As New dsListing.ListingDataTable
            For Each drListing In dt.Rows

                Dim drListingDest As dsListing.ListingRow

                drListingDest = dtListing.NewListingRow

                drListingDest.ProfileID = drListing(0)

                ' The raw column 26 value is used as the key. A category skipped by
                ' AddListingCategory or missing from the map returns Nothing, which becomes 0, and
                ' the row is then not added.
                drListingDest.CategoryID = mhst_ListingCategory(drListing(26))

                drListingDest.SubCategoryID = 0

                drListingDest.Descr = ""
                drListingDest.Expires = False
                drListingDest.WebListing = True
                drListingDest.PrintListing = True
                drListingDest.PrimaryListing = True
                drListingDest.Active = True
                drListingDest.Directions = ""
                drListingDest.ListingPrefix = "ZZ"
                drListingDest.DefaultAppearance = True
                drListingDest.OverrideProfileSettings = False
                drListingDest.OverrideSystemPreferences = False
                drListingDest.DateCreated = Date.Now
                drListingDest.DateChanged = Date.Now
                drListingDest.ChangedBy = "wc conversion"

                ' Only listings that resolved to a category are kept; the rest are dropped
                ' silently.
                If drListingDest.CategoryID > 0 Then
                    dtListing.Rows.Add(drListingDest)
                End If

            Next

            mobj_ConversionGateway.PopulateListingTable(dtListing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Assigns category IDs 1, 2, 3 and so on, in first-seen order, to distinct trimmed column 26
    ''' values, skipping text that starts with "(" or "See". For example, "Bakery", "Bakery",
    ''' "(closed)", "Florist" give Bakery 1 and Florist 2. A blank or null value is added as an
    ''' empty category.
    ''' </summary>
    Private Sub AddListingCategory()

        Dim dt As New DataTable
        Dim dtCats As New dsListingCategory.ListingCategoryDataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from listings"
        mobj_SourceDataAdapter.Fill(dt)

        Dim drCats As DataRow
        Dim intCatID As Integer = 0

        For Each drCats In dt.Rows
            If Not drCats(26).ToString.Trim.StartsWith("(") And Not drCats(26).ToString.Trim.StartsWith("See") Then

                If mhst_ListingCategory.Contains(drCats(26).ToString.Trim) = False Then
                    intCatID += 1
                    Dim drListingCat As dsListingCategory.ListingCategoryRow
                    drListingCat = dtCats.NewListingCategoryRow
                    drListingCat.CategoryID = intCatID
                    drListingCat.Category = drCats(26).ToString.Trim
                    drListingCat.Descr = drListingCat.Category
                    drListingCat.DateChanged = Date.Now
                    drListingCat.DateCreated = Date.Now
                    drListingCat.ChangedBy = "wc conversion"
                    mhst_ListingCategory.Add(drListingCat.Category, drListingCat.CategoryID)
                    dtCats.Rows.Add(drListingCat)
                End If

            End If
        Next

        ' Written before AddListings runs, so listings can refer to these IDs.
        mobj_ConversionGateway.PopulateListingCategoryTable(dtCats, True, True, True, Nothing)

    End Sub

#End Region
#Region "Revenue Items"

    ''' <summary>
    ''' Creates one revenue item, and one matching account, for each account row whose org 2 id is
    ''' '100' and whose org 3 id starts with 5. Item numbers start at 1 in query order.
    ''' </summary>
    Private Sub AddRevenueItems()

        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from account where [org 2 id] = '100' and [org 3 id] like '5%'"
        mobj_SourceDataAdapter.Fill(dt)
        Dim intItemNum As Integer = 1
        Dim drRevenueItems As DataRow
        For Each drRevenueItems In dt.Rows

            Dim drRevenueItemsNew As DsRevenueItems.RevenueItemsRow
            drRevenueItemsNew = mobj_DestTable_RevenueItem.NewRevenueItemsRow
            drRevenueItemsNew.ItemNum = intItemNum
            drRevenueItemsNew.ItemName = mobj_ConversionGateway.IFNull(drRevenueItems("account name"), "").ToString.Trim() & " - " & drRevenueItems("org 3 id").ToString.Trim()
            drRevenueItemsNew.Descr = drRevenueItemsNew.ItemName
            ' The credit account joins the five org id parts with dashes: parts A, B, C, D and E
            ' give "A-B-C-D-E", and empty parts leave adjacent dashes.
            drRevenueItemsNew.CreditAccount = drRevenueItems("org 1 id").ToString.Trim() & "-" & drRevenueItems("org 2 id").ToString.Trim() & "-" & drRevenueItems("org 3 id").ToString.Trim() & "-" & drRevenueItems("org 4 id").ToString.Trim() & "-" & drRevenueItems("org 5 id").ToString.Trim()
            drRevenueItemsNew.DebitAccount = ""
            drRevenueItemsNew.GLAccountNum = ""
            drRevenueItemsNew.DuesType = False
            drRevenueItemsNew.DateCreated = Date.Now
            drRevenueItemsNew.DateChanged = Date.Now

            mobj_DestTable_RevenueItem.Rows.Add(drRevenueItemsNew)

            intItemNum += 1

            Dim drAccounts As dsAccounts1.AccountsRow

            drAccounts = mobj_DestTable_Accounts.NewAccountsRow
            ' The account number is the item's credit account, which lets GetItemNum map an
            ' account back to its item.
            drAccounts.AccountNum = drRevenueItemsNew.CreditAccount
            drAccounts.Descr = drRevenueItemsNew.Descr
            drAccounts.AccountingPackageID = 0
            drAccounts.CheckbookID = 0

            mobj_DestTable_Accounts.Rows.Add(drAccounts)

        Next

        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, False, Nothing)
        mobj_ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)

    End Sub

#End Region

#Region "mobj_DestTable_Committee Functions"

    ''' <summary>
    ''' Loads every committee row that has a code, writes them at once and fills mhst_Committee for
    ''' AddCommitteeMember.
    ''' </summary>
    Private Sub AddCommittee()
        Try

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from committe"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)
            Dim drDataRowCurrent As DataRow
            Dim intPrimaryKey As Integer
            ' The key advances for every source row, including skipped ones, so IDs follow row
            ' position. If the second of three rows has no code, the others get 1 and 3.
            intPrimaryKey = 1

            For Each drDataRowCurrent In mobj_SourceTable_Committee.Rows
                If Not IsDBNull(drDataRowCurrent("committee code")) Then
                    Dim drProfile As DsCommittee.CommitteeRow
                    drProfile = mobj_DestTable_Committee.NewCommitteeRow

                    drProfile.CommitteeID = intPrimaryKey
                    drProfile.CommitteeType = mobj_ConversionGateway.IFNull(drDataRowCurrent("comm type"), "").ToString().Trim()
                    drProfile.Name = drDataRowCurrent("committee description").ToString.Trim
                    ' Cut to 254 characters, the same limit MapAffPro applies, so the code
                    ' returned by GetCommitteeAffCode is stored unchanged.
                    If Len(drProfile.Name) > 254 Then
                        drProfile.AffCode = Left(drProfile.Name.ToString.Trim, 254)
                    Else
                        drProfile.AffCode = drProfile.Name
                    End If
                    ' Missing or invalid dates become 1/1/1900.
                    drProfile.StartDate = mobj_ConversionGateway.CheckDate(drDataRowCurrent("start date"), "1/1/1900")
                    drProfile.EndDate = mobj_ConversionGateway.CheckDate(drDataRowCurrent("end date"), "1/1/1900")
                    drProfile.AssignedTo = drDataRowCurrent("staff id").ToString().Trim
                    drProfile.Notes = ""
                    drProfile.DateChanged = Date.Now
                    drProfile.DateCreated = Date.Now
                    drProfile.ChangedBy = "wc conversion"

                    ' Only a real end date already in the past makes a committee inactive; the
                    ' 1/1/1900 sentinel counts as no end date. OnGoing then copies Active.
                    If drProfile.EndDate > "1/1/1900" And
                        drProfile.EndDate < Date.Now Then

                        drProfile.Active = False

                    Else

                        drProfile.Active = True

                    End If

                    drProfile.OnGoing = drProfile.Active

                    mobj_DestTable_Committee.Rows.Add(drProfile)
                    ' A duplicate committee code makes Hashtable.Add throw, which aborts the
                    ' conversion.
                    mhst_Committee.Add(drDataRowCurrent("committee code").ToString().Trim(), drProfile.CommitteeID)

                End If

                intPrimaryKey += 1
            Next
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Converts one individual's committee memberships, found by the individual's status id, and
    ''' writes them as a batch at once. An individual with no rows makes no Populate call, so the
    ''' first-insert flag stays set for the next one.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal intStatusID As Integer)

        Try


            Dim dt As New DataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from commembr where [committee code] <> '' and [status id] = " & intStatusID

            Dim mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable

            mobj_SourceDataAdapter.Fill(dt)

            Dim drCommMemCurrent As DataRow

            For Each drCommMemCurrent In dt.Rows

                If Not IsDBNull(drCommMemCurrent("committee code")) Then

                    Dim drCommMemCurrentDest As DsCommitteeMember.CommitteeMemberRow

                    drCommMemCurrentDest = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow

                    drCommMemCurrentDest.CommitteeMemberID = mint_CommitteeMemberID
                    ' Looks up the untrimmed code value. An unknown code gives Nothing, which
                    ' becomes 0, and the row is dropped below.
                    drCommMemCurrentDest.CommitteeID = mhst_Committee(drCommMemCurrent("committee code"))
                    drCommMemCurrentDest.ProfileID = intStatusID
                    ' A null org id becomes 0.
                    drCommMemCurrentDest.OrgProfileID = mobj_ConversionGateway.IFNull(drCommMemCurrent("org id"), 0)


                    drCommMemCurrentDest.Title = CStr(mobj_ConversionGateway.IFNull(drCommMemCurrent("function code"), ""))
                    drCommMemCurrentDest.Notes = mobj_ConversionGateway.IFNull(drCommMemCurrent("comments"), "").ToString().Trim()
                    drCommMemCurrentDest.DateChanged = Date.Now
                    drCommMemCurrentDest.DateCreated = Date.Now
                    drCommMemCurrentDest.ChangedBy = "wc conversion"

                    drCommMemCurrentDest.MemberSince = mobj_ConversionGateway.CheckDate(drCommMemCurrent("member from"), "1/1/1900")
                    drCommMemCurrentDest.TermExpires = mobj_ConversionGateway.CheckDate(drCommMemCurrent("member to"), "1/1/1900")

                    ' Terms ending before now are inactive, with DateInactive set to the end date.
                    ' That includes missing end dates stored as 1/1/1900.
                    If drCommMemCurrentDest.TermExpires < Date.Now Then
                        drCommMemCurrentDest.Active = False
                        drCommMemCurrentDest.DateInactive = drCommMemCurrentDest.TermExpires
                    Else
                        drCommMemCurrentDest.Active = True
                    End If

                    ' Rows whose committee was not found are not added.
                    If drCommMemCurrentDest.CommitteeID > 0 Then

                        mobj_DestTable_CommitteeMember.Rows.Add(drCommMemCurrentDest)

                        If drCommMemCurrentDest.Active = True Then

                            ' Only active memberships add the committee's affiliation code, with
                            ' type 4.
                            MapAffPro(drCommMemCurrentDest.ProfileID, GetCommitteeAffCode(drCommMemCurrentDest.CommitteeID), 4)

                        End If

                    End If

                    mint_CommitteeMemberID = mint_CommitteeMemberID + 1

                End If

            Next

            If mobj_DestTable_CommitteeMember.Rows.Count > 0 Then
                Dim bolFirst As Boolean = False
                If mbol_FirstCommitteeMemberInsert = True Then bolFirst = True Else bolFirst = False
                mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, bolFirst, True, Nothing)
                mbol_FirstCommitteeMemberInsert = False
            End If


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Linear scan of the committee table; returns Nothing when no committee has that ID.
    ''' </summary>
    Public Function GetCommitteeAffCode(ByVal intCommitteeID As Integer) As String

        Try

            Dim i As Integer
            Dim strRet As String

            For i = 0 To mobj_DestTable_Committee.Rows.Count - 1
                If intCommitteeID = mobj_DestTable_Committee.Rows(i)("committeeid") Then
                    strRet = mobj_DestTable_Committee.Rows(i)("affcode").ToString().Trim()
                    Exit For
                End If
            Next

            Return strRet
        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Function

    ''' <summary>
    ''' Builds a pair of mirrored relation rows for every non-deleted organization with a parent.
    ''' The parent's row has type 5, Parent, with inverse 6, Subsidiary, and the subsidiary's row
    ''' the reverse. All pairs are written in one call.
    ''' </summary>
    Public Sub MapParentSubsidiaryRelations()

        Dim objParentSubsidiaryRelations As New dsProfileRelations.ProfileRelationsDataTable
        Dim objParentSubsidiaryRelationsDT As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select org_id, org_parent_id from organiz where org_parent_id > 0 and org_delete_flag = 'N'"

        mobj_SourceDataAdapter.Fill(objParentSubsidiaryRelationsDT)

        Dim drParentSubRel As DataRow

        For Each drParentSubRel In objParentSubsidiaryRelationsDT.Rows

            Dim drRelationRow As dsProfileRelations.ProfileRelationsRow
            Dim drRevRelationRow As dsProfileRelations.ProfileRelationsRow

            ' Map the Parent side of the relationship
            drRelationRow = objParentSubsidiaryRelations.NewProfileRelationsRow
            drRelationRow.ProfileID = drParentSubRel("org parent id")
            drRelationRow.RelProfileID = drParentSubRel("org id")
            drRelationRow.RelationTypeID = 5
            drRelationRow.RelationType = "Parent"
            drRelationRow.InvRelationType = "Subsidiary"
            drRelationRow.InvRelationTypeID = 6
            drRelationRow.DateChanged = Date.Now
            drRelationRow.DateCreated = Date.Now
            objParentSubsidiaryRelations.Rows.Add(drRelationRow)

            ' Map the Subsidiary side of the relationship
            drRevRelationRow = objParentSubsidiaryRelations.NewProfileRelationsRow
            drRevRelationRow.ProfileID = drRelationRow.RelProfileID
            drRevRelationRow.RelProfileID = drRelationRow.ProfileID
            drRevRelationRow.RelationTypeID = 6
            drRevRelationRow.InvRelationTypeID = 5
            drRevRelationRow.RelationType = "Subsidiary"
            drRevRelationRow.InvRelationType = "Parent"
            drRevRelationRow.DateChanged = Date.Now
            drRevRelationRow.DateCreated = Date.Now
            objParentSubsidiaryRelations.Rows.Add(drRevRelationRow)

        Next

        Dim intCount As Integer = objParentSubsidiaryRelations.Rows.Count

        mobj_ConversionGateway.PopulateProfileRelations(objParentSubsidiaryRelations, False, False, Nothing)


    End Sub

#End Region


#Region "Event Functions"

    ''' <summary>
    ''' Creates one event per meetings row, with IDs from 1, then the price rows for its meeting
    ''' code, then its sign-ups. Prices must be mapped before AddEventSignUps runs for that event,
    ''' because sign-ups take their price from mhst_EventPrice.
    ''' </summary>
    Private Sub AddEventList()

        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meetings"
        mobj_SourceDataAdapter.Fill(dt)

        Dim drEvent As DataRow
        Dim intEventKey As Integer = 1
        Dim intEventPriceKey As Integer = 1
        Dim drEventPrice As DataRow
        Dim strKey As String = ""
        For Each drEvent In dt.Rows

            Dim drEventDest As dsEventList.EventListRow
            drEventDest = mobj_DestTable_EventList.NewEventListRow
            drEventDest.EventId = intEventKey
            drEventDest.Version = 2
            ' An invalid start date becomes 1/1/1900.
            If mobj_ConversionGateway.IsValidDate(drEvent("start date")) = True Then
                drEventDest.EventDate = CDate(drEvent("start date").ToString().Trim)
            Else
                drEventDest.EventDate = "1/1/1900"
            End If
            If mobj_ConversionGateway.IsValidDate(drEvent("end date")) = True Then
                drEventDest.EventEndDate = CDate(drEvent("end date").ToString().Trim)
            Else
                ' A missing end date makes a one-day event that ends on its start date.
                drEventDest.EventEndDate = drEventDest.EventDate
            End If

            drEventDest.EventName = drEvent("meeting name 1").ToString().Trim()
            drEventDest.Descr = mobj_ConversionGateway.IFNull(drEvent("description"), "").ToString().Trim()
            drEventDest.EventType = drEvent("meeting code")
            drEventDest.DateCreated = Date.Now
            drEventDest.DateChanged = Date.Now
            drEventDest.Location = (mobj_ConversionGateway.IFNull(drEvent("location 1"), "").ToString().Trim() & " " & mobj_ConversionGateway.IFNull(drEvent("location 2"), "").ToString().Trim).ToString.Trim()
            drEventDest.City = ""
            drEventDest.State = ""
            drEventDest.Zip = ""
            drEventDest.OrgEvent = True
            drEventDest.IsPublic = False
            drEventDest.MembersOnly = False
            drEventDest.Internal = False
            drEventDest.ProfileID = 0
            ' An event whose end date is already past is closed and has registration disabled.
            drEventDest.Closed = IIf(CDate(drEventDest.EventEndDate) < Date.Now, True, False)
            drEventDest.AssignedTo = 0
            drEventDest.DisableRegistration = drEventDest.Closed
            drEventDest.ConfirmationMessage = ""
            mobj_DestTable_EventList.Rows.Add(drEventDest)

            Dim dtPayment As New DataTable
            ' Single quotes in the code are doubled so the value can sit inside a quoted SQL
            ' literal.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meettype where [meeting code] = '" & Replace(drEvent("meeting code").ToString().Trim(), "'", "''") & "' "
            mobj_SourceDataAdapter.Fill(dtPayment)
            For Each drEventPrice In dtPayment.Rows
                Dim drpricedest As dsEventPrice.EventPriceRow
                drpricedest = mobj_DestTable_EventPrice.NewEventPriceRow
                ' The key is the meeting code, a dash, then the registrant type. AddEventSignUps
                ' builds the same key from columns 0 and 19 of registr.
                strKey = drEventPrice("meeting code").ToString().Trim() & "-" & drEventPrice("registrant type").ToString().Trim()
                drpricedest.EventID = intEventKey
                ' Price IDs count across all events, not per event.
                drpricedest.EventPriceID = intEventPriceKey
                drpricedest.ItemNum = 4
                drpricedest.Descr = drEventPrice("description").ToString().Trim()
                drpricedest.AttendeesForItem = 1
                drpricedest.UnitPrice = CDbl(mobj_ConversionGateway.IFNull(drEventPrice("standard fee"), 0))
                ' The lookup key is kept in Teasermessage on the price row.
                drpricedest.Teasermessage = strKey
                drpricedest.DateCreated = Date.Now
                drpricedest.DateChanged = Date.Now
                ' A repeated pair of meeting code and registrant type makes Hashtable.Add throw.
                mhst_EventPrice.Add(strKey, drpricedest.EventPriceID)
                mhst_EventPriceAmt.Add(strKey, drpricedest.UnitPrice)
                mobj_DestTable_EventPrice.Rows.Add(drpricedest)
                intEventPriceKey = intEventPriceKey + 1
            Next


            AddEventSignUps(intEventKey, drEvent("meeting code").ToString().Trim())
            intEventKey = intEventKey + 1
        Next
        mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Adds a sign-up row and an attendee row for each registration of one meeting, then writes the
    ''' sign-up and attendee tables.
    ''' </summary>
    Private Sub AddEventSignUps(ByVal intEventID As Integer, ByVal str_meeting_code As String)

        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from registr where noname = '" & Replace(str_meeting_code, "'", "''") & "'"

        mobj_SourceDataAdapter.Fill(dt)
        Dim drRegistr As DataRow
        Dim strKey As String = ""

        For Each drRegistr In dt.Rows

            Dim drRegistrDest As dsEventSignUps.EventSignUpsRow
            drRegistrDest = mobj_DestTable_EventSignUp.NewRow

            strKey = drRegistr(0).ToString().Trim() & "-" & drRegistr(19).ToString().Trim()

            drRegistrDest.EventSignUpID = mint_EventSignUpID
            drRegistrDest.EventID = intEventID
            ' The sign-up is recorded against the column 5 id as both profile and organization,
            ' with OrgInd set.
            drRegistrDest.ProfileID = drRegistr(5)
            drRegistrDest.OrgProfileID = drRegistrDest.ProfileID
            drRegistrDest.OrgInd = True
            ' Names are cut to the destination column lengths.
            drRegistrDest.FName = Left(mobj_ConversionGateway.IFNull(drRegistr(36), "").ToString().Trim(), mobj_DestTable_EventSignUp.FNameColumn.MaxLength)
            drRegistrDest.LName = Left(mobj_ConversionGateway.IFNull(drRegistr(38), "").ToString().Trim(), mobj_DestTable_EventSignUp.LNameColumn.MaxLength)
            drRegistrDest.OrgName = mobj_ConversionGateway.IFNull(drRegistr(59), "").ToString().Trim()
            ' A key missing from the price maps yields Nothing, so both EventPriceID and Amount
            ' become 0.
            drRegistrDest.EventPriceID = mhst_EventPrice(strKey)
            drRegistrDest.SignUpDate = CDate(drRegistr(23))
            drRegistrDest.Amount = CDbl(mhst_EventPriceAmt(strKey))
            drRegistrDest.Quantity = 1
            drRegistrDest.Attended = True
            drRegistrDest.DateCreated = Date.Now
            drRegistrDest.DateChanged = Date.Now
            drRegistrDest.ReminderType = ""


            mobj_DestTable_EventSignUp.Rows.Add(drRegistrDest)

            ' now fill the attendee table
            Dim drEventAttendeesDest As dsEventAttendees.EventAttendeesRow
            drEventAttendeesDest = mobj_DestTable_EventAttendees.NewRow
            drEventAttendeesDest.EventSignUpID = drRegistrDest.EventSignUpID
            ' The attendee profile comes from mhst_IND using the untrimmed column 4 text. An id
            ' that is not among the converted individuals yields Nothing, and CInt gives 0.
            drEventAttendeesDest.ProfileID = CInt(mhst_IND(drRegistr(4).ToString))
            drEventAttendeesDest.EventID = intEventID
            ' Only an explicit "N" in column 34 marks the attendee absent; the sign-up itself is
            ' always marked attended.
            drEventAttendeesDest.Attended = IIf(mobj_ConversionGateway.IFNull(drRegistr(34), "") <> "N", True, False)
            drEventAttendeesDest.MI = Left(CStr(mobj_ConversionGateway.IFNull(drRegistr(37).ToString().Trim(), "")), mobj_DestTable_EventAttendees.MIColumn.MaxLength)
            drEventAttendeesDest.FName = Left(mobj_ConversionGateway.IFNull(drRegistr(36), "").ToString().Trim(), mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
            drEventAttendeesDest.LName = Left(mobj_ConversionGateway.IFNull(drRegistr(38), "").ToString().Trim(), mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
            drEventAttendeesDest.Suffix = ""
            drEventAttendeesDest.OrgName = Left(mobj_ConversionGateway.IFNull(drRegistr(59), "").ToString().Trim(), mobj_DestTable_EventAttendees.OrgNameColumn.MaxLength)

            mobj_DestTable_EventAttendees.Rows.Add(drEventAttendeesDest)
            mint_EventSignUpID += 1
        Next
        mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUp, True, True, Nothing)
        mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Creates one user per distinct non-blank staff code, numbered from 1, then appends two fixed
    ''' accounts and writes all users at once.
    ''' </summary>
    Private Sub AddUsers()
        Dim drStaff As DataRow


        Dim strStaffCode As New ArrayList

        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from staff"

        mobj_SourceDataAdapter.Fill(dt)
        Dim intNum As Integer = 1

        For Each drStaff In dt.Rows

            If drStaff("staff code").ToString().Trim() <> "" Then

                ' Duplicates are checked on the trimmed code before upper-casing, so "ab" and "AB"
                ' both produce a user named "AB".
                If strStaffCode.Contains(drStaff("staff code").ToString().Trim()) = False Then
                    Dim drUser As DsUsers.UsersRow
                    drUser = mobj_DestTable_Users.NewUsersRow

                    drUser.ProfileId = 0
                    drUser.UserNum = intNum
                    drUser.UserName = drStaff("staff code").ToString().Trim().ToUpper()
                    drUser.FullName = drStaff("staff name").ToString().Trim()
                    drUser.Pass = "green"
                    drUser.DepartmentID = 0
                    drUser.DateCreated = Date.Now
                    drUser.DateChanged = Date.Now

                    mobj_DestTable_Users.Rows.Add(drUser)
                    strStaffCode.Add(drStaff("staff code").ToString().Trim())
                    intNum = intNum + 1

                End If

            End If

        Next

        ' The two fixed accounts take the numbers after the last staff user.
        Dim drUser2 As DsUsers.UsersRow

        drUser2 = mobj_DestTable_Users.NewUsersRow
        drUser2.ProfileId = 0
        drUser2.UserNum = intNum
        drUser2.UserName = "wlcadmin"
        drUser2.FullName = "Belbenix Support Account"
        drUser2.Pass = "CHANGE_ME"
        drUser2.DateCreated = Date.Now
        drUser2.DateChanged = Date.Now
        intNum += 1

        mobj_DestTable_Users.Rows.Add(drUser2)

        Dim drUser3 As DsUsers.UsersRow

        drUser3 = mobj_DestTable_Users.NewUsersRow
        drUser3.ProfileId = 0
        drUser3.UserNum = intNum
        drUser3.UserName = "admin"
        drUser3.FullName = "Administrator - Inactivate this account."
        drUser3.Pass = "admin"
        drUser3.DateCreated = Date.Now
        drUser3.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(drUser3)

        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Builds the activity type table with Join as 1 and Insurance Start as 2, then adds drop codes
    ''' and activity codes with IDs continuing from 3, and writes it. AddMemberActivity,
    ''' GetActivityTypeID and GetActivityTypeDescr all read this table.
    ''' </summary>
    Private Sub AddMemberActivityType()

        Dim intActivityTypeID As Integer = 1


        Dim drNewDestination As dsMemberActivityType.MemberActivityTypeRow
        drNewDestination = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        drNewDestination.ActivityTypeID = intActivityTypeID
        drNewDestination.ActivityType = "Join"
        drNewDestination.Descr = "Initial Member Signup"
        drNewDestination.AddCode = True
        drNewDestination.DateCreated = Date.Now
        drNewDestination.DateChanged = Date.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drNewDestination)

        intActivityTypeID += 1

        Dim drNewDestination2 As dsMemberActivityType.MemberActivityTypeRow
        drNewDestination2 = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        drNewDestination2.ActivityTypeID = intActivityTypeID
        drNewDestination2.ActivityType = "Insurance Start"
        drNewDestination2.Descr = "Insurance Plan Start Date"
        drNewDestination2.AddCode = True
        drNewDestination2.DateCreated = Date.Now
        drNewDestination2.DateChanged = Date.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drNewDestination2)
        intActivityTypeID += 1

        Dim DropActivityAdded As New ArrayList

        Dim SourceTable_Activity_Code As New DataTable
        Dim DataRow_Acivity_Code As DataRow

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'D' as source, drop_code as code, drop_code_description as descr from dropcode"
        mobj_SourceDataAdapter.Fill(SourceTable_Activity_Code)
        ' Filling the same DataTable a second time appends the activity rows after the drop codes.
        ' Both queries return source, code and descr, so the rows share one schema.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'A' as source, code, description as descr from activity where type not in ('EMAL', 'LABL') and (len(code) = 4 or len(code) = 3) and code in(select activity_code from activ where org_id > 0)"

        mobj_SourceDataAdapter.Fill(SourceTable_Activity_Code)

        For Each DataRow_Acivity_Code In SourceTable_Activity_Code.Rows
            If DataRow_Acivity_Code("code").ToString().Trim() <> "" Then

                ' The source tag marks "D" rows, which are flagged as drop codes.
                If DataRow_Acivity_Code("source") = "D" Then


                    If DropActivityAdded.Contains(DataRow_Acivity_Code("code").ToString().Trim()) = False Then
                        Dim drNewDestination3 As dsMemberActivityType.MemberActivityTypeRow

                        drNewDestination3 = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow()

                        drNewDestination3.ActivityTypeID = intActivityTypeID
                        ' Stored upper-cased, while the duplicate check uses the trimmed code in
                        ' its original case.
                        drNewDestination3.ActivityType = DataRow_Acivity_Code("code").ToString().Trim().ToUpper
                        drNewDestination3.Descr = DataRow_Acivity_Code("descr").ToString().Trim
                        drNewDestination3.DropCode = True

                        drNewDestination3.DateCreated = Date.Now
                        drNewDestination3.DateChanged = Date.Now

                        mobj_DestTable_MemberActivityType.Rows.Add(drNewDestination3)

                        DropActivityAdded.Add(DataRow_Acivity_Code("code").ToString().Trim())

                        intActivityTypeID = intActivityTypeID + 1

                    End If
                Else

                    ' Codes starting with L are skipped, as in AddORGActiv. Because the
                    ' DropActivityAdded list is shared, an activity code already added as a drop
                    ' code is not added again.
                    If Not DataRow_Acivity_Code("code").ToString.StartsWith("L") Then
                        If DropActivityAdded.Contains(DataRow_Acivity_Code("code").ToString().Trim()) = False Then
                            Dim drNewDestination3 As dsMemberActivityType.MemberActivityTypeRow

                            drNewDestination3 = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow()

                            drNewDestination3.ActivityTypeID = intActivityTypeID
                            drNewDestination3.ActivityType = DataRow_Acivity_Code("code").ToString().Trim().ToUpper
                            drNewDestination3.Descr = DataRow_Acivity_Code("descr").ToString().Trim
                            drNewDestination3.DateCreated = Date.Now
                            drNewDestination3.DateChanged = Date.Now

                            mobj_DestTable_MemberActivityType.Rows.Add(drNewDestination3)

                            DropActivityAdded.Add(DataRow_Acivity_Code("code").ToString().Trim())

                            intActivityTypeID = intActivityTypeID + 1
                        End If
                    End If
                End If
            End If
        Next

        mobj_ConversionGateway.PopulateMemberActivityTypeTable(mobj_DestTable_MemberActivityType, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Case-sensitive linear search by trimmed activity type name. It returns 0, the Integer
    ''' default, when nothing matches.
    ''' </summary>
    Public Function GetActivityTypeID(ByVal strActivityType As String) As Integer

        Try

            Dim i As Integer
            Dim strRet As Integer

            For i = 0 To mobj_DestTable_MemberActivityType.Rows.Count - 1

                If strActivityType = mobj_DestTable_MemberActivityType.Rows(i)("activitytype").ToString().Trim() Then
                    strRet = mobj_DestTable_MemberActivityType.Rows(i)("activitytypeid")
                    Exit For
                End If
            Next

            Return strRet
        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Function

    ''' <summary>
    ''' Returns the description of the first row with the given ID, or Nothing when none matches.
    ''' </summary>
    Public Function GetActivityTypeDescr(ByVal intActivityTypeID As Integer) As String

        Try

            Dim i As Integer
            Dim strRet As String

            For i = 0 To mobj_DestTable_MemberActivityType.Rows.Count - 1
                If intActivityTypeID = mobj_DestTable_MemberActivityType.Rows(i)("activitytypeid") Then
                    strRet = mobj_DestTable_MemberActivityType.Rows(i)("descr")
                    Exit For
                End If
            Next

            Return strRet
        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Function

    ''' <summary>
    ''' Converts notes with a valid date into contact records and writes them in one call when there
    ''' are any. Notes with an invalid date are dropped.
    ''' </summary>
    Private Sub AddContact()
        Try

            Dim dt As New DataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from notes where [status id] > 0"

            mobj_SourceDataAdapter.Fill(dt)

            Dim drContact As DataRow
            Dim dtContact As New dsContact.ContactDataTable

            For Each drContact In dt.Rows

                If mobj_ConversionGateway.IsValidDate(drContact("date")) = True Then


                    Dim drContactDest As dsContact.ContactRow

                    drContactDest = dtContact.NewContactRow

                    drContactDest.ProfileId = drContact("status id")
                    drContactDest.ContactDate = CDate(drContact("date"))
                    drContactDest.ContactType = mobj_ConversionGateway.IFNull(drContact("category"), "").ToString().Trim()
                    drContactDest.Descr = ""
                    drContactDest.DateCreated = Date.Now
                    drContactDest.DateChanged = Date.Now
                    ' The column name starts with a space. An invalid reminder date falls back to
                    ' the contact date.
                    If mobj_ConversionGateway.IsValidDate(drContact(" back date")) = True Then
                        drContactDest.ReminderDate = CDate(drContact(" back date"))
                    Else
                        drContactDest.ReminderDate = drContactDest.ContactDate
                    End If
                    drContactDest.ChangedBy = "wc conversion"
                    drContactDest.TalkedWith = ""
                    drContactDest.Contactee = mobj_ConversionGateway.IFNull(drContact("added by"), "").ToString().Trim()
                    drContactDest.Subject = ""

                    dtContact.Rows.Add(drContactDest)

                End If

            Next
            If dtContact.Rows.Count > 0 Then
                mobj_ConversionGateway.PopulateContactTable(dtContact, True, False, Nothing)
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Finds the revenue item number for a credit account by exact trimmed match; returns 0 when
    ''' none matches.
    ''' </summary>
    Public Function GetItemNum(ByVal strCreditAccount As String) As Integer

        Try

            Dim i As Integer
            Dim strItemNum As Integer = 0

            For i = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1

                If strCreditAccount = mobj_DestTable_RevenueItem.Rows(i)("creditaccount").ToString().Trim() Then
                    strItemNum = mobj_DestTable_RevenueItem.Rows(i)("itemnum")
                    Exit For
                End If

            Next
            Return strItemNum

        Catch ex As Exception

            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Function

#Region "Financial History"
    Private Sub AddFINHIST(ByVal intStatusID As Integer)

        Dim dsInvoiceTable As New dsInvoice.InvoiceDataTable
        Dim dsInvoiceLineItemTable As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim dsInvoicePaymentsTable As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim dsPaymentHeaderTable As New dsPaymentHeader.PaymentHeaderDataTable
        Dim dsAdjustmentsTable As New dsAdjustments.AdjustmentsDataTable
        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from finhist where noname = " & intStatusID
        mobj_SourceDataAdapter.Fill(dt)

        Dim intRecordCount As Integer = dt.Rows.Count
        Dim drRevenueItems As DataRow

        For Each drRevenueItems In dt.Rows
            If mobj_ConversionGateway.IFNull(drRevenueItems(3), "") = "I" _
                And mobj_ConversionGateway.IFNull(drRevenueItems(5), 0) > 0 _
                And mobj_ConversionGateway.IFNull(drRevenueItems(8), 0) > 0 Then

                Dim dbAmount As Double = CDbl(drRevenueItems(5))
                ' The last test compares the current invoice row's column 8 with itself, so every
                ' positive A row of this profile is added, whatever its invoice. For example, an
                ' invoice of 100 with A rows of 10 and 5 gives a total of 115.
                For Each dr As DataRow In dt.Rows

                    If mobj_ConversionGateway.IFNull(dr(3), "") = "A" _
                    And mobj_ConversionGateway.IFNull(dr(5), 0) > 0 _
                    And mobj_ConversionGateway.IFNull(drRevenueItems(8), 0) = drRevenueItems(8) Then

                        dbAmount = dbAmount + dr(5)

                    End If

                Next

                Dim drInvoiceTable As dsInvoice.InvoiceRow
                drInvoiceTable = dsInvoiceTable.NewInvoiceRow()

                ' An invoice number already converted anywhere in the run is skipped. The number
                ' is recorded only after the invoice row has been added.
                If Not marl_InvoiceNum.Contains(drRevenueItems(8).ToString().Trim()) Then
                    drInvoiceTable.ProfileID = intStatusID
                    drInvoiceTable.InvoiceNum = drRevenueItems(8)
                    drInvoiceTable.InvoiceDate = drRevenueItems(1)
                    drInvoiceTable.ReferenceNum = drRevenueItems(9).ToString().Trim() & " " & mobj_ConversionGateway.IFNull(drRevenueItems(11), "").ToString().Trim()
                    drInvoiceTable.Attention = ""
                    drInvoiceTable.TotalCost = dbAmount
                    drInvoiceTable.DiscountAmount = 0
                    drInvoiceTable.DateDue = drInvoiceTable.InvoiceDate
                    drInvoiceTable.DateCreated = Date.Now
                    drInvoiceTable.DateChanged = Date.Now
                    drInvoiceTable.ChangedBy = "wc conversion"


                    Dim drInvoiceLineItemTable As dsInvoiceLineItem.InvoiceLineItemRow
                    drInvoiceLineItemTable = dsInvoiceLineItemTable.NewInvoiceLineItemRow()

                    Dim dbTotalCost As Double = drInvoiceTable.TotalCost

                    With drInvoiceLineItemTable

                        ' Each invoice has a single line item, whose ID is the invoice number.
                        .LineItemID = drInvoiceTable.InvoiceNum
                        .InvoiceNum = drInvoiceTable.InvoiceNum
                        .Descr = drRevenueItems(10).ToString.Trim()

                        ' The first three characters of column 9, upper-cased, pick the revenue
                        ' item: NEW 1, REN 2, ADV 3, EXH or MEE 4, and anything else, including
                        ' blank, 5.
                        Select Case If(mobj_ConversionGateway.IFNull(drRevenueItems(9), "") <> "", Left(drRevenueItems(9).ToString, 3).ToUpper(), "")

                            Case "NEW"
                                .ItemNum = 1
                                .Item = "New Dues"

                            Case "REN"
                                .ItemNum = 2
                                .Item = "Renewal Dues"

                            Case "ADV"
                                .ItemNum = 3
                                .Item = "Advertising"

                            Case "EXH", "MEE"
                                .ItemNum = 4
                                .Item = "Events"

                            Case Else
                                .ItemNum = 5
                                .Item = "Miscellaneous"

                        End Select

                        .Amount = drInvoiceTable.TotalCost
                        .UnitPrice = .Amount
                        .Quantity = 1
                        .ApplyDate = drInvoiceTable.InvoiceDate
                        .ServicePeriod_StartPeriod = drInvoiceTable.InvoiceDate
                        .ServicePeriod_EndPeriod = drInvoiceTable.InvoiceDate
                        .DateCreated = Date.Now
                        .DateChanged = Date.Now
                        .ChangedBy = "wc conversion"

                    End With

                    dsInvoiceLineItemTable.Rows.Add(drInvoiceLineItemTable)

                    'Do payments 

                    For Each rowDataRow As DataRow In dt.Rows

                        ' Payment rows carry negative amounts. The invoice-number test again
                        ' compares the current invoice row with itself, so every P row of the
                        ' profile is considered until the remaining balance reaches zero.
                        If mobj_ConversionGateway.IFNull(rowDataRow(3), "") = "P" _
                            And mobj_ConversionGateway.IFNull(rowDataRow(5), 0) < 0 _
                            And mobj_ConversionGateway.IFNull(drRevenueItems(8), 0) = drRevenueItems(8) _
                            AndAlso dbTotalCost > 0 Then

                            Dim drInvoicePaymentsTable As dsInvoicePayments.InvoicePaymentsRow
                            drInvoicePaymentsTable = dsInvoicePaymentsTable.NewInvoicePaymentsRow()

                            Dim drPaymentHeaderTable As dsPaymentHeader.PaymentHeaderRow
                            drPaymentHeaderTable = dsPaymentHeaderTable.NewPaymentHeaderRow()

                            drInvoicePaymentsTable.InvoiceNumber = drInvoiceTable.InvoiceNum
                            drInvoicePaymentsTable.InvoiceLineItemID = drInvoiceLineItemTable.LineItemID
                            drInvoicePaymentsTable.ProfileID = drInvoiceTable.ProfileID
                            drInvoicePaymentsTable.PaymentDate = CDate(rowDataRow(1))
                            drInvoicePaymentsTable.ApplyDate = drInvoicePaymentsTable.PaymentDate
                            drInvoicePaymentsTable.PaymentID = mint_PaymentID
                            drInvoicePaymentsTable.PaymentHeaderID = drInvoicePaymentsTable.PaymentID

                            drInvoicePaymentsTable.Refno = rowDataRow(9).ToString().Trim()

                            ' Any card marker found in the upper-cased column 6 makes the payment
                            ' a credit card payment, type 3; anything else is a check, type 2.
                            ' Column 6 is kept as the check number either way.
                            If mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim.ToUpper.Contains("VISA") Or mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim.ToUpper.Contains("MC") Or mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim.ToUpper.Contains("MASTER") Or mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim.ToUpper.Contains("CC") Or mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim.ToUpper.Contains("AMEX") Then
                                drInvoicePaymentsTable.PaymentType = "Credit Card"
                                drInvoicePaymentsTable.PaymentTypeID = 3

                            Else

                                drInvoicePaymentsTable.PaymentType = "Check"
                                drInvoicePaymentsTable.PaymentTypeID = 2
                            End If


                            drInvoicePaymentsTable.CheckNum = mobj_ConversionGateway.IFNull(rowDataRow(6), "").ToString.Trim()
                            ' Each payment is capped at the full line amount, not at what is still
                            ' owed. On a 115 invoice, payments of 100 and 50 record 100 and 50,
                            ' leaving a balance of -35, which stops further payments and
                            ' adjustments.
                            If -rowDataRow(5) > drInvoiceLineItemTable.Amount Then
                                drInvoicePaymentsTable.Amount = drInvoiceLineItemTable.Amount

                            Else
                                drInvoicePaymentsTable.Amount = -rowDataRow(5)
                            End If

                            ' The invoice row is added only after these loops, so AmountPaid
                            ' already includes every payment applied here.
                            drInvoiceTable.AmountPaid = drInvoiceTable.AmountPaid + drInvoicePaymentsTable.Amount

                            dbTotalCost -= drInvoicePaymentsTable.Amount

                            drInvoicePaymentsTable.DateCreated = Date.Now
                            drInvoicePaymentsTable.DateChanged = Date.Now
                            drInvoicePaymentsTable.ChangedBy = "wc conversion"

                            dsInvoicePaymentsTable.Rows.Add(drInvoicePaymentsTable)

                            drPaymentHeaderTable.Amount = drInvoicePaymentsTable.Amount

                            ' The header shares the payment's ID; each payment gets its own
                            ' header.
                            drPaymentHeaderTable.PaymentHeaderID = drInvoicePaymentsTable.PaymentID

                            drPaymentHeaderTable.PaymentTypeID = drInvoicePaymentsTable.PaymentTypeID
                            drPaymentHeaderTable.ProfileID = drInvoiceTable.ProfileID
                            drPaymentHeaderTable.PaymentDate = drInvoicePaymentsTable.PaymentDate
                            drPaymentHeaderTable.ApplyDate = drInvoicePaymentsTable.PaymentDate

                            drPaymentHeaderTable.DateCreated = Date.Now
                            drPaymentHeaderTable.DateChanged = Date.Now
                            drPaymentHeaderTable.ChangedBy = "wc conversion"

                            dsPaymentHeaderTable.Rows.Add(drPaymentHeaderTable)


                            mint_PaymentID = mint_PaymentID + 1

                        End If

                    Next

                    For Each rowdatarow4 As DataRow In dt.Rows

                        If mobj_ConversionGateway.IFNull(rowdatarow4(3), "") = "A" _
                            And mobj_ConversionGateway.IFNull(rowdatarow4(5), 0) < 0 _
                            And mobj_ConversionGateway.IFNull(drRevenueItems(8), 0) = drRevenueItems(8) _
                            AndAlso dbTotalCost > 0 Then

                            'Adjustments

                            Dim drAdjustmentsTable As dsAdjustments.AdjustmentsRow
                            drAdjustmentsTable = dsAdjustmentsTable.NewAdjustmentsRow()

                            drAdjustmentsTable.AdjustmentID = mint_AdjustmentID
                            drAdjustmentsTable.AdjustmentTypeID = 1
                            drAdjustmentsTable.AdjustmentType = ""
                            drAdjustmentsTable.ReferenceNum = rowdatarow4(9).ToString().Trim
                            drAdjustmentsTable.InvoiceNum = drInvoiceTable.InvoiceNum
                            drAdjustmentsTable.InvoiceLineItemID = drInvoiceLineItemTable.LineItemID
                            drAdjustmentsTable.ProfileID = drInvoiceTable.ProfileID

                            ' Adjustment amounts stay negative and are capped at the remaining
                            ' balance. With 15 left, an adjustment of -20 records -15 and the
                            ' balance becomes 0.
                            If -rowdatarow4(5) > dbTotalCost Then
                                drAdjustmentsTable.AdjustmentAmount = -dbTotalCost
                            Else
                                drAdjustmentsTable.AdjustmentAmount = rowdatarow4(5)
                            End If

                            dbTotalCost += drAdjustmentsTable.AdjustmentAmount

                            ' A null date becomes 1/1/1900.
                            drAdjustmentsTable.AdjustmentDate = CDate(mobj_ConversionGateway.IFNull(rowdatarow4(1), CDate("1/1/1900")))
                            drAdjustmentsTable.ApplyDate = drAdjustmentsTable.AdjustmentDate

                            drAdjustmentsTable.Descr = CStr(mobj_ConversionGateway.IFNull(rowdatarow4(10), ""))
                            drAdjustmentsTable.DateCreated = Date.Now
                            drAdjustmentsTable.DateChanged = Date.Now
                            drAdjustmentsTable.ChangedBy = "wc conversion"

                            dsAdjustmentsTable.Rows.Add(drAdjustmentsTable)

                            mint_AdjustmentID = mint_AdjustmentID + 1

                        End If

                    Next

                    dsInvoiceTable.Rows.Add(drInvoiceTable)
                    marl_InvoiceNum.Add(drRevenueItems(8).ToString().Trim())
                End If

            End If

        Next


        ' Tables are written per profile in dependency order: invoices, line items, payments,
        ' payment headers, then adjustments.
        If dsInvoiceTable.Rows.Count > 0 Then
            Dim bolFirst As Boolean = False
            If mbol_FirstInvoiceInsert = True Then bolFirst = True Else bolFirst = False
            mobj_ConversionGateway.PopulateInvoiceTable(dsInvoiceTable, bolFirst, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If

        If dsInvoiceLineItemTable.Rows.Count > 0 Then
            Dim bolFirst As Boolean = False
            If mbol_FirstInvoiceLineItemInsert = True Then bolFirst = True Else bolFirst = False
            mobj_ConversionGateway.PopulateInvoiceLineItemTable(dsInvoiceLineItemTable, bolFirst, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If

        If dsInvoicePaymentsTable.Rows.Count > 0 Then
            Dim bolFirst As Boolean = False
            If mbol_FirstInvoicePaymentInsert = True Then bolFirst = True Else bolFirst = False
            mobj_ConversionGateway.PopulateInvoicePaymentsTable(dsInvoicePaymentsTable, bolFirst, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If

        If dsPaymentHeaderTable.Rows.Count > 0 Then
            Dim bolFirst As Boolean = False
            If mbol_FirstPaymentHeaderInsert = True Then bolFirst = True Else bolFirst = False
            mobj_ConversionGateway.PopulatePaymentHeaderTable(dsPaymentHeaderTable, bolFirst, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False

        End If

        If dsAdjustmentsTable.Rows.Count > 0 Then
            Dim bolFirst As Boolean = False
            If mbol_FirstAdjustmentInsert = True Then bolFirst = True Else bolFirst = False
            mobj_ConversionGateway.PopulateAdjustmentsTable(dsAdjustmentsTable, bolFirst, True, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If

    End Sub

    ''' <summary>
    ''' Adds a type 7 affiliation for each of a profile's mailing codes, using the mailing
    ''' description from mhst_MailingLists as the code. An unknown code looks up as Nothing, which
    ''' VB compares equal to "", so it is skipped.
    ''' </summary>
    Private Sub AddMailingLists(ByVal intStatusID As Integer)

        Dim dt As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from membmail where [status id] = " & intStatusID

        mobj_SourceDataAdapter.Fill(dt)

        Dim drMailRow As DataRow

        For Each drMailRow In dt.Rows

            If mhst_MailingLists(mobj_ConversionGateway.IFNull(drMailRow("mail code"), "").ToString().Trim()) <> "" Then

                MapAffPro(intStatusID, mhst_MailingLists(drMailRow("mail code").ToString().Trim()), 7)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds each non-blank issue title linked to the status id as a type 6 affiliation on the given
    ''' profile.
    ''' </summary>
    Private Sub AddIssues(ByVal intStatusID As Integer, ByVal intProfileID As Integer)

        Dim dt As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select issues.title from issinter inner join issues on issue_code = code where status_id = " & intStatusID

        mobj_SourceDataAdapter.Fill(dt)

        Dim drRow As DataRow

        For Each drRow In dt.Rows

            If mobj_ConversionGateway.IFNull(drRow("title"), "").ToString().Trim() <> "" Then
                MapAffPro(intProfileID, drRow("title").ToString().Trim(), 6)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Queues a member activity for each dated activity of the status id, skipping codes that start
    ''' with L. The code is used as the activity type name, so it must exist in the activity type
    ''' table to get an ID.
    ''' </summary>
    Private Sub AddORGActiv(ByVal intORGID As Integer, ByVal intProfileID As Integer)

        Dim dt As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select activity_code, activ.datez, activ.description, code from activ inner join activity on activity_code = code where activ.type not in ('EMAL', 'LABL') and (len(activity_code) = 4 or len(activity_code) = 3) and activ.datez is not null and status_id = " & intORGID

        mobj_SourceDataAdapter.Fill(dt)

        Dim drRow As DataRow

        For Each drRow In dt.Rows

            If Not drRow("activity_code").ToString.StartsWith("L") Then
                AddMemberActivity(intProfileID, CDate(drRow("datez")), drRow("activity_code").ToString().Trim(), mobj_ConversionGateway.IFNull(drRow("description"), "").ToString().Trim())

            End If

        Next

    End Sub

    ''' <summary>
    ''' For each insurance plan record, a valid start date adds an Insurance Start activity. A valid
    ''' cancel date together with a drop code adds an activity named by that drop code. Both carry
    ''' the plan as their description.
    ''' </summary>
    Private Sub AddORGSTATINS(ByVal intORGID As Integer, ByVal intProfileID As Integer)

        Dim dt As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select status_id, org_id, ind_id, planz, start_date, cancel_date, drop_code from statins where planz is not null and status_id = " & intORGID

        mobj_SourceDataAdapter.Fill(dt)

        Dim drRow As DataRow

        For Each drRow In dt.Rows

            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drRow("start_date"), "")) Then

                AddMemberActivity(intProfileID, CDate(drRow("start_date")), "Insurance Start", mobj_ConversionGateway.IFNull(drRow("planz"), "").ToString().Trim())

            End If

            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drRow("cancel_date"), "")) And mobj_ConversionGateway.IFNull(drRow("drop_code"), "") <> "" Then

                AddMemberActivity(intProfileID, CDate(drRow("cancel_date")), drRow("drop_code"), mobj_ConversionGateway.IFNull(drRow("planz"), "").ToString().Trim())

            End If

        Next

    End Sub

    ''' <summary>
    ''' Joins every refund record into one text, each written as carrier-plan, refund date and
    ''' dollar amount and separated by "; ". The result is stored as custom field 2 when there is
    ''' any. A null amount counts as 0.
    ''' </summary>
    Private Sub AddORGSTATIREF(ByVal intORGID As Integer, ByVal intProfileID As Integer)

        Dim dt As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from statiref where status_id = " & intORGID

        mobj_SourceDataAdapter.Fill(dt)

        Dim drRow As DataRow
        Dim strRet As String = ""
        For Each drRow In dt.Rows

            If strRet = "" Then
                strRet = drRow("carrier").ToString().Trim() & "-" & drRow("planz").ToString().Trim() & " " & drRow("refund_date").ToString().Trim() & " $" & CDbl(mobj_ConversionGateway.IFNull(drRow("refund_amount"), "0")).ToString().Trim()

            Else
                strRet = strRet & "; " & drRow("carrier").ToString().Trim() & "-" & drRow("planz").ToString().Trim() & " " & drRow("refund_date").ToString().Trim() & " $" & CDbl(mobj_ConversionGateway.IFNull(drRow("refund_amount"), "0")).ToString().Trim()

            End If

        Next

        If strRet <> "" Then AddProfileCustomFields(intProfileID, strRet, 2)

    End Sub

    ''' <summary>
    ''' Collects the name keys of status rows that point at this status id through dba_xref_id, one
    ''' per line, and stores them as custom field 3 when there are any.
    ''' </summary>
    Private Sub AddDBA(ByVal intStatusID As Integer, ByVal intProfileID As Integer)

        Dim dt As New DataTable

        Dim strDBA As String = ""

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select status_name_key from status where dba_xref_id = " & intStatusID

        mobj_SourceDataAdapter.Fill(dt)

        Dim dr As DataRow

        For Each dr In dt.Rows

            If mobj_ConversionGateway.IFNull(dr("status_name_key"), "").ToString().Trim() <> "" Then

                If strDBA = "" Then
                    strDBA = dr("status_name_key").ToString().Trim()
                Else
                    strDBA = strDBA & vbCrLf & dr("status_name_key").ToString().Trim()
                End If

            End If

        Next

        If strDBA <> "" Then

            AddProfileCustomFields(intProfileID, strDBA, 3)

        End If

    End Sub
#End Region

#End Region
    ''' <summary>
    ''' Loads every mail code and its description into mhst_MailingLists; a repeated mail code makes
    ''' Hashtable.Add throw. It must run before any profile is mapped.
    ''' </summary>
    Public Function Fill_mhstMailingLists()
        Dim dt As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mailings"
        mobj_SourceDataAdapter.Fill(dt)

        Dim dr As DataRow
        For Each dr In dt.Rows
            mhst_MailingLists.Add(dr("mail code").ToString().Trim(), dr("mail description").ToString().Trim())
        Next

    End Function


End Class
