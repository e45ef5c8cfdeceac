' Copies a legacy membership database, read over OLE DB, into typed destination DataTables and
' hands them to a Belbenix_Conversion gateway for writing. Callers set both connection strings,
' call InitializeConversion to build the shared source adapter and gateway, call SetStatusMessage
' to supply the logger, and then call RunConversion. RunConversion first fills lookup hashtables
' and writes coupons, listing categories, committees and events straight away. It then maps every
' org and individual row into profile rows, and each mapping also adds rows to the address,
' billing, member, activity, listing, custom field, relation and affiliation tables. The class
' fields work as shared accumulators: one adapter is reused by changing its CommandText for every
' query, and hashtables carry ids from earlier steps into later ones, so the step order inside
' RunConversion matters.
Imports BraraLin.Conversion
Imports System.Data.OleDb

''' <summary>
''' Holds all conversion state in instance fields, so each instance is meant for a single
''' RunConversion pass; a second pass would add to tables and hashtables that are already filled,
''' and the hashtable Add calls would throw on repeated keys.
''' </summary>
Public Class _Conv_MemberAdvantage
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Registers the component with the designer container after running the parameterless
    ''' constructor, so the container disposes it together with its other components.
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

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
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

    ''' <summary>
    ''' Seed for individual profile ids; RunConversion increments it before each kept individual, so
    ''' the first individual gets 6001 and the fourth gets 6004, while org profiles keep their
    ''' source org_id.
    ''' </summary>
    Private mint_INDProfileNumber As Integer = 6000

    ''' <summary>
    ''' Destination gateway; it is created in InitializeConversion and also supplies the IFNull,
    ''' IsValidDate and CheckDate helpers used throughout the mapping.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' Both the connection and the adapter are shared by every query in this class; each step
    ''' overwrites SelectCommand.CommandText before calling Fill.
    ''' </summary>
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_SourceDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Profile rows for orgs and individuals accumulate here and are written in one call near the
    ''' end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    ''' <summary>
    ''' Maps a source cont_id value to the generated individual ProfileId; Add_Groups,
    ''' AddCommitteeMember and AddEventHistory all read it, so it must be filled by the individual
    ''' pass first.
    ''' </summary>
    Private mhst_IND As New Hashtable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    ''' <summary>
    ''' Trimmed org_id string to trimmed keycontact_id string, filled by Fill_HashTables and read
    ''' when deciding MainContact on org relations.
    ''' </summary>
    Private mhst_MainContacts As New Hashtable
    ''' <summary>
    ''' Source cont_id to the org_id taken from that individual's row, used later to fill the
    ''' OrgProfileID of committee members and event signups.
    ''' </summary>
    Private mhst_RelatedORGID As New Hashtable
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    ''' <summary>
    ''' Keys of the form ProfileId followed by upper-cased Address1, for example "6001123 MAIN ST",
    ''' used to skip secondary addresses that repeat an address already recorded.
    ''' </summary>
    Private marl_Address As New ArrayList
    ''' <summary>
    ''' Trimmed county_id string to county name, filled by Fill_HashTables.
    ''' </summary>
    Private mhst_Counties As New Hashtable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to the affiliation table, stored upper-cased except for the
    ''' literal "Member" and "All" entries; MapAffPro and AddCommittee check it to avoid duplicate
    ''' affiliation rows.
    ''' </summary>
    Private marl_Aff As New ArrayList
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' reg_id values, as strings, of event signups already mapped, so repeated registrations in the
    ''' source are added only once.
    ''' </summary>
    Private marl_EventSignUpID As New ArrayList
    ''' <summary>
    ''' CommitteeID to the affiliation code created for that committee; it gets an entry only when
    ''' AddCommittee actually adds the committee's affiliation row.
    ''' </summary>
    Private mhst_CommitteeAffCodes As New Hashtable

    Private mobj_Message As StatusMessage

#Region "Public Properties"
    ''' <summary>
    ''' Must be set before InitializeConversion, which opens the source adapter with this value.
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
    ''' Must be set before InitializeConversion, which passes it to the gateway constructor.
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

    ''' <summary>
    ''' Builds the single OLE DB adapter and its command on the source connection, and the
    ''' destination gateway; RunConversion and every helper assume both exist.
    ''' </summary>
    Public Sub InitializeConversion()
        Try
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Sets the command timeout to 360 seconds, and it holds for every query because the
            ' same command object is reused for all of them.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before RunConversion, because RunConversion, Fill_HashTables and
    ''' AddEventHistory call AddMessage on this object without a null check.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Runs the whole conversion in a fixed order: lookups, then the tables written immediately,
    ''' then org and individual mapping, then the steps that depend on the generated individual ids,
    ''' then the bulk writes. Any failure is rethrown as a new Exception whose message is the base
    ''' exception's full text.
    ''' </summary>
    Public Sub RunConversion()
        ' The process id in the start message identifies which run produced the log when several
        ' runs overlap.
        mobj_Message.AddMessage("Conversion Started:  " + DateTime.Now.ToString.Trim + " PID:  " & System.Diagnostics.Process.GetCurrentProcess.Id(), StatusMessage.MessageType.Message)
        Try
            Dim dtbOrg As New DataTable
            Dim dtbInd As New DataTable
            Dim rowSource As DataRow
            Dim intINDCount As Integer
            Dim rowInd As DataRow
            Dim rowNew As dsProfile.ProfileRow

            '******************* Create Hash Tables
            Fill_HashTables()

            '******************* Create Discounts
            AddCoupons()

            '******************* Create Listing Category Records
            AddListingCategory()

            '******************* Create Committee and Affiliation Records
            AddCommittee()

            ' Runs before the profile pass so event list and price rows exist at the destination
            ' before AddEventHistory, at the end, writes signups that refer to them by EventID and
            ' EventPriceID.
            AddEventList()

            '******************* Get Profile Data
            '********** Get Orgs
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select orgs.*, orgs.entity_id as entity_id, address.* " & _
                                                               "from orgs inner join address on orgs.defaddr_id = address.address_id where cint(org_id) > 0 order by cint(org_id)"
            mobj_SourceDataAdapter.Fill(dtbOrg)
            Dim intOrgCount As Integer = dtbOrg.Rows.Count
            For Each rowSource In dtbOrg.Rows
                ' Logs every org before mapping, so when a row fails the last logged ORG_ID points
                ' to it.
                mobj_Message.AddMessage("ORG_ID " & rowSource("org_id") & " county_id " & rowSource("county_id").ToString().Trim(), StatusMessage.MessageType.Message)

                rowNew = mobj_DestTable_Profile.NewProfileRow()
                ' MapProfileDataRow fills and returns the same row object it was given, and along
                ' the way adds rows to the other destination tables.
                rowNew = MapProfileDataRow(rowSource, rowNew, True)
                mobj_DestTable_Profile.Rows.Add(rowNew)
            Next

            '********** Get IND
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select indiv.*, indiv.entity_id as entity_id, address.* " & _
                                                               "from indiv inner join address on indiv.defaddr_id = address.address_id where cint(cont_id) > 0 order by cint(cont_id)"
            mobj_SourceDataAdapter.Fill(dtbInd)
            intINDCount = dtbInd.Rows.Count
            mobj_Message.AddMessage("IND Count:  " + intINDCount.ToString(), StatusMessage.MessageType.Message)
            For Each rowInd In dtbInd.Rows
                mobj_Message.AddMessage("CONT_ID " & rowInd("cont_id") & " " & rowInd("firstname").ToString().Trim & " " & rowInd("lastname").ToString().Trim & " county_id " & rowInd("county_id").ToString().Trim, StatusMessage.MessageType.Message)
                'if record is not an individual with a lastname please skip
                If rowInd("lastname").ToString().Trim = "" Then
                    ' A skipped individual consumes no profile number and has no entry in
                    ' mhst_IND, so later lookups for its cont_id come back empty.
                    Continue For
                End If
                ' Incremented before mapping because MapProfileDataRow reads this field as the new
                ' individual's ProfileId and as the relation's RelProfileID.
                mint_INDProfileNumber += 1
                Dim dr As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                dr = MapProfileDataRow(rowInd, dr, False)

                mobj_DestTable_Profile.Rows.Add(dr)
            Next

            '******************* Add Groups which are only possible for IND Profiles
            Add_Groups()
            mobj_Message.AddMessage("Groups Done", StatusMessage.MessageType.Message)

            '******************* Add Committee Members
            AddCommitteeMember()
            mobj_Message.AddMessage("Committee Members Done", StatusMessage.MessageType.Message)

            '******************* Save Data to Production DB

            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            '*******  Add Profile Records
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
            mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, False, Nothing)
            ' Mapped only now, after the profile writes; it reads mhst_IND and mhst_RelatedORGID,
            ' and its rows are written by the next two calls.
            AddEventHistory()
            mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, True, True, Nothing)
            mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)
            mobj_Message.AddMessage("Conversion Finished:  " + DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)
        Catch ex As Exception
            ' Only the base exception's text survives, so the original exception type is not
            ' available to callers.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills DestRow from one joined source row: org fields or individual fields first, then the
    ''' shared address, county and phone handling, then secondary addresses. For individuals it also
    ''' adds a pair of employer relations. Every branch adds rows to other destination tables as a
    ''' side effect and runs extra source queries, so the adapter's CommandText is changed when it
    ''' returns.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean) As dsProfile.ProfileRow
        Try

            Dim strCounty As String

            '****************  Add Base Profile Data
            '************ orgs 
            'status 1 = member, 2 = potential, 
            '************ indiv

            DestRow.OrgInd = blnOrganization
            ' Org branch: the ProfileId is the source org_id itself, which is also how other
            ' tables such as coupons refer to orgs.
            If DestRow.OrgInd Then
                DestRow.ProfileId = SourceRow("org_id")
                DestRow.UC1 = SourceRow("entity_id")
                DestRow.UC2 = SourceRow("keycontact_id")
                DestRow.OrgName = SourceRow("company").ToString().Trim() '132912
                DestRow.ReportName = DestRow.OrgName
                ' The match is case-sensitive and needs the trailing space, so "The Inn" gives
                ' "Inn" while "Theater Co" and "the inn" are kept whole.
                If DestRow.OrgName.StartsWith("The ") Then
                    DestRow.ASF = DestRow.OrgName.Substring(4)
                Else
                    DestRow.ASF = DestRow.OrgName
                End If

                ' Only status 1 and status 2 are mapped; any other status leaves CustStatus,
                ' Member and Prospect at the row's defaults.
                Select Case SourceRow("status_id")
                    Case 1
                        DestRow.CustStatus = "Member"
                        DestRow.Member = True
                    Case 2
                        DestRow.CustStatus = "Potential"
                        DestRow.Prospect = True
                End Select

                DestRow.Email = SourceRow("email").ToString().Trim() '130714
                DestRow.Website = SourceRow("web").ToString().Trim()

                ' Missing employee counts become 0.
                DestRow.EmployeesFT = mobj_ConversionGateway.IFNull(SourceRow("empfulltime"), 0)
                DestRow.EmployeesPT = mobj_ConversionGateway.IFNull(SourceRow("empparttime"), 0)

                ' Member, billing and billing-note rows are made only for orgs with status 1.
                If DestRow.Member Then
                    If mobj_ConversionGateway.IsValidDate(SourceRow("datefirstjoined")) Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("datefirstjoined")))
                    Else
                        ' Members without a valid join date still get a member row, with the fixed
                        ' default date used elsewhere in this class.
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If

                    'billing cycle
                    Dim intBillingAnchorMonth As Integer
                    ' The anchor month defaults to January and takes the due_date's month when
                    ' that date is valid; for example a due date in March gives 3.
                    intBillingAnchorMonth = 1
                    If mobj_ConversionGateway.IsValidDate(SourceRow("due_date")) Then
                        Dim dtmTemp As DateTime = CDate(SourceRow("due_date"))
                        intBillingAnchorMonth = dtmTemp.Month
                        ' Two particular due_date values change the customer status label, while
                        ' the anchor month still comes from the same date.
                        If SourceRow("due_date") = CDate("9/30/2000") Then
                            DestRow.CustStatus = "Member - Second Location"
                        End If
                        If SourceRow("due_date") = CDate("9/30/1998") Then
                            DestRow.CustStatus = "Member - Trade"
                        End If
                    End If

                    Dim strBillingNotes As String
                    strBillingNotes = ""
                    ' Builds the notes text: comment only, notes only, or both joined by a blank
                    ' line with the comment first.
                    If mobj_ConversionGateway.IFNull(SourceRow("billingcomment"), "").ToString().Trim <> "" Then
                        strBillingNotes = SourceRow("billingcomment").ToString().Trim()
                    End If
                    If mobj_ConversionGateway.IFNull(SourceRow("billingnotes"), "").ToString().Trim <> "" Then
                        If strBillingNotes <> "" Then
                            strBillingNotes = strBillingNotes & vbCrLf & vbCrLf & SourceRow("billingnotes").ToString().Trim
                        Else
                            strBillingNotes = SourceRow("billingnotes").ToString().Trim
                        End If
                    End If

                    ' Billing is added only for a positive annual amount; a missing cycle is
                    ' treated as 12, which AddBilling maps to a yearly charge.
                    If mobj_ConversionGateway.IFNull(SourceRow("annual_amount"), 0) > 0 Then
                        AddBilling(DestRow.ProfileId, SourceRow("annual_amount"), mobj_ConversionGateway.IFNull(SourceRow("billing_cycle"), 12), intBillingAnchorMonth, strBillingNotes)
                    End If

                End If

                ' Activity rows are added for orgs of any status: type 1 from the first join date,
                ' type 2 from the last join date, type 3 from the last cancel date, each only when
                ' that date is valid.
                If mobj_ConversionGateway.IsValidDate(SourceRow("datefirstjoined")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("datefirstjoined"), 1)
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("datelastjoined")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("datelastjoined"), 2)
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("datelastcanceled")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("datelastcanceled"), 3)
                End If

                ' All five category listings share the same description and take their Active flag
                ' from the org's Member flag.
                Dim strDescr As String = mobj_ConversionGateway.IFNull(SourceRow("businessdesc"), "").ToString().Trim()
                If mobj_ConversionGateway.IFNull(SourceRow("usercat_id1"), 0) > 0 Then
                    ' Only usercat_id1 gives a primary listing; slots 2 to 5 are always secondary,
                    ' and slots with a missing or non-positive value are skipped.
                    AddListing(DestRow.ProfileId, SourceRow("usercat_id1"), True, DestRow.Member, strDescr)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("usercat_id2"), 0) > 0 Then
                    AddListing(DestRow.ProfileId, SourceRow("usercat_id2"), False, DestRow.Member, strDescr)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("usercat_id3"), 0) > 0 Then
                    AddListing(DestRow.ProfileId, SourceRow("usercat_id3"), False, DestRow.Member, strDescr)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("usercat_id4"), 0) > 0 Then
                    AddListing(DestRow.ProfileId, SourceRow("usercat_id4"), False, DestRow.Member, strDescr)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("usercat_id5"), 0) > 0 Then
                    AddListing(DestRow.ProfileId, SourceRow("usercat_id5"), False, DestRow.Member, strDescr)
                End If

                ' The eight dining, hotel and meeting figures become custom field ids 1 to 8 in
                ' this order, stored as strings and added only when positive.
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_diningprice_high"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_diningprice_high")), 1)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_diningprice_low"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_diningprice_low")), 2)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_diningroomseats"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_diningroomseats")), 3)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_hotelprice_high"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_hotelprice_high")), 4)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_hotelprice_low"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_hotelprice_low")), 5)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_hotelrooms"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_hotelrooms")), 6)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_maxmeetingsize"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_maxmeetingsize")), 7)
                End If
                If mobj_ConversionGateway.IFNull(SourceRow("cvb_meetingrooms"), 0) > 0 Then
                    AddProfileCustomFields(DestRow.ProfileId, CStr(SourceRow("cvb_meetingrooms")), 8)
                End If

            Else
                ' Individual branch: the id comes from the running counter, and the Hashtable Add
                ' throws when a cont_id repeats, which stops the whole run through the outer
                ' handler.
                DestRow.ProfileId = mint_INDProfileNumber
                DestRow.UC1 = SourceRow("entity_id")
                DestRow.UC2 = SourceRow("cont_id")
                DestRow.UC3 = SourceRow("role_id")
                mhst_IND.Add(SourceRow("cont_id"), DestRow.ProfileId)

                DestRow.FirstName = SourceRow("firstname").ToString().Trim()
                DestRow.LastName = SourceRow("lastname").ToString().Trim()
                DestRow.Mi = ""
                DestRow.Prefix = SourceRow("courtesytitle").ToString().Trim()
                DestRow.Suffix = ""
                DestRow.SalInformal = SourceRow("salutation").ToString().Trim()
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName

                ' The title is cut to the destination column's MaxLength so the later write does
                ' not reject long titles.
                DestRow.Title = Left(SourceRow("businesstitle").ToString().Trim(), mobj_DestTable_Profile.TitleColumn.MaxLength)

                ' An invalid birth date falls back to the fixed default date passed here.
                DestRow.BirthDate = mobj_ConversionGateway.CheckDate(SourceRow("date_of_birth"), "1/1/1900")
                DestRow.Gender = SourceRow("gender").ToString().Trim()

                DestRow.Email = SourceRow("contactemail").ToString().Trim()
            End If

            DestRow.PreferedContact = "Standard Mail"

            strCounty = ""
            ' Counties are looked up only for a non-null id no greater than 22; any other
            ' county_id leaves the county blank.
            If Not IsDBNull(SourceRow("county_id")) AndAlso SourceRow("county_id") <= 22 Then
                strCounty = mhst_Counties(SourceRow("county_id").ToString().Trim())
            End If

            DestRow.Address1 = SourceRow("add1").ToString().Trim() '134754
            DestRow.Address2 = SourceRow("add2").ToString().Trim() '134754
            DestRow.City = SourceRow("city").ToString().Trim()
            DestRow.State = SourceRow("state").ToString().Trim()

            DestRow.Country = ""
            ' County names that start with "Not" are stored as blank.
            DestRow.County = IIf(strCounty.StartsWith("Not"), "", strCounty)

            ' Zip handling: "12345-6789" gives Zip "12345" and ZipExt "6789", taken from index 6
            ' on; "123456", only six characters long, gives ZipExt ""; anything shorter than five
            ' characters blanks both fields.
            If Len(SourceRow("zip").ToString().Trim) >= 5 Then
                DestRow.Zip = SourceRow("zip").ToString().Trim.Substring(0, 5) '135093
                If Len(SourceRow("zip").ToString().Trim) > 6 Then
                    DestRow.ZipExt = SourceRow("zip").ToString().Trim.Substring(6) '135093
                Else
                    DestRow.ZipExt = ""
                End If
            Else
                DestRow.Zip = "" '135093
                DestRow.ZipExt = ""
            End If

            'Bring all addresses over but use the primary address on the org record or for inds the primary address for that person
            'And this is the key here, because someone could have the same address as another person or be associated with another org
            'when they really have that persons single address as a mailing address


            marl_Address.Add(DestRow.ProfileId.ToString + DestRow.Address1.ToUpper)
            'Primary Address when all done is the one on the org or individual record
            If SourceRow("defsaddr_id") > 0 And SourceRow("defsaddr_id") <> SourceRow("defaddr_id") Then
                Dim dtbAddress As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where address_id = " & CLng(SourceRow("defsaddr_id"))
                mobj_SourceDataAdapter.Fill(dtbAddress)
                For Each rowAddress As DataRow In dtbAddress.Rows
                    ' When the fetched address has type 5 and a different first line, the current
                    ' default address is written as a mailing address and the fetched address
                    ' replaces the profile's main address fields; otherwise the fetched address is
                    ' added as a mailing address.
                    If rowAddress("addresstype_id") = 5 And rowAddress("add1").ToString().Trim().ToUpper() <> DestRow.Address1.ToUpper Then
                        MapAddress(DestRow.ProfileId, SourceRow, "MailingFromDefault")

                        If Not IsDBNull(rowAddress("county_id")) AndAlso rowAddress("county_id") <= 22 Then
                            strCounty = mhst_Counties(rowAddress("county_id").ToString().Trim())
                        End If

                        DestRow.Address1 = rowAddress("add1").ToString().Trim() '134754
                        DestRow.Address2 = rowAddress("add2").ToString().Trim() '134754
                        DestRow.City = rowAddress("city").ToString().Trim()
                        DestRow.State = rowAddress("state").ToString().Trim()

                        DestRow.Country = ""
                        DestRow.County = IIf(strCounty.StartsWith("Not"), "", strCounty)

                        If Len(rowAddress("zip").ToString().Trim) >= 5 Then
                            DestRow.Zip = rowAddress("zip").ToString().Trim.Substring(0, 5) '135093
                            If Len(rowAddress("zip").ToString().Trim) > 6 Then
                                DestRow.ZipExt = rowAddress("zip").ToString().Trim.Substring(6) '135093
                            Else
                                DestRow.ZipExt = ""
                            End If
                        Else
                            DestRow.Zip = "" '135093
                            DestRow.ZipExt = ""
                        End If

                    Else
                        MapAddress(DestRow.ProfileId, rowAddress, "Mailing")
                        marl_Address.Add(DestRow.ProfileId.ToString + DestRow.Address1.ToUpper)
                    End If
                Next
            End If

            ' Non-default addresses of the same entity are added unless their ProfileId and
            ' upper-cased first line match a recorded key; type 5 maps to Physical, type 6 to
            ' Mailing and all other types to Other.
            Dim dtbSecondaryAddress As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where default = 0 and cint(entity_id) = " & CLng(SourceRow("entity_id"))
            mobj_SourceDataAdapter.Fill(dtbSecondaryAddress)
            For Each rowSecondaryAddress As DataRow In dtbSecondaryAddress.Rows
                If marl_Address.Contains(DestRow.ProfileId.ToString + rowSecondaryAddress("add1").ToString().Trim().ToUpper) = False Then
                    Dim strAddressType As String = ""
                    Select Case rowSecondaryAddress("addresstype_id")
                        Case 5
                            strAddressType = "Physical"
                        Case 6
                            strAddressType = "Mailing"
                        Case Else
                            strAddressType = "Other"
                    End Select
                    MapAddress(DestRow.ProfileId, rowSecondaryAddress, strAddressType)
                End If
            Next

            '135870 Phones for both orgs and individuals
            Dim dtbPhone As New DataTable
            If DestRow.OrgInd Then
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from phones where cint(entity_id) = " & CLng(SourceRow("entity_id"))
            Else
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from phones where cint(entity_id) = " & CLng(SourceRow("entity_id"))
            End If
            mobj_SourceDataAdapter.Fill(dtbPhone)
            ' Each phone is stored as area code, a space and the number; a later row of the same
            ' type overwrites an earlier one, and unlisted phone types are ignored.
            For Each rowPhone As DataRow In dtbPhone.Rows
                Select Case rowPhone("phonetype_id")
                    Case 1 'business
                        DestRow.WorkPhone = rowPhone("areacode").ToString().Trim() & " " & _
                                                 rowPhone("number").ToString().Trim()
                        DestRow.Ext = rowPhone("extension").ToString().Trim()
                    Case 3 'fax
                        DestRow.Fax = rowPhone("areacode").ToString().Trim() & " " & _
                              rowPhone("number").ToString().Trim()
                    Case 5 'home
                        If DestRow.OrgInd Then
                            DestRow.HomePhone = rowPhone("areacode").ToString().Trim() & " " & _
                                                  rowPhone("number").ToString().Trim()
                        End If
                    Case 4 'cell
                        DestRow.CellPhone = rowPhone("areacode").ToString().Trim() & " " & _
                                                  rowPhone("number").ToString().Trim()
                End Select
            Next

            ' The default phone is set to Work whether or not a business phone was found.
            DestRow.PhoneDefault = "Work"

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now


            ' Individuals get an affiliation from role_id and a pair of mirrored relation rows
            ' linking them to the org_id on their source row.
            If DestRow.OrgInd = False Then 'If an Individual make a related row for the current person to their org
                Dim intRelationshipToAdd As Integer = 1 'OTHER CONTACT
                Dim rowRelOne As dsProfileRelations.ProfileRelationsRow
                Dim rowRelTwo As dsProfileRelations.ProfileRelationsRow

                ' A missing role_id becomes 0 and matches no case, so that individual gets no role
                ' affiliation but still gets relation type 1.
                Select Case mobj_ConversionGateway.IFNull(SourceRow("role_id"), 0)
                    Case 1
                        MapAffPro(DestRow.ProfileId, "Key Contact", 0)
                    Case 2
                        MapAffPro(DestRow.ProfileId, "Other Contact", 0)
                    Case 3
                        MapAffPro(DestRow.ProfileId, "Billing Contact", 0)
                    Case 4 'Person has resigned
                        MapAffPro(DestRow.ProfileId, "Resigned", 0)
                        ' Resigned and inactive people get relation type 3 instead of 1, which
                        ' becomes Former Employer and Former Employee below.
                        intRelationshipToAdd = 3
                    Case 5 'Inactive person but master record
                        MapAffPro(DestRow.ProfileId, "Inactive", 0)
                        intRelationshipToAdd = 3
                    Case 6
                        MapAffPro(DestRow.ProfileId, "Guest", 0)
                    Case 7 'key_contact_potential
                        MapAffPro(DestRow.ProfileId, "Potential Key Contact", 0)
                End Select

                rowRelOne = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                rowRelTwo = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                rowRelOne.ProfileID = SourceRow("org_id")
                rowRelOne.RelProfileID = mint_INDProfileNumber
                ' The Hashtable Add throws on a repeated cont_id; the mhst_IND Add above fails
                ' first for the same repeat.
                mhst_RelatedORGID.Add(SourceRow("cont_id"), rowRelOne.ProfileID)
                rowRelOne.RelationTypeID = intRelationshipToAdd
                ' The inverse id is always the forward id plus one, so 1 gives 2 and 3 gives 4.
                rowRelOne.InvRelationTypeID = rowRelOne.RelationTypeID + 1
                If rowRelOne.RelationTypeID = 3 Then
                    rowRelOne.RelationType = "Former Employer"
                    rowRelOne.InvRelationType = "Former Employee"
                    rowRelOne.ReceivesCommunication = False
                Else
                    rowRelOne.RelationType = "Employer"
                    rowRelOne.InvRelationType = "Employee"
                    rowRelOne.ReceivesCommunication = True
                    ' MainContact is true when the org's keycontact_id, compared as a trimmed
                    ' string, equals this individual's cont_id; former-employer relations never
                    ' set it.
                    rowRelOne.MainContact = IIf(mhst_MainContacts(SourceRow("org_id").ToString().Trim()) = SourceRow("cont_id").ToString().Trim(), True, False)
                End If
                rowRelOne.Title = DestRow.Title
                rowRelOne.DateChanged = Date.Now
                rowRelOne.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(rowRelOne)

                ' The mirror row swaps the two profile ids and the two relation types, and does
                ' not copy Title, ReceivesCommunication or MainContact.
                rowRelTwo.ProfileID = rowRelOne.RelProfileID
                rowRelTwo.RelProfileID = rowRelOne.ProfileID
                rowRelTwo.RelationTypeID = rowRelOne.InvRelationTypeID
                rowRelTwo.InvRelationTypeID = rowRelOne.RelationTypeID
                rowRelTwo.RelationType = rowRelOne.InvRelationType
                rowRelTwo.InvRelationType = rowRelOne.RelationType
                rowRelTwo.DateChanged = Date.Now
                rowRelTwo.DateCreated = Date.Now

                mobj_DestTable_ProfileRelations.Rows.Add(rowRelTwo)
            End If

            ' Returns the same object that was passed in, now filled.
            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Adds one Member Dues billing line anchored on day 1 of the given month, starting in the
    ''' current year. The cycle length picks the per-cycle amount: 1 is monthly, 3 is quarterly, 6
    ''' is half-yearly, and anything else is yearly.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal dblAmount As Double, ByVal intCycle As Integer, ByVal intAnchorMonth As Integer, ByVal strNotes As String)
        Try
            Dim rowDest As dsBilling.BillingRow
            rowDest = mobj_DestTable_Billing.NewBillingRow
            rowDest.ProfileID = intProfileID
            rowDest.AnchorMonth = intAnchorMonth
            rowDest.AnchorDay = 1
            rowDest.StartingYear = System.DateTime.Now.Year
            rowDest.ItemNum = 1
            rowDest.RevenueItem = "Member Dues"
            rowDest.Quantity = 1
            rowDest.YearlyAmount = dblAmount
            Select Case intCycle
                Case 1
                    rowDest.BillingCycle = "Every Month"
                    ' For example a yearly amount of 1000 on cycle 1 gives 83.33 per cycle, and
                    ' 1200 on cycle 3 gives 300.
                    rowDest.AmountPerCycle = Math.Round(rowDest.YearlyAmount / 12, 2)
                Case 6
                    rowDest.BillingCycle = "Every 6 Months"
                    rowDest.AmountPerCycle = Math.Round(rowDest.YearlyAmount / 2, 2)
                Case 3
                    rowDest.BillingCycle = "Every 3 Months"
                    rowDest.AmountPerCycle = Math.Round(rowDest.YearlyAmount / 4, 2)
                Case Else
                    rowDest.BillingCycle = "Every 12 Months"
                    rowDest.AmountPerCycle = rowDest.YearlyAmount
            End Select
            rowDest.DateCreated = Date.Now
            rowDest.DateChanged = Date.Now
            rowDest.ChangedBy = "wc conversion"
            ' The unit price equals the per-cycle amount because the quantity is always 1.
            rowDest.UnitPrice = rowDest.AmountPerCycle
            rowDest.Notes = strNotes
            mobj_DestTable_Billing.Rows.Add(rowDest)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one member row with the given join date; it is called only for orgs with status 1.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try
            Dim rowMember As dsMember.MemberRow
            rowMember = mobj_DestTable_Member.NewMemberRow
            rowMember.ProfileID = intProfileID
            rowMember.MemberSince = dteMemberSinceDate
            rowMember.DateCreated = Date.Now
            rowMember.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(rowMember)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The date arrives as a String, or as the raw source value converted to one, and is parsed
    ''' with CDate, so the text must be a date the current culture can read.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As String, ByVal intActivityTypeID As Integer)
        Dim rowActivity As dsMemberActivity.MemberActivityRow

        rowActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow

        rowActivity.ProfileID = intProfileID
        rowActivity.ActivityTypeID = intActivityTypeID
        ' Activity type ids 1 to 3 give Joined, Rejoined and Dropped; any other id leaves the type
        ' text and description empty.
        Select Case rowActivity.ActivityTypeID
            Case 1
                rowActivity.ActivityType = "Joined"
                rowActivity.Descr = "Initial Member Signup"
            Case 2
                rowActivity.ActivityType = "Rejoined"
                rowActivity.Descr = "Former Member Rejoined"
            Case 3
                rowActivity.ActivityType = "Dropped"
                rowActivity.Descr = "Member Dropped"
        End Select
        rowActivity.ActivityDate = CDate(dteActivityDate)
        rowActivity.DateChanged = Date.Now
        rowActivity.DateCreated = Date.Now
        rowActivity.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.Rows.Add(rowActivity)
    End Sub

    ''' <summary>
    ''' Stores one value for one custom field id; the caller decides which ids apply and skips
    ''' values that are not positive.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try
            Dim rowFields As dsProfileCustomFields.ProfileCustomFieldsRow
            rowFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            rowFields.CustomFieldID = CustomFieldID
            rowFields.ProfileID = intProfileID
            rowFields.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(rowFields)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the fixed "Member" and "All" affiliations exist once, adds the given code as an
    ''' affiliation the first time it appears (checked case-insensitively), and then always adds one
    ''' profile-to-affiliation link.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Try
            Dim rowAff As dsAffiliation1.AffiliationRow
            If marl_Aff.Contains("Member") = False Then
                rowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAff.AffCode = "Member"
                rowAff.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(rowAff)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                rowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAff.AffCode = "All"
                rowAff.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(rowAff)
                marl_Aff.Add("All")
            End If

            ' The check is case-insensitive, so "Guest" and "GUEST" share one affiliation row that
            ' keeps the first spelling seen, while each link row keeps the caller's own spelling.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                rowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAff.AffCode = strAffCode
                rowAff.AffCodeTypeID = intAffCodeTypeID
                rowAff.Descr = strAffCode
                mobj_DestTable_Affiliation.Rows.Add(rowAff)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim rowAffPro As DsAffPro.AffProRow
            rowAffPro = mobj_DestTable_AffPro.NewAffProRow
            rowAffPro.AffCode = strAffCode
            rowAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(rowAffPro)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one address row with the same zip and county rules used for the profile's main
    ''' address. The type text picks the destination type: both mailing variants map to id 2 and
    ''' Physical maps to id 5.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)
        Dim rowAddress As dsProfileAddress.ProfileAddressRow
        rowAddress = mobj_DestTableProfileAddress.NewProfileAddressRow

        rowAddress.ProfileID = intProfileID

        Dim strCounty As String = ""

        rowAddress.Address1 = SourceRow("add1").ToString().Trim() '134754
        rowAddress.Address2 = SourceRow("add2").ToString().Trim() '134754
        rowAddress.City = SourceRow("city").ToString().Trim()
        rowAddress.State = SourceRow("state").ToString().Trim()

        If Len(SourceRow("zip").ToString().Trim) >= 5 Then
            rowAddress.Zip = SourceRow("zip").ToString().Trim.Substring(0, 5) '135093
            If Len(SourceRow("zip").ToString().Trim) > 6 Then
                rowAddress.ZipExt = SourceRow("zip").ToString().Trim.Substring(6) '135093
            Else
                rowAddress.ZipExt = ""
            End If
        Else
            rowAddress.Zip = "" '135093
            rowAddress.ZipExt = ""
        End If
        rowAddress.Country = "" '135098

        If Not IsDBNull(SourceRow("county_id")) AndAlso SourceRow("county_id") <= 22 Then
            strCounty = mhst_Counties(SourceRow("county_id").ToString().Trim())
        End If
        rowAddress.County = IIf(strCounty.StartsWith("Not"), "", strCounty)

        rowAddress.DateChanged = Date.Now
        rowAddress.DateCreated = Date.Now
        rowAddress.Descr = "" '133762
        ' Start and end dates use the fixed default date rather than being left null.
        rowAddress.EndDate = CDate("1/1/1900") '136756 Use wcDefault DateTime Behavior
        'Profile default set by application
        rowAddress.ProfileDefault = False
        rowAddress.StartDate = CDate("1/1/1900") '136756 Use wcDefault DateTime Behavior
        Select Case strAddressType
            Case "MailingFromDefault"
                rowAddress.AddressType = "Mailing"
                rowAddress.AddressTypeID = 2 '106734
            Case "Mailing"
                rowAddress.AddressType = "Mailing"
                rowAddress.AddressTypeID = 2 '106734
            Case "Physical"
                rowAddress.AddressType = "Physical"
                rowAddress.AddressTypeID = 5 '106734
        End Select

        mobj_DestTableProfileAddress.Rows.Add(rowAddress)
    End Sub

    ''' <summary>
    ''' Adds a web and print listing that does not expire, with no subcategory, listing type 2 (also
    ''' used for details) and prefix "ZZ"; the caller passes the primary flag and the active flag.
    ''' </summary>
    Public Sub AddListing(ByVal intProfileId As Integer, ByVal intCategoryID As Integer, ByVal bolPrimary As Boolean, ByVal bolActive As Boolean, ByVal strDescr As String)
        Try
            Dim rowList As dsListing.ListingRow
            rowList = mobj_DestTable_Listing.NewListingRow
            rowList.ProfileID = intProfileId
            rowList.CategoryID = intCategoryID
            rowList.SubCategoryID = 0
            rowList.Descr = strDescr '133762
            rowList.Expires = False
            rowList.WebListing = True
            rowList.PrintListing = True
            rowList.PrimaryListing = bolPrimary
            rowList.Active = bolActive
            rowList.ListingTypeID = 2
            rowList.DetailsListingTypeID = rowList.ListingTypeID
            rowList.Directions = ""
            rowList.ListingPrefix = "ZZ"
            rowList.DefaultAppearance = True
            rowList.OverrideProfileSettings = False
            rowList.OverrideSystemPreferences = False
            rowList.DateCreated = Date.Now
            rowList.DateChanged = Date.Now
            rowList.ChangedBy = "wc conversion"
            mobj_DestTable_Listing.Rows.Add(rowList)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a listing category for each source category that has a non-blank description, keeping
    ''' usercat_id as CategoryID so the listings added during org mapping point to it.
    ''' </summary>
    Private Sub AddListingCategory()
        Dim dtbListing As New DataTable
        Dim dtbListingCategory As New dsListingCategory.ListingCategoryDataTable
        Dim rowListing As DataRow
        Dim rowListingCategory As dsListingCategory.ListingCategoryRow

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from category"
        mobj_SourceDataAdapter.Fill(dtbListing)
        For Each rowListing In dtbListing.Rows
            If rowListing("description").ToString().Trim() <> "" Then
                rowListingCategory = dtbListingCategory.NewListingCategoryRow
                rowListingCategory.CategoryID = rowListing("usercat_id")
                rowListingCategory.Category = rowListing("description").ToString().Trim()
                rowListingCategory.DateChanged = Date.Now
                rowListingCategory.DateCreated = Date.Now
                rowListingCategory.ChangedBy = "wc conversion"
                dtbListingCategory.Rows.Add(rowListingCategory)
            End If
        Next

        mobj_ConversionGateway.PopulateListingCategoryTable(dtbListingCategory, True, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Turns each group roster entry into an affiliation for that individual; a cont_id missing
    ''' from mhst_IND converts to ProfileId 0.
    ''' </summary>
    Private Sub Add_Groups()
        'Add Groups which are only possible for IND Profiles
        Dim dtbGroups As New DataTable
        Dim rowGroup As DataRow
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select cont_id, groupname from groups inner join grprstr on groups.group_id = grprstr.group_id where cint(cont_id) > 0"
        mobj_SourceDataAdapter.Fill(dtbGroups)
        For Each rowGroup In dtbGroups.Rows
            If mobj_ConversionGateway.IFNull(rowGroup("groupname"), "").ToString().Trim <> "" Then
                MapAffPro(mhst_IND(rowGroup("cont_id")), rowGroup("groupname").ToString().Trim, 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one committee per source row that has a positive comm_id and a non-empty description,
    ''' and adds a type 4 affiliation named after it. The affiliation, and its entry in
    ''' mhst_CommitteeAffCodes, is added only when no affiliation with the same upper-cased code
    ''' exists yet.
    ''' </summary>
    Private Sub AddCommittee()
        'creates Committee and Affiliation

        Try
            'create Committee
            Dim dtbCommittee As New DataTable
            Dim dtbDestCommittee As New DsCommittee.CommitteeDataTable
            Dim rowCommittee As DataRow
            Dim rowDestCommittee As DsCommittee.CommitteeRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from committe"
            mobj_SourceDataAdapter.Fill(dtbCommittee)
            For Each rowCommittee In dtbCommittee.Rows
                ' And evaluates both IFNull calls, and the description is tested before trimming,
                ' so a description of only spaces still passes.
                If mobj_ConversionGateway.IFNull(rowCommittee("comm_id"), 0) > 0 And mobj_ConversionGateway.IFNull(rowCommittee("comm_desc"), "") <> "" Then
                    rowDestCommittee = dtbDestCommittee.NewCommitteeRow
                    rowDestCommittee.CommitteeID = rowCommittee("comm_id")
                    rowDestCommittee.Name = rowCommittee("comm_desc").ToString().Trim
                    ' The affiliation code is limited to 254 characters; the committee name itself
                    ' is kept in full.
                    If Len(rowDestCommittee.Name) > 254 Then
                        rowDestCommittee.AffCode = Left(rowDestCommittee.Name, 254) '136554
                    Else
                        rowDestCommittee.AffCode = rowDestCommittee.Name '136554
                    End If
                    rowDestCommittee.Active = True
                    rowDestCommittee.OnGoing = True
                    rowDestCommittee.StartDate = CDate("1/1/1900")
                    rowDestCommittee.EndDate = CDate("1/1/1900")
                    rowDestCommittee.AssignedTo = ""
                    rowDestCommittee.Notes = ""
                    rowDestCommittee.DateChanged = Date.Now
                    rowDestCommittee.DateCreated = Date.Now
                    rowDestCommittee.ChangedBy = "wc conversion"
                    Dim rowDestCommitteeAffiliation As dsAffiliation1.AffiliationRow
                    rowDestCommitteeAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                    rowDestCommitteeAffiliation.AffCode = rowDestCommittee.AffCode
                    rowDestCommitteeAffiliation.Descr = rowDestCommitteeAffiliation.AffCode
                    rowDestCommitteeAffiliation.AffCodeTypeID = 4
                    'Native code does no allow you to have a committee affiliation script name the same as any other Affiliation
                    If Not marl_Aff.Contains(rowDestCommitteeAffiliation.AffCode.Trim.ToUpper) Then
                        mobj_DestTable_Affiliation.Rows.Add(rowDestCommitteeAffiliation)
                        mhst_CommitteeAffCodes.Add(rowDestCommittee.CommitteeID, rowDestCommittee.AffCode)
                        marl_Aff.Add(rowDestCommitteeAffiliation.AffCode.Trim.ToUpper)
                    End If

                    ' The committee row is added even when its affiliation was skipped as a
                    ' duplicate.
                    dtbDestCommittee.Rows.Add(rowDestCommittee)
                End If
            Next
            mobj_ConversionGateway.PopulateCommitteeTable(dtbDestCommittee, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a committee member row for each roster entry with a non-null comm_id and links that
    ''' person to the committee's affiliation code. The person and org ids come from the hashtables,
    ''' so an unmapped cont_id becomes 0.
    ''' </summary>
    Private Sub AddCommitteeMember()
        Try
            'create Committee Members
            Dim dtbCommitteeMember As New DataTable
            Dim rowCommitteeMember As DataRow
            Dim rowDestCommitteeMember As DsCommitteeMember.CommitteeMemberRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from commrstr where cint(cont_id) > 0"
            mobj_SourceDataAdapter.Fill(dtbCommitteeMember)
            For Each rowCommitteeMember In dtbCommitteeMember.Rows
                If Not IsDBNull(rowCommitteeMember("comm_id")) Then
                    Dim intOrgProfileID As Integer = 0
                    Dim intProfileID As Integer = 0

                    intProfileID = mhst_IND.Item(rowCommitteeMember.Item("cont_id"))
                    intOrgProfileID = mhst_RelatedORGID(rowCommitteeMember.Item("cont_id"))

                    rowDestCommitteeMember = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                    rowDestCommitteeMember.CommitteeID = rowCommitteeMember("comm_id")
                    rowDestCommitteeMember.ProfileID = intProfileID
                    rowDestCommitteeMember.OrgProfileID = intOrgProfileID
                    rowDestCommitteeMember.Title = Left(rowCommitteeMember("position").ToString().Trim, mobj_DestTable_CommitteeMember.TitleColumn.MaxLength) '144254
                    ' A valid join date later than the fixed default date is used as is, a valid
                    ' earlier one sets no MemberSince, and an invalid date becomes the current
                    ' time.
                    If mobj_ConversionGateway.IsValidDate(rowCommitteeMember("join_date")) = True Then
                        If CDate(rowCommitteeMember("join_date")) > CDate("01/01/1900") Then '144199
                            rowDestCommitteeMember.MemberSince = rowCommitteeMember("join_date")
                        End If
                    Else
                        rowDestCommitteeMember.MemberSince = Date.Now
                    End If
                    rowDestCommitteeMember.TermExpires = CDate("1/1/1900") 'Use wcDefault DateTime Behavior
                    rowDestCommitteeMember.DateInactive = rowDestCommitteeMember.TermExpires 'Use wcDefault DateTime Behavior
                    rowDestCommitteeMember.Active = True
                    mobj_DestTable_CommitteeMember.Rows.Add(rowDestCommitteeMember)

                    ' Active is always true here, so each committee member also gets an
                    ' affiliation link.
                    If rowDestCommitteeMember.Active Then
                        Dim rowAffPro As DsAffPro.AffProRow
                        rowAffPro = mobj_DestTable_AffPro.NewAffProRow
                        rowAffPro.AffCode = mhst_CommitteeAffCodes(rowDestCommitteeMember.CommitteeID).ToString().Trim
                        rowAffPro.ProfileID = rowDestCommitteeMember.ProfileID
                        mobj_DestTable_AffPro.Rows.Add(rowAffPro)
                    End If
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one event per source event with a non-empty name joined to its series, plus one
    ''' zero-priced price row for each; events dated before now are closed with registration
    ''' disabled.
    ''' </summary>
    Private Sub AddEventList()
        Dim dtbEventList As New DataTable
        Dim dtbDestEventList As New dsEventList.EventListDataTable
        Dim rowEventList As DataRow
        Dim rowDestEventList As dsEventList.EventListRow

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select event.*, seriesname from event inner join evseries on event.seriesid = evseries.seriesid where eventname <> ''"
        mobj_SourceDataAdapter.Fill(dtbEventList)

        For Each rowEventList In dtbEventList.Rows
            rowDestEventList = dtbDestEventList.NewRow()

            rowDestEventList.EventId = rowEventList("eventid")
            rowDestEventList.EventName = mobj_ConversionGateway.IFNull(rowEventList("eventname"), "").ToString.Trim
            rowDestEventList.EventType = mobj_ConversionGateway.IFNull(rowEventList("seriesname"), "").ToString.Trim
            rowDestEventList.EventDate = CDate(rowEventList("date"))
            rowDestEventList.EventEndDate = rowDestEventList.EventDate
            rowDestEventList.EventTime = ""
            rowDestEventList.EndTime = ""
            rowDestEventList.Descr = ""
            rowDestEventList.Location = ""
            rowDestEventList.Address1 = ""
            rowDestEventList.Address2 = ""
            rowDestEventList.City = ""
            rowDestEventList.State = ""
            rowDestEventList.Zip = ""
            ' A missing registration cap becomes 0.
            rowDestEventList.MaxAttendees = mobj_ConversionGateway.IFNull(rowEventList("regcap"), 0)
            rowDestEventList.OrgEvent = True
            rowDestEventList.Closed = IIf(rowDestEventList.EventDate < Date.Now, True, False)
            rowDestEventList.DisableRegistration = rowDestEventList.Closed
            rowDestEventList.DateCreated = Date.Now
            rowDestEventList.DateChanged = Date.Now

            AddEventPrice(rowDestEventList.EventId, rowDestEventList.EventName)

            dtbDestEventList.Rows.Add(rowDestEventList)
        Next

        If dtbDestEventList.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventListTable(dtbDestEventList, True, True, Nothing)
        End If

        If mobj_DestTable_EventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' EventPriceID equals EventID, which lets AddEventHistory set a signup's price id straight
    ''' from its event id.
    ''' </summary>
    Private Sub AddEventPrice(ByVal intEventID As Integer, ByVal strEventName As String)
        Dim rowPrice As dsEventPrice.EventPriceRow

        rowPrice = CType(mobj_DestTable_EventPrice.NewRow, dsEventPrice.EventPriceRow)

        rowPrice.EventID = intEventID
        rowPrice.EventPriceID = intEventID
        rowPrice.ItemNum = 3
        rowPrice.Descr = strEventName
        rowPrice.Teasermessage = ""
        rowPrice.UnitPrice = 0
        rowPrice.IsPublic = True
        rowPrice.IsSponsorShip = False
        rowPrice.AttendeesForItem = 1
        rowPrice.MaxItemsAvail = 0
        rowPrice.DateChanged = Date.Now
        rowPrice.DateCreated = Date.Now

        mobj_DestTable_EventPrice.Rows.Add(rowPrice)
    End Sub

    ''' <summary>
    ''' Builds one signup row and one attendee row for each distinct reg_id with a positive cont_id.
    ''' The signup goes to the person's org when one is known and the attendee keeps the individual.
    ''' </summary>
    Private Sub AddEventHistory()
        Dim dtbEventHistory As New DataTable
        Dim rowEventHistory As DataRow
        Dim rowDestEventSignUps As dsEventSignUps.EventSignUpsRow

        dtbEventHistory.Clear()
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from evregstr where cont_id > 0"
        mobj_SourceDataAdapter.Fill(dtbEventHistory)
        Dim intCount As Integer = dtbEventHistory.Rows.Count
        mobj_Message.AddMessage("    evregstr count " + intCount.ToString(), StatusMessage.MessageType.Message)
        For Each rowEventHistory In dtbEventHistory.Rows
            'Create data source with original primary key so duplicates are caught earlier
            If marl_EventSignUpID.Contains(rowEventHistory("reg_id").ToString()) = False Then
                rowDestEventSignUps = mobj_DestTable_EventSignUps.NewEventSignUpsRow
                Dim intProfileID As Integer = 0
                Dim intOrgProfileID As Integer = 0

                intProfileID = mhst_IND.Item(rowEventHistory.Item("cont_id"))
                intOrgProfileID = mhst_RelatedORGID.Item(rowEventHistory.Item("cont_id"))

                rowDestEventSignUps.EventSignUpID = rowEventHistory("reg_id")
                rowDestEventSignUps.EventID = rowEventHistory("eventid")
                ' For example, cont_id 15 mapped to individual 6010 with org 42 gives a signup
                ' with ProfileID 42 and OrgProfileID 42 and an attendee with ProfileID 6010; with
                ' no known org the signup ProfileID is 6010.
                rowDestEventSignUps.ProfileID = IIf(intOrgProfileID > 0, intOrgProfileID, intProfileID)  '135871
                rowDestEventSignUps.OrgProfileID = intOrgProfileID  '135873, #135930

                rowDestEventSignUps.Attendees = 1
                rowDestEventSignUps.FName = Left(rowEventHistory("firstname").ToString().Trim(), mobj_DestTable_EventSignUps.FNameColumn.MaxLength)
                rowDestEventSignUps.LName = Left(rowEventHistory("lastname").ToString().Trim(), mobj_DestTable_EventSignUps.LNameColumn.MaxLength)
                rowDestEventSignUps.OrgName = mobj_ConversionGateway.IFNull(rowEventHistory("companyname"), "").ToString().Trim() '134584, [119809] [119814] 

                rowDestEventSignUps.Address1 = ""
                rowDestEventSignUps.Address2 = ""
                rowDestEventSignUps.City = ""
                rowDestEventSignUps.State = ""
                rowDestEventSignUps.Zip = ""
                rowDestEventSignUps.ZipExt = ""
                rowDestEventSignUps.EventPriceID = rowDestEventSignUps.EventID
                rowDestEventSignUps.Quantity = 1
                rowDestEventSignUps.Amount = mobj_ConversionGateway.IFNull(rowEventHistory("regamount"), 0)
                rowDestEventSignUps.Comments = ""
                rowDestEventSignUps.Attended = rowEventHistory("attended")
                rowDestEventSignUps.SignUpDate = CDate(rowEventHistory("regdate"))
                rowDestEventSignUps.DateCreated = Date.Now
                rowDestEventSignUps.DateChanged = Date.Now
                mobj_DestTable_EventSignUps.Rows.Add(rowDestEventSignUps)

                Dim rowDestEventAttendees As dsEventAttendees.EventAttendeesRow
                rowDestEventAttendees = mobj_DestTable_EventAttendees.NewEventAttendeesRow

                rowDestEventAttendees.EventSignUpID = rowDestEventSignUps.EventSignUpID
                rowDestEventAttendees.ProfileID = intProfileID
                rowDestEventAttendees.EventID = rowDestEventSignUps.EventID
                rowDestEventAttendees.Attended = rowEventHistory("attended")
                rowDestEventAttendees.FName = Left(rowDestEventSignUps.FName, mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
                rowDestEventAttendees.LName = Left(rowDestEventSignUps.LName, mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
                rowDestEventAttendees.OrgName = rowDestEventSignUps.OrgName
                rowDestEventAttendees.Address1 = rowDestEventSignUps.Address1
                rowDestEventAttendees.Address2 = rowDestEventSignUps.Address2
                rowDestEventAttendees.City = rowDestEventSignUps.City
                rowDestEventAttendees.State = rowDestEventSignUps.State
                rowDestEventAttendees.Zip = rowDestEventSignUps.Zip
                rowDestEventAttendees.ZipExt = rowDestEventSignUps.ZipExt
                ' The source table column and the cont_id are kept in the attendee's custom
                ' fields.
                rowDestEventAttendees.Custom1 = rowEventHistory("table").ToString().Trim()
                rowDestEventAttendees.Custom2 = mobj_ConversionGateway.IFNull(rowEventHistory("cont_id"), "").ToString().Trim()
                mobj_DestTable_EventAttendees.Rows.Add(rowDestEventAttendees)

                marl_EventSignUpID.Add(rowEventHistory("reg_id").ToString())
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes a Member to Member Discount coupon for each org with non-empty discount text,
    ''' skipping rows whose org_id is not positive.
    ''' </summary>
    Private Sub AddCoupons()
        Try
            Dim dtbCoupons As New DataTable
            Dim dtbDestCoupons As New dsCoupon.CouponDataTable
            Dim rowCoupons As DataRow
            Dim rowDestCoupon As dsCoupon.CouponRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select org_id, memtomemdisc, email, web from orgs where memtomemdisc <> ''"
            mobj_SourceDataAdapter.Fill(dtbCoupons)
            For Each rowCoupons In dtbCoupons.Rows
                rowDestCoupon = dtbDestCoupons.NewCouponRow

                rowDestCoupon.ProfileID = rowCoupons("org_id")
                rowDestCoupon.Title = "Member to Member Discount"
                rowDestCoupon.Descr = mobj_ConversionGateway.IFNull(rowCoupons("memtomemdisc"), "").ToString().Trim()
                rowDestCoupon.Email = mobj_ConversionGateway.IFNull(rowCoupons("email"), "").ToString.Trim()
                rowDestCoupon.URL = mobj_ConversionGateway.IFNull(rowCoupons("web"), "").ToString().Trim()
                rowDestCoupon.Phone = ""

                If rowDestCoupon.ProfileID > 0 Then
                    dtbDestCoupons.Rows.Add(rowDestCoupon)
                End If
            Next

            mobj_ConversionGateway.PopulateCouponTable(dtbDestCoupons, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the main contact and county lookups that MapProfileDataRow reads, so it must run
    ''' before any profile is mapped. Both use Hashtable Add, so a repeated org_id or county_id
    ''' throws.
    ''' </summary>
    Public Function Fill_HashTables()

        Dim dtbDistinctOrgs As New DataTable
        ' DISTINCT removes only whole repeated pairs; an org_id listed with two different
        ' keycontact_id values would still reach Add twice.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct org_id, keycontact_id from orgs"
        mobj_SourceDataAdapter.Fill(dtbDistinctOrgs)
        mobj_Message.AddMessage("mhst_MainContacts:  " & dtbDistinctOrgs.Rows.Count, StatusMessage.MessageType.Message)
        For Each rowContact As DataRow In dtbDistinctOrgs.Rows
            mhst_MainContacts.Add(rowContact("org_id").ToString().Trim(), rowContact("keycontact_id").ToString().Trim())
        Next

        Dim dtbCounties As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from county"
        mobj_SourceDataAdapter.Fill(dtbCounties)
        mobj_Message.AddMessage("mhst_Counties:  " & dtbCounties.Rows.Count, StatusMessage.MessageType.Message)
        For Each rowCounties As DataRow In dtbCounties.Rows
            ' Keys are trimmed strings to match the trimmed county_id text used at every lookup.
            mhst_Counties.Add(rowCounties("county_id").ToString().Trim(), rowCounties("county").ToString().Trim())
        Next

    End Function

End Class
